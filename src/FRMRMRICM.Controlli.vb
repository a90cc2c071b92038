Option Strict Off
Option Explicit On
Imports SytaVan.CLN__STD
Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

    '========================================================================================
    Public WithEvents cmdConferma As SytaVan.NTSButton
    ''' <summary>
    ''' Every control here is declared WithEvents, so a handler attached through a Handles clause
    ''' follows whatever instance the field currently holds. Assigning a new control moves those
    ''' handlers to it, and setting the field to Nothing detaches them.
    ''' </summary>
    Public WithEvents cmdAnnulla As SytaVan.NTSButton


    '=====================================================================
    ' Griglia Documenti
    '=====================================================================
    Public WithEvents grDocu As SytaVan.NTSGrid
    Public WithEvents grvDocu As SytaVan.NTSGridView


    ''' <summary>
    ''' The five tm_ columns are separate fields so that a Handles clause can target one column
    ''' alone. Until a column instance is assigned, the field is Nothing and no handler bound
    ''' through it can run.
    ''' </summary>
    Public WithEvents tm_numdoc As SytaVan.NTSGridColumn
    Public WithEvents tm_datdoc As SytaVan.NTSGridColumn
    Public WithEvents tm_serie As SytaVan.NTSGridColumn
    Public WithEvents tm_anno As SytaVan.NTSGridColumn
    Public WithEvents tm_tipork As SytaVan.NTSGridColumn

    ''' <summary>
    ''' cmdGiu and cmdSu are two distinct buttons, each in its own WithEvents field, so each carries
    ''' its own handlers and neither's events reach the other's.
    ''' </summary>
    Public WithEvents cmdGiu As SytaVan.NTSButton
    Public WithEvents cmdSu As SytaVan.NTSButton
    '========================================================================================

    '========================================================================================
    ' Grid
    '========================================================================================

    Public WithEvents grRicm As SytaVan.NTSGrid
    ''' <summary>
    ''' grvRicm is a second view, independent of grvDocu. Each WithEvents field tracks only its own
    ''' instance, so handlers written for one view never fire for the other.
    ''' </summary>
    Public WithEvents grvRicm As SytaVan.NTSGridView

    ''' <summary>
    ''' The mp_ columns form one prefixed group, declared one field per column so that each can be
    ''' reached and handled individually rather than looked up by name at run time.
    ''' </summary>
    Public WithEvents mp_idpall As SytaVan.NTSGridColumn
    Public WithEvents mp_codart As SytaVan.NTSGridColumn
    Public WithEvents mp_unmis As SytaVan.NTSGridColumn
    Public WithEvents mp_colli As SytaVan.NTSGridColumn
    Public WithEvents mp_ump As SytaVan.NTSGridColumn
    Public WithEvents mp_quant As SytaVan.NTSGridColumn
    Public WithEvents mp_colliriscr As SytaVan.NTSGridColumn
    Public WithEvents mp_quantriscr As SytaVan.NTSGridColumn
    Public WithEvents mp_flcompl As SytaVan.NTSGridColumn
    Public WithEvents mp_fase As SytaVan.NTSGridColumn
    Public WithEvents mp_commeca As SytaVan.NTSGridColumn
    Public WithEvents mp_codalflot As SytaVan.NTSGridColumn
    Public WithEvents mp_matric As SytaVan.NTSGridColumn
    Public WithEvents mp_note As SytaVan.NTSGridColumn
    Public WithEvents mp_datscadlot As SytaVan.NTSGridColumn
    Public WithEvents mp_ubicaz As SytaVan.NTSGridColumn

    ''' <summary>
    ''' The xx_ columns sit in the same grid section as the mp_ group but carry their own prefix.
    ''' </summary>
    Public WithEvents xx_ubic As SytaVan.NTSGridColumn
    Public WithEvents xx_ubicst As SytaVan.NTSGridColumn
    Public WithEvents xx_status As SytaVan.NTSGridColumn

    ''' <summary>
    ''' edBarcode is typed NTSTextBoxStr without the SytaVan qualifier that every other control
    ''' field in this class writes out.
    ''' </summary>
    Public WithEvents edBarcode As NTSTextBoxStr


    '========================================================================================
    ' Menu di fianco
    '========================================================================================

    Public WithEvents pnMenu As SytaVan.NTSPanel

    ''' <summary>
    ''' These four buttons are fields of the form itself and not of the panels below. Replacing a
    ''' panel instance leaves them assigned as they were.
    ''' </summary>
    Public WithEvents cmdOpzioni As SytaVan.NTSButton
    Public WithEvents cmdStrum As SytaVan.NTSButton
    Public WithEvents cmdInfo As SytaVan.NTSButton
    Public WithEvents cmdMov As SytaVan.NTSButton

    ''' <summary>
    ''' pnStrum and the buttons listed after it are independent fields. Assigning a new panel does
    ''' not reassign cmdIndstr, cmdSpezza, cmdRistampa or cmdVistrattato.
    ''' </summary>
    Public WithEvents pnStrum As SytaVan.NTSPanel
    Public WithEvents cmdIndstr As SytaVan.NTSButton
    Public WithEvents cmdSpezza As SytaVan.NTSButton
    Public WithEvents cmdRistampa As SytaVan.NTSButton
    Public WithEvents cmdVistrattato As SytaVan.NTSButton

    Public WithEvents pnOpz As SytaVan.NTSPanel
    Public WithEvents cmdIndopz As SytaVan.NTSButton

    ''' <summary>
    ''' pnInfo groups its buttons only by position in this list. Each button keeps its own
    ''' WithEvents binding whatever happens to the panel field.
    ''' </summary>
    Public WithEvents pnInfo As SytaVan.NTSPanel
    Public WithEvents cmdIndinfo As SytaVan.NTSButton
    Public WithEvents cmdEsistenza As SytaVan.NTSButton
    Public WithEvents cmdBarcode As SytaVan.NTSButton
    Public WithEvents cmdEsisubic As SytaVan.NTSButton

    ''' <summary>
    ''' Being Public, these command fields can be replaced by any code holding a reference to the
    ''' form, which moves their Handles-bound handlers along with the new instance.
    ''' </summary>
    Public WithEvents cmdCompleta As SytaVan.NTSButton
    Public WithEvents cmdSospendi As SytaVan.NTSButton
    Public WithEvents cmdAnnullaricm As SytaVan.NTSButton
    Public WithEvents cmdStampa As SytaVan.NTSButton
    Public WithEvents cmdMembc As SytaVan.NTSButton

    '========================================================================================
    ' Griglia Documenti
    '========================================================================================
    Public WithEvents lbDocu As SytaVan.NTSLabel
    ''' <summary>
    ''' pnApri and cmdGiuApri are declared after lbDocu, in their own fields and with their own
    ''' event bindings.
    ''' </summary>
    Public WithEvents pnApri As SytaVan.NTSPanel
    Public WithEvents cmdGiuApri As SytaVan.NTSButton

End Class
