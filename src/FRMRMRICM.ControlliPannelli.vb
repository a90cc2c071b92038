Imports SytaVan.CLN__STD
Imports SytaVan.CLS__STD
Imports SytaVan.CLS_MODULEMANAGER
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports SytaVan.CLS_LOTTO
Imports SytaVan.CLS_MATRICOLE
Imports System.Drawing
Imports SytaVan.CLS_MATRICOLEMANAGER

Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Declaring these fields WithEvents lets methods bind to their events with Handles clauses.
    ''' Renaming or removing a field breaks every such clause at compile time, so change one only
    ''' together with its handlers. Reassigning a field moves its handlers to the new control. Being
    ''' Public, they can also be read and changed by any code holding a reference to the form.
    ''' </summary>
    Public WithEvents cmdSuApri As SytaVan.NTSButton
    ''' <summary>
    ''' grApri and its view grvApri are separate fields, and each column from tp_mxanno to an_descr1
    ''' gets its own field, so a handler or other code can refer to one column by name without
    ''' looking it up in the view.
    ''' </summary>
    Public WithEvents grApri As SytaVan.NTSGrid
    Public WithEvents grvApri As SytaVan.NTSGridView
    Public WithEvents tp_mxanno As SytaVan.NTSGridColumn
    Public WithEvents tp_mxserie As SytaVan.NTSGridColumn
    Public WithEvents tp_mxnumdoc As SytaVan.NTSGridColumn
    Public WithEvents tp_mxtipork As SytaVan.NTSGridColumn
    Public WithEvents tp_datdoc As SytaVan.NTSGridColumn
    Public WithEvents tb_opnomest As SytaVan.NTSGridColumn
    Public WithEvents an_descr1 As SytaVan.NTSGridColumn
    ''' <summary>
    ''' These buttons share the Apri suffix with cmdSuApri and grApri, while the later groups (Udc,
    ''' Info, Risc) each declare their own confirm or cancel buttons, so a handler is tied to one
    ''' group's buttons rather than shared by name.
    ''' </summary>
    Public WithEvents cmdConfApri As SytaVan.NTSButton
    Public WithEvents cmdAnnullaApri As SytaVan.NTSButton
    Public WithEvents cmdDxApri As SytaVan.NTSButton
    Public WithEvents cmdSxApri As SytaVan.NTSButton
    ''' <summary>
    ''' Most groups below start with an NTSPanel field and continue with the labels, editors and
    ''' buttons whose names carry the same suffix, such as pnUdc with lbUdc, edBarcodeUdc and the
    ''' two UdC buttons.
    ''' </summary>
    Public WithEvents pnUdc As SytaVan.NTSPanel
    Public WithEvents cmdConfermaUdC As SytaVan.NTSButton
    Public WithEvents lbUdc As SytaVan.NTSLabel
    Public WithEvents edBarcodeUdc As SytaVan.NTSTextBoxStr
    Public WithEvents cmdAnnullaUdC As SytaVan.NTSButton
    Public WithEvents lbEstremiTmp As SytaVan.NTSLabel
    Public WithEvents pnInformazioni As SytaVan.NTSPanel
    Public WithEvents cmdDxInfo As SytaVan.NTSButton
    Public WithEvents cmdSxInfo As SytaVan.NTSButton
    Public WithEvents cmdGiuInfo As SytaVan.NTSButton
    Public WithEvents cmdSuInfo As SytaVan.NTSButton
    ''' <summary>
    ''' grInfo has its own view grvInfo and columns xx_ubicaz to xx_maga; the xx_ prefix is reused
    ''' by the grRisc columns, so only the full field name tells the two grids' columns apart.
    ''' </summary>
    Public WithEvents grInfo As SytaVan.NTSGrid
    Public WithEvents grvInfo As SytaVan.NTSGridView
    Public WithEvents xx_ubicaz As SytaVan.NTSGridColumn
    Public WithEvents xx_barcode As SytaVan.NTSGridColumn
    Public WithEvents xx_quant As SytaVan.NTSGridColumn
    Public WithEvents xx_maga As SytaVan.NTSGridColumn
    Public WithEvents cmdAnnullaInfo As SytaVan.NTSButton
    Public WithEvents lbArticolo As SytaVan.NTSLabel
    Public WithEvents pnBC As SytaVan.NTSPanel
    Public WithEvents pnLotto As SytaVan.NTSPanel
    Public WithEvents edLotto As SytaVan.NTSTextBoxStr
    Public WithEvents lbLotto As SytaVan.NTSLabel
    Public WithEvents pnMatri As SytaVan.NTSPanel
    Public WithEvents edMatri As SytaVan.NTSTextBoxStr
    Public WithEvents pnScad As SytaVan.NTSPanel
    Public WithEvents lbMatri As SytaVan.NTSLabel
    Public WithEvents lbScad As SytaVan.NTSLabel
    ''' <summary>
    ''' edScad is the only NTSTextBoxData field, while edBarcodeUdc, edLotto and edMatri are
    ''' NTSTextBoxStr, so code that handles all these editors together cannot assume a single editor
    ''' type.
    ''' </summary>
    Public WithEvents edScad As SytaVan.NTSTextBoxData
    Public WithEvents cmdLotto As SytaVan.NTSButton
    Public WithEvents cmdScad As SytaVan.NTSButton
    Public WithEvents cmdMatri As SytaVan.NTSButton
    Public WithEvents lbBCColor As SytaVan.NTSLabel
    Public WithEvents pnRisc As SytaVan.NTSPanel
    Public WithEvents cmdConfrisc As SytaVan.NTSButton
    Public WithEvents cmdAnnRisc As SytaVan.NTSButton
    Public WithEvents lbRiscontro As SytaVan.NTSLabel
    ''' <summary>
    ''' grRisc, its view grvRisc and the columns xx_codart to xx_commeca make up a third grid,
    ''' declared in the same way as grApri and grInfo.
    ''' </summary>
    Public WithEvents grRisc As SytaVan.NTSGrid
    Public WithEvents grvRisc As SytaVan.NTSGridView
    Public WithEvents xx_codart As SytaVan.NTSGridColumn
    Public WithEvents xx_qta As SytaVan.NTSGridColumn
    Public WithEvents xx_qtarisc As SytaVan.NTSGridColumn
    Public WithEvents xx_fase As SytaVan.NTSGridColumn
    Public WithEvents xx_commeca As SytaVan.NTSGridColumn
    Public WithEvents pnFase As SytaVan.NTSPanel
    Public WithEvents cmdFase As SytaVan.NTSButton
    Public WithEvents lbFase As SytaVan.NTSLabel
    ''' <summary>
    ''' cmdGiuTot is declared apart from the Info buttons even though cmdGiuInfo exists there; its
    ''' Handles clauses, not where it sits in this list, decide which code runs for it.
    ''' </summary>
    Public WithEvents cmdGiuTot As SytaVan.NTSButton
#End Region


End Class
