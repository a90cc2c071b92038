' Holds the state of a child form derived from SytaVan.FRM__CHIL: public flags, tables, binding
' sources, message strings and panel, label, button and text box references, plus a constructor
' and a Dispose override. Only dttEstremiTmp, dcRicm and dcDocu are created at declaration, so
' every other object field is Nothing until assigned.
Partial Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL
    'Variabili Globali
    Public strOn As String = ""
    Public strOff As String = ""

    Public oCleRicm As CLERMRICM
    Public oCallParams As CLE__CLDP
    Public bScad As Boolean
    Public bLotto As Boolean
    Public bMatri As Boolean
    Public bUbic As Boolean
    Public dttFase As DataTable
    Public lFase As Integer
    Public strUdC As String
    Public dtrEstremi As DataRow
    Public dttEstremiTmp As New DataTable
    Public dsRicm As DataSet
    Public dcRicm As New BindingSource
    Public dcDocu As New BindingSource
    ''' <summary>
    ''' Starts at -1, which differs from the Integer default of 0.
    ''' </summary>
    Public lLottoDef As Integer = -1
    Public strLottoDef As String = ""
    Public strMatriDef As String = ""
    Public bKeyEnterRicm As Boolean
    Public bRicmErrore As Boolean
    Public bAvviato As Boolean = False
    Public strTipoInfo As String = "U"
    Public lMaxHeightGrv As Integer
    Public lMinHeightGrv As Integer
    Public lMinHeightGrvButton As Integer
    Public lGrvHeight As Integer
    Public lRow As Integer
    Public strZoomMess As String = ""
    Public strNuovaRicercaMess As String = ""
    Public strNessunDocSelMess As String = ""
    Public strVersoSchermo As String = ""

    Private components As System.ComponentModel.IComponent

    Public WithEvents pnInizio As SytaVan.NTSPanel
    Public WithEvents pnForn As SytaVan.NTSPanel
    Public WithEvents pnRicm As SytaVan.NTSPanel
    Public WithEvents cmdEsci As SytaVan.NTSButton
    Public WithEvents cmdUDC As SytaVan.NTSButton
    Public WithEvents cmdApri As SytaVan.NTSButton
    Public WithEvents cmdNuovo As SytaVan.NTSButton
    Public WithEvents lbTitolo As SytaVan.NTSLabel
    Public WithEvents lbFornitore As SytaVan.NTSLabel
    Public WithEvents cmdZoom As SytaVan.NTSButton
    Public WithEvents edForn As SytaVan.NTSTextBoxStr

    Private Moduli_P As Integer = 0
    Private ModuliExt_P As Integer = 0
    ''' <summary>
    ''' Only this field starts non-zero, at 4; the other five start at 0.
    ''' </summary>
    Private ModuliSup_P As Integer = 4
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0

    Public Sub New()
        ' Only the FRM__CHIL constructor runs, so the WithEvents controls stay Nothing here.
        MyBase.New()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips components when disposing is False or when components is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs last, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub
End Class
