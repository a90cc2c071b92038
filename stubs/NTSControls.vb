' STAND-IN for the suite framework's NTS* controls (the host program's control layer, which
' cannot be had), built over the control-library replacement in this folder. NTSSetParam* set
' caption, format, length, check values and combo sources; the grid view adds the row colour
' column, column moves and the NTS events the form handles.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace SytaVan

  ''' <summary>
  ''' Provides the NTS controls as thin subclasses of the editors, panel, label and grid, whose
  ''' NTSSetParam methods set the caption (as accessible name, text or column caption), length,
  ''' format or check values and ignore the menu, null and range arguments. A hidden NTSButton keeps
  ''' its distance from the parent's right and bottom edges and moves back by it when shown, if
  ''' anchored right-only or bottom-only. Setting Enabled on a column or on the view, or
  ''' NTSAllowUpdate, calls the view's AggiornaModificabili; ColonnaModificabile allows edits only
  ''' when all three flags are true. A combo column shows the description of the code held in a
  ''' cell. The view paints rows from an ARGB column and forwards row-update, cell-change and
  ''' focused-column notifications as NTS events, and NTSSendKeys puts text into the innermost
  ''' active text box of the focused form.
  ''' </summary>
  Public Class NTSPanel
    Inherits DevExpress.XtraEditors.PanelControl
    Public Property NTSActiveTrasparency As Boolean
  End Class

  Public Class NTSButton
    Inherits DevExpress.XtraEditors.SimpleButton
    Public Property ImageText As String = ""
    Public Property NTSContextMenu As Object

    Private bNascosto As Boolean
    Private szDistanza As Size

    ' Mono lays out no hidden anchored control: a hidden button keeps its distance from its
    ' parent's right and bottom edges and takes it back when it is shown.
    Protected Overrides Sub SetVisibleCore(value As Boolean)
      If value And bNascosto And Parent IsNot Nothing Then
        Dim pt As Point = Location
        If (Anchor And (AnchorStyles.Left Or AnchorStyles.Right)) = AnchorStyles.Right Then pt.X = Parent.ClientSize.Width - szDistanza.Width - Width
        If (Anchor And (AnchorStyles.Top Or AnchorStyles.Bottom)) = AnchorStyles.Bottom Then pt.Y = Parent.ClientSize.Height - szDistanza.Height - Height
        Location = pt
      End If
      If Not value And Not bNascosto Then
        bNascosto = True
        TieniDistanza()
      End If
      bNascosto = Not value
      MyBase.SetVisibleCore(value)
    End Sub

    Private Sub TieniDistanza() Handles MyBase.LocationChanged, MyBase.ParentChanged
      If bNascosto And Parent IsNot Nothing Then szDistanza = Parent.ClientSize - New Size(Right, Bottom)
    End Sub
  End Class

  Public Class NTSLabel
    Inherits Label
    Public Property NTSDbField As String = ""
    Public Property Tooltip As String = ""
  End Class

  Public Class NTSTextBoxStr
    Inherits DevExpress.XtraEditors.TextEdit
    Public Property NTSDbField As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property NTSOldValue As String = ""

    ''' <summary>Caption of the field and its maximum length (0: no limit).</summary>
    Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal lMaxLen As Integer, Optional ByVal bAmmettiNull As Boolean = False)
      AccessibleName = strCaption
      If lMaxLen > 0 Then MaxLength = lMaxLen
    End Sub
  End Class

  Public Class NTSTextBoxNum
    Inherits DevExpress.XtraEditors.TextEdit
    Public Property NTSDbField As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property NTSOldValue As String = ""
    Public Property NTSFormat As String = "0"

    Public Sub New()
      TextAlign = HorizontalAlignment.Right
    End Sub

    Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String, ByVal lMaxLen As Integer, ByVal dMin As Decimal, ByVal dMax As Decimal)
      AccessibleName = strCaption
      NTSFormat = strFormat
      MaxLength = lMaxLen
    End Sub
  End Class

  Public Class NTSTextBoxData
    Inherits DevExpress.XtraEditors.TextEdit
    Public Property NTSDbField As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property NTSOldValue As String = ""

    Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal bAmmettiNull As Boolean)
      AccessibleName = strCaption
    End Sub
  End Class

  Public Class NTSComboBox
    Inherits DevExpress.XtraEditors.ComboBoxEdit
    Public Property NTSDbField As String = ""

    Public Sub NTSSetParam(ByVal strCaption As String)
      AccessibleName = strCaption
    End Sub
  End Class

  Public Class NTSCheckBox
    Inherits DevExpress.XtraEditors.CheckEdit
    Public Property NTSCheckValue As String = "S"
    Public Property NTSUnCheckValue As String = "N"

    Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal strCheck As String, ByVal strUnCheck As String)
      Text = strCaption
      NTSCheckValue = strCheck
      NTSUnCheckValue = strUnCheck
    End Sub
  End Class

  Public Class NTSGrid
    Inherits DevExpress.XtraGrid.GridControl
  End Class

  Public Class NTSGridColumn
    Inherits GridColumn
    Private bEnabled As Boolean = True
    Private dttCombo As DataTable
    Private strComboDescr As String = ""
    Private strComboCod As String = ""
    Public Property NTSRepositoryComboBox As Object
    Public Property NTSRepositoryItemCheck As Object
    Public Property NTSRepositoryItemMemo As Object
    Public Property NTSRepositoryItemText As Object

    ''' <summary>The cells of this column may be edited when the view is enabled.</summary>
    Public Property Enabled As Boolean
      Get
        Return bEnabled
      End Get
      Set(value As Boolean)
        bEnabled = value
        If View IsNot Nothing Then View.AggiornaModificabili()
      End Set
    End Property

    Public Sub NTSSetParamSTR(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal lMaxLen As Integer, Optional ByVal bAmmettiNull As Boolean = False)
      If Caption = "" Then Caption = strCaption
    End Sub

    Public Sub NTSSetParamNUM(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String, ByVal lMaxLen As Integer, Optional ByVal dMin As Decimal = 0, Optional ByVal dMax As Decimal = 0)
      If Caption = "" Then Caption = strCaption
      FormatString = strFormat
      Aggiorna()
    End Sub

    Public Sub NTSSetParamDATA(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal bAmmettiNull As Boolean)
      If Caption = "" Then Caption = strCaption
      FormatString = "d"
      Aggiorna()
    End Sub

    Public Sub NTSSetParamCHK(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal strCheck As String, ByVal strUnCheck As String)
      If Caption = "" Then Caption = strCaption
    End Sub

    ''' <summary>The cells hold a code of dttSource and show its description.</summary>
    Public Sub NTSSetParamCMB(ByVal oMenu As CLE__MENU, ByVal strCaption As String, ByVal dttSource As DataTable, ByVal strDescr As String, ByVal strCod As String)
      If Caption = "" Then Caption = strCaption
      dttCombo = dttSource
      strComboDescr = strDescr
      strComboCod = strCod
    End Sub

    Public Overrides Function TestoCella(ByVal oValue As Object) As Object
      If dttCombo Is Nothing OrElse oValue Is Nothing OrElse IsDBNull(oValue) Then Return oValue
      For Each dtr As DataRow In dttCombo.Rows
        If CStr(dtr(strComboCod)) = CStr(oValue) Then Return dtr(strComboDescr)
      Next
      Return oValue
    End Function
  End Class

  Public Class NTSGridView
    Inherits DevExpress.XtraGrid.Views.Grid.GridView
    Private bEnabled As Boolean = True
    Private bAllowUpdate As Boolean = True
    Private strColBackColor As String = ""
    Public Property NTSMenuContext As Object
    Public Event NTSBeforeRowUpdate(ByVal sender As Object, ByVal e As RowAllowEventArgs)
    Public Event NTSCellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
    Public Event NTSFocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)

    ''' <summary>True: the cells of the Enabled columns may be edited. Moving works either way.</summary>
    Public Property Enabled As Boolean
      Get
        Return bEnabled
      End Get
      Set(value As Boolean)
        bEnabled = value
        AggiornaModificabili()
      End Set
    End Property

    Public Property NTSAllowUpdate As Boolean
      Get
        Return bAllowUpdate
      End Get
      Set(value As Boolean)
        bAllowUpdate = value
        AggiornaModificabili()
      End Set
    End Property

    Public Property NTSAllowInsert As Boolean
    Public Property NTSAllowDelete As Boolean

    Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strCaption As String)
      If GridControl IsNot Nothing Then GridControl.AccessibleName = strCaption
    End Sub

    Public Function NTSGetCurrentDataRow() As DataRow
      Return GetDataRow(FocusedRowHandle)
    End Function

    Public Sub NTSMoveNextColunn()
      SpostaColonna(1)
    End Sub

    Public Sub NTSMovePreviousColunn()
      SpostaColonna(-1)
    End Sub

    ''' <summary>Each row is painted with the colour (an ARGB integer) held in that column.</summary>
    Public Sub AddColumnBackColor(ByVal strColumn As String)
      strColBackColor = strColumn
    End Sub

    Protected Overrides Function ColonnaModificabile(ByVal oCol As GridColumn) As Boolean
      Return bEnabled And bAllowUpdate And CType(oCol, NTSGridColumn).Enabled
    End Function

    Protected Overrides Sub Dgv_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
      MyBase.Dgv_CellFormatting(sender, e)
      If strColBackColor = "" Then Return
      Dim dtr As DataRow = GetDataRow(e.RowIndex)
      If dtr Is Nothing OrElse Not dtr.Table.Columns.Contains(strColBackColor) OrElse IsDBNull(dtr(strColBackColor)) Then Return
      e.CellStyle.BackColor = Color.FromArgb(CInt(dtr(strColBackColor)))
    End Sub

    Protected Overrides Sub OnBeforeRowUpdate(ByVal e As RowAllowEventArgs)
      RaiseEvent NTSBeforeRowUpdate(Me, e)
    End Sub

    Protected Overrides Sub OnCellValueChanged(ByVal e As CellValueChangedEventArgs)
      RaiseEvent NTSCellValueChanged(Me, e)
    End Sub

    Protected Overrides Sub OnFocusedColumnChanged(ByVal e As FocusedColumnChangedEventArgs)
      RaiseEvent NTSFocusedColumnChanged(Me, e)
    End Sub
  End Class

  ''' <summary>Types text into the control that has the focus.</summary>
  Public Class NTSSendKeys
    Public Shared Sub SendWait(ByVal lModo As Integer, ByVal strTesto As String)
      Dim ctl As Control = Nothing
      For Each frm As Form In Application.OpenForms
        If frm.ContainsFocus Then ctl = frm.ActiveControl
      Next
      While TypeOf ctl Is ContainerControl AndAlso CType(ctl, ContainerControl).ActiveControl IsNot Nothing
        ctl = CType(ctl, ContainerControl).ActiveControl
      End While
      If TypeOf ctl Is TextBoxBase Then CType(ctl, TextBoxBase).SelectedText = strTesto
    End Sub
  End Class

End Namespace
