' STAND-IN for the commercial grid control library (namespaces DevExpress.XtraGrid...), which no
' registry serves. A small working replacement over the Windows Forms DataGridView: the grid
' control hosts a DataGridView, the view builds its columns from the GridColumns, follows the
' bound list's current position and raises the row, cell and column events the form handles.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

  Public Enum ColumnFilterMode
    Value
    DisplayText
  End Enum

  Public Class EmbeddedNavigator
    Public Property Name As String
  End Class

  Public Class GridControl
    Inherits UserControl
    Implements ISupportInitialize
    Public ReadOnly Dgv As New Griglia
    Public ReadOnly Property EmbeddedNavigator As New EmbeddedNavigator
    Public ReadOnly Property ViewCollection As New List(Of BaseView)
    Private oDataSource As Object
    Private oMainView As BaseView

    Public Sub New()
      Dgv.Dock = DockStyle.Fill
      Dgv.AutoGenerateColumns = False
      Dgv.AllowUserToAddRows = False
      Dgv.AllowUserToDeleteRows = False
      Dgv.RowHeadersVisible = False
      Dgv.MultiSelect = False
      Controls.Add(Dgv)
    End Sub

    Public Property MainView As BaseView
      Get
        Return oMainView
      End Get
      Set(value As BaseView)
        oMainView = value
        value.GridControl = Me
      End Set
    End Property

    Public Property DataSource As Object
      Get
        Return oDataSource
      End Get
      Set(value As Object)
        oDataSource = value
        If oMainView IsNot Nothing Then oMainView.CostruisciColonne()
        Dgv.DataSource = value
      End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  ''' <summary>Mono's DataGridView raises no RowValidating: moving to another row raises it here, and Cancel keeps the row.</summary>
  Public Class Griglia
    Inherits DataGridView
    Protected Overrides Function SetCurrentCellAddressCore(ByVal lCol As Integer, ByVal lRiga As Integer, ByVal bAncora As Boolean, ByVal bValida As Boolean, ByVal bMouse As Boolean) As Boolean
      If CurrentCell IsNot Nothing AndAlso lRiga <> CurrentCell.RowIndex Then
        Dim e As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
        OnRowValidating(e)
        If e.Cancel Then
          ' The row is kept: once the tap or key is done with, its cell is the selected one again.
          BeginInvoke(New MethodInvoker(AddressOf SelezionaCorrente))
          Return False
        End If
      End If
      Return MyBase.SetCurrentCellAddressCore(lCol, lRiga, bAncora, bValida, bMouse)
    End Function

    Private Sub SelezionaCorrente()
      ClearSelection()
      If CurrentCell IsNot Nothing Then CurrentCell.Selected = True
    End Sub
  End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

  Public Class OptionsColumn
    ''' <summary>
    ''' AllowEdit and ReadOnly are only stored here, since editability comes from the view's
    ''' ColonnaModificabile alone. In the library, setting AllowEdit to False or ReadOnly to True
    ''' stops a user from changing the column's cells.
    ''' </summary>
    Public Property AllowEdit As Boolean = True
    Public Property AllowSort As DevExpress.Utils.DefaultBoolean
    Public Property [ReadOnly] As Boolean
  End Class

  Public Class OptionsColumnFilter
    Public Property AllowFilter As Boolean = True
  End Class

  Public Class GridColumn
    Inherits Component
    Private strCaption As String = ""
    Private bVisible As Boolean
    Private lVisibleIndex As Integer = -1
    Private lWidth As Integer = 75
    Public View As BaseView
    Public Property Name As String = ""
    Public Property FieldName As String = ""
    Public Property FilterMode As ColumnFilterMode
    ''' <summary>
    ''' Nothing in this stub applies the settings stored here to any cell, while the library draws a
    ''' column's cells with its AppearanceCell.
    ''' </summary>
    Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject
    Public ReadOnly Property OptionsColumn As New OptionsColumn
    Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
    ''' <summary>Display format of the cells (numbers and dates).</summary>
    Public Property FormatString As String = ""

    Public Property Caption As String
      Get
        Return strCaption
      End Get
      Set(value As String)
        strCaption = value
        Aggiorna()
      End Set
    End Property

    ''' <summary>
    ''' Visible and VisibleIndex are kept apart here, so a column with VisibleIndex 0 and Visible
    ''' False stays hidden. In the library a column is visible exactly when its VisibleIndex is not
    ''' negative, and setting either property updates the other.
    ''' </summary>
    Public Property Visible As Boolean
      Get
        Return bVisible
      End Get
      Set(value As Boolean)
        bVisible = value
        Aggiorna()
      End Set
    End Property

    Public Property VisibleIndex As Integer
      Get
        Return lVisibleIndex
      End Get
      Set(value As Integer)
        ' A new VisibleIndex reaches the DataGridView only when CostruisciColonne runs again, on
        ' the next DataSource assignment, because AggiornaColonna leaves the column order alone.
        ' The library moves the column at once.
        lVisibleIndex = value
        Aggiorna()
      End Set
    End Property

    Public Property Width As Integer
      Get
        Return lWidth
      End Get
      Set(value As Integer)
        lWidth = value
        Aggiorna()
      End Set
    End Property

    ''' <summary>The text a cell shows for a value (a combo column shows its description).</summary>
    Public Overridable Function TestoCella(ByVal oValue As Object) As Object
      Return oValue
    End Function

    Protected Sub Aggiorna()
      If View IsNot Nothing Then View.AggiornaColonna(Me)
    End Sub
  End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

  Public Enum ShowFilterPanelMode
    [Default]
    Never
  End Enum

  Public Class RowAllowEventArgs
    Inherits EventArgs
    Public Property RowHandle As Integer
    Public Property Allow As Boolean = True
    Public Sub New(ByVal lRowHandle As Integer)
      RowHandle = lRowHandle
    End Sub
  End Class

  Public Class CellValueChangedEventArgs
    Inherits EventArgs
    Public ReadOnly Property RowHandle As Integer
    Public ReadOnly Property Column As GridColumn
    Public ReadOnly Property Value As Object
    Public Sub New(ByVal lRowHandle As Integer, ByVal oColumn As GridColumn, ByVal oValue As Object)
      RowHandle = lRowHandle
      Column = oColumn
      Value = oValue
    End Sub
  End Class

  Public Class FocusedColumnChangedEventArgs
    Inherits EventArgs
    Public ReadOnly Property PrevFocusedColumn As GridColumn
    Public ReadOnly Property FocusedColumn As GridColumn
    Public Sub New(ByVal oPrev As GridColumn, ByVal oFocused As GridColumn)
      PrevFocusedColumn = oPrev
      FocusedColumn = oFocused
    End Sub
  End Class

  Public Class ViewAppearances
    Public ReadOnly Property Row As New DevExpress.Utils.AppearanceObject
    Public ReadOnly Property HeaderPanel As New DevExpress.Utils.AppearanceObject
  End Class

  ''' <summary>
  ''' The view of a grid control: its columns become the DataGridView's columns (visible ones, in
  ''' VisibleIndex order); rows are reached through the bound list's CurrencyManager.
  ''' </summary>
  Public MustInherit Class BaseView
    Inherits Component
    Implements ISupportInitialize
    Private oGrid As GridControl
    Private oColonnaPrec As GridColumn
    Private lRigaModificata As Integer = -1
    Public Property Name As String = ""
    Public ReadOnly Property Columns As New GridColumnCollection(Me)
    Public ReadOnly Property Appearance As New ViewAppearances

    Public Sub New()
      AddHandler Appearance.Row.Changed, Sub() ApplicaAspetto()
      AddHandler Appearance.HeaderPanel.Changed, Sub() ApplicaAspetto()
    End Sub

    Public Property GridControl As GridControl
      Get
        Return oGrid
      End Get
      Set(value As GridControl)
        If oGrid Is value Then Return
        oGrid = value
        AddHandler oGrid.Dgv.CellFormatting, AddressOf Dgv_CellFormatting
        AddHandler oGrid.Dgv.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler oGrid.Dgv.CurrentCellChanged, AddressOf Dgv_CurrentCellChanged
        AddHandler oGrid.Dgv.RowValidating, AddressOf Dgv_RowValidating
        AddHandler oGrid.Dgv.DataError, Sub(s, e) e.ThrowException = False
        AddHandler oGrid.Dgv.EditingControlShowing, Sub(s, e) If TypeOf oGrid.Dgv.CurrentCell.Value Is Double OrElse TypeOf oGrid.Dgv.CurrentCell.Value Is Single Then e.Control.Text = CStr(oGrid.Dgv.CurrentCell.Value)
        ApplicaAspetto()
      End Set
    End Property

    Public ReadOnly Property DataSource As Object
      Get
        Return If(oGrid Is Nothing, Nothing, oGrid.DataSource)
      End Get
    End Property

    Private ReadOnly Property Cm As CurrencyManager
      Get
        If oGrid Is Nothing OrElse oGrid.DataSource Is Nothing Then Return Nothing
        Return CType(oGrid.Dgv.BindingContext(oGrid.DataSource), CurrencyManager)
      End Get
    End Property

    Public ReadOnly Property RowCount As Integer
      Get
        Return If(Cm Is Nothing, 0, Cm.Count)
      End Get
    End Property

    Public Property FocusedRowHandle As Integer
      Get
        If Cm Is Nothing OrElse Cm.Count = 0 Then Return -1
        Return Cm.Position
      End Get
      Set(value As Integer)
        If Cm Is Nothing Then Return
        If value <> Cm.Position AndAlso Not ValidaRiga(Cm.Position) Then Return
        Cm.Position = value
      End Set
    End Property

    Public ReadOnly Property Focused As Boolean
      Get
        Return oGrid IsNot Nothing AndAlso oGrid.Dgv.ContainsFocus
      End Get
    End Property

    Public Function GetDataRow(ByVal lRowHandle As Integer) As DataRow
      If Cm Is Nothing OrElse lRowHandle < 0 OrElse lRowHandle >= Cm.Count Then Return Nothing
      Return CType(Cm.List(lRowHandle), DataRowView).Row
    End Function

    Public Sub MoveNext()
      FocusedRowHandle += 1
    End Sub

    Public Sub MovePrev()
      If FocusedRowHandle > 0 Then FocusedRowHandle -= 1
    End Sub

    Public Sub BestFitColumns()
      If oGrid IsNot Nothing Then oGrid.Dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    ''' <summary>Moves the current cell to the next (+1) or previous (-1) visible column.</summary>
    Protected Sub SpostaColonna(ByVal lDelta As Integer)
      Dim dgv As DataGridView = oGrid.Dgv
      If dgv.Rows.Count = 0 Or dgv.Columns.Count = 0 Then Return
      Dim lRiga As Integer = Math.Max(FocusedRowHandle, 0)
      Dim lCol As Integer = If(dgv.CurrentCell Is Nothing, 0, dgv.CurrentCell.ColumnIndex + lDelta)
      While lCol >= 0 AndAlso lCol < dgv.Columns.Count AndAlso Not dgv.Columns(lCol).Visible
        lCol += lDelta
      End While
      If lCol < 0 Or lCol >= dgv.Columns.Count Then Return
      dgv.CurrentCell = dgv(lCol, lRiga)
    End Sub

    ''' <summary>May the cells of this column be edited?</summary>
    Protected MustOverride Function ColonnaModificabile(ByVal oCol As GridColumn) As Boolean

    Protected Overridable Sub OnBeforeRowUpdate(ByVal e As RowAllowEventArgs)
    End Sub
    Protected Overridable Sub OnCellValueChanged(ByVal e As CellValueChangedEventArgs)
    End Sub
    Protected Overridable Sub OnFocusedColumnChanged(ByVal e As FocusedColumnChangedEventArgs)
    End Sub

    ''' <summary>Rebuilds the DataGridView's columns from Columns, in VisibleIndex order.</summary>
    Public Sub CostruisciColonne()
      If oGrid Is Nothing Then Return
      Dim dgv As DataGridView = oGrid.Dgv
      lRigaModificata = -1
      Dim lstCol As New List(Of GridColumn)(Columns)
      lstCol.Sort(Function(a, b) If(a.VisibleIndex < 0, Integer.MaxValue, a.VisibleIndex).CompareTo(If(b.VisibleIndex < 0, Integer.MaxValue, b.VisibleIndex)))
      dgv.Columns.Clear()
      For Each oCol As GridColumn In lstCol
        Dim dgc As New DataGridViewTextBoxColumn
        dgc.Name = oCol.FieldName
        dgc.DataPropertyName = oCol.FieldName
        ' Every column is made unsortable whatever OptionsColumn.AllowSort says. The library's
        ' grid sorts by a column when its header is clicked unless sorting is turned off.
        dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        dgc.Tag = oCol
        dgv.Columns.Add(dgc)
        AggiornaColonna(oCol)
      Next
      AggiornaModificabili()
      ApplicaAspetto()
    End Sub

    ''' <summary>Caption, width, visibility and format of a column, in place.</summary>
    Public Sub AggiornaColonna(ByVal oCol As GridColumn)
      If oGrid Is Nothing Then Return
      For Each dgc As DataGridViewColumn In oGrid.Dgv.Columns
        If dgc.Tag Is oCol Then
          dgc.HeaderText = oCol.Caption
          dgc.Width = Math.Max(oCol.Width, 5)
          dgc.DefaultCellStyle.Format = oCol.FormatString
          If dgc.Visible <> oCol.Visible Then dgc.Visible = oCol.Visible
        End If
      Next
    End Sub

    Public Sub AggiornaModificabili()
      If oGrid Is Nothing Then Return
      For Each dgc As DataGridViewColumn In oGrid.Dgv.Columns
        dgc.ReadOnly = Not ColonnaModificabile(CType(dgc.Tag, GridColumn))
      Next
    End Sub

    Protected Overridable Sub ApplicaAspetto()
      If oGrid Is Nothing Then Return
      oGrid.Dgv.DefaultCellStyle.Font = Appearance.Row.Font
      oGrid.Dgv.RowTemplate.Height = Appearance.Row.Font.Height + 6
      oGrid.Dgv.ColumnHeadersDefaultCellStyle.Font = Appearance.HeaderPanel.Font
    End Sub

    Protected Overridable Sub Dgv_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
      If e.ColumnIndex < 0 Then Return
      e.Value = CType(oGrid.Dgv.Columns(e.ColumnIndex).Tag, GridColumn).TestoCella(e.Value)
    End Sub

    Private Sub Dgv_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
      If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Return
      lRigaModificata = e.RowIndex
      OnCellValueChanged(New CellValueChangedEventArgs(e.RowIndex, CType(oGrid.Dgv.Columns(e.ColumnIndex).Tag, GridColumn), oGrid.Dgv(e.ColumnIndex, e.RowIndex).Value))
    End Sub

    Private Sub Dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
      If oGrid.Dgv.CurrentCell Is Nothing Then Return
      Dim oCol As GridColumn = CType(oGrid.Dgv.Columns(oGrid.Dgv.CurrentCell.ColumnIndex).Tag, GridColumn)
      If oCol Is oColonnaPrec Then Return
      Dim oPrec As GridColumn = oColonnaPrec
      oColonnaPrec = oCol
      OnFocusedColumnChanged(New FocusedColumnChangedEventArgs(oPrec, oCol))
    End Sub

    Private Sub Dgv_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
      If Not ValidaRiga(e.RowIndex) Then e.Cancel = True
    End Sub

    ''' <summary>Leaving a row edited in the grid: its edit is posted and NTSBeforeRowUpdate may keep it.</summary>
    Private Function ValidaRiga(ByVal lRiga As Integer) As Boolean
      oGrid.Dgv.EndEdit()
      If lRiga <> lRigaModificata OrElse GetDataRow(lRiga) Is Nothing Then Return True
      Cm.EndCurrentEdit()
      Dim eAllow As New RowAllowEventArgs(lRiga)
      OnBeforeRowUpdate(eAllow)
      If eAllow.Allow Then lRigaModificata = -1
      Return eAllow.Allow
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class GridColumnCollection
    Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
    Private ReadOnly oView As BaseView

    Public Sub New(ByVal view As BaseView)
      oView = view
    End Sub

    Public Sub AddRange(ByVal aColumns() As GridColumn)
      For Each oCol As GridColumn In aColumns
        oCol.View = oView
        Add(oCol)
      Next
    End Sub
  End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

  Public Enum GroupFooterShowMode
    Hidden
    VisibleIfExpanded
  End Enum

  Public Enum NewItemRowPosition
    None
    Bottom
  End Enum

  Public Class OptionsBehavior
    Public Property Editable As Boolean = True
  End Class

  Public Class OptionsCustomization
    Public Property AllowRowSizing As Boolean
  End Class

  Public Class OptionsFilter
    Public Property AllowFilterEditor As Boolean = True
  End Class

  Public Class OptionsNavigation
    Public Property EnterMoveNextColumn As Boolean
    Public Property UseTabKey As Boolean = True
  End Class

  Public Class OptionsSelection
    Public Property EnableAppearanceFocusedRow As Boolean = True
  End Class

  Public Class OptionsView
    ''' <summary>
    ''' ColumnAutoWidth is only stored, so columns keep their own widths. The library, with its
    ''' default of True, stretches the columns to fill the grid's width.
    ''' </summary>
    Public Property ColumnAutoWidth As Boolean = True
    Public Property NewItemRowPosition As NewItemRowPosition
    Public Property ShowFilterPanelMode As Base.ShowFilterPanelMode
    ''' <summary>
    ''' ShowGroupPanel is only stored, so no group panel is ever drawn. The library shows one above
    ''' the column headers when this is True, which is its default.
    ''' </summary>
    Public Property ShowGroupPanel As Boolean = True
    Public Property ShowIndicator As Boolean = True
  End Class

  Public MustInherit Class GridView
    Inherits Base.BaseView
    Public Property ActiveFilterEnabled As Boolean = True
    Public Property CustomizationFormBounds As Rectangle
    Public Property GroupFooterShowMode As GroupFooterShowMode
    Public Property MinRowHeight As Integer
    ''' <summary>
    ''' RowHeight and MinRowHeight are never read. Row height here follows the row font (its height
    ''' plus 6, set in ApplicaAspetto), whereas the library sizes rows by RowHeight when it is set.
    ''' </summary>
    Public Property RowHeight As Integer
    Public ReadOnly Property OptionsBehavior As New OptionsBehavior
    Public ReadOnly Property OptionsCustomization As New OptionsCustomization
    Public ReadOnly Property OptionsFilter As New OptionsFilter
    Public ReadOnly Property OptionsNavigation As New OptionsNavigation
    Public ReadOnly Property OptionsSelection As New OptionsSelection
    Public ReadOnly Property OptionsView As New OptionsView

    Protected Overrides Sub ApplicaAspetto()
      MyBase.ApplicaAspetto()
      If GridControl IsNot Nothing Then GridControl.Dgv.RowHeadersVisible = OptionsView.ShowIndicator
    End Sub
  End Class

End Namespace
