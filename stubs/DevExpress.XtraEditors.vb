' STAND-IN for the commercial grid/editor control library (namespaces DevExpress.Utils and
' DevExpress.XtraEditors), which no registry serves. A small working replacement over Windows
' Forms, with only the members that FRMRMRICM and the NTS* controls use. Properties that only
' style a control are kept; text, values, focus, visibility, size and position work for real.
Imports System.ComponentModel

Namespace DevExpress.Utils

  Public Enum DefaultBoolean
    [True]
    [False]
    [Default]
  End Enum

  Public Enum WordWrap
    [Default]
    Wrap
    NoWrap
  End Enum

  Public Enum HorzAlignment
    [Default]
    Near
    Center
    Far
  End Enum

  Public Class AppearanceOptions
    Public Property UseBackColor As Boolean
    Public Property UseBorderColor As Boolean
    Public Property UseFont As Boolean
    Public Property UseForeColor As Boolean
    Public Property UseImage As Boolean
    Public Property UseTextOptions As Boolean
  End Class

  Public Class TextOptions
    Public Property WordWrap As WordWrap
    Public Property HAlignment As HorzAlignment
  End Class

  ''' <summary>Colours and font of a control part; the owner applies them on Changed.</summary>
  Public Class AppearanceObject
    ''' <summary>
    ''' Setting a colour or font here only raises Changed and leaves the Options flags as they are,
    ''' whereas DevExpress turns the matching Use flag on.
    ''' </summary>
    Public Event Changed As EventHandler
    Private oBackColor As Color = Color.Empty
    Private oForeColor As Color = Color.Empty
    Private oFont As Font = Control.DefaultFont
    Public ReadOnly Property Options As New AppearanceOptions
    Public ReadOnly Property TextOptions As New TextOptions
    Public Property GradientMode As Drawing2D.LinearGradientMode

    Public Property BackColor As Color
      Get
        Return oBackColor
      End Get
      Set(value As Color)
        oBackColor = value
        RaiseEvent Changed(Me, EventArgs.Empty)
      End Set
    End Property

    Public Property ForeColor As Color
      Get
        Return oForeColor
      End Get
      Set(value As Color)
        oForeColor = value
        RaiseEvent Changed(Me, EventArgs.Empty)
      End Set
    End Property

    Public Property Font As Font
      Get
        Return oFont
      End Get
      Set(value As Font)
        oFont = value
        RaiseEvent Changed(Me, EventArgs.Empty)
      End Set
    End Property
  End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

  Public Enum BorderStyles
    [Default]
    NoBorder
    Simple
  End Enum

  Public Enum ButtonPredefines
    Combo
  End Enum

  Public Enum TextEditStyles
    Standard
    DisableTextEditor
  End Enum

  Public Class EditorButton
    Public ReadOnly Property Kind As ButtonPredefines
    Public Sub New(ByVal kind As ButtonPredefines)
      Me.Kind = kind
    End Sub
  End Class

End Namespace

Namespace DevExpress.XtraEditors

  ''' <summary>The Properties object of an editor: settings applied to the owning control.</summary>
  Public Class RepositoryItem
    Implements ISupportInitialize
    Private ReadOnly oOwner As Control
    Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
    Public ReadOnly Property AppearanceDisabled As New DevExpress.Utils.AppearanceObject
    Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
    Public Property AutoHeight As Boolean = True

    Public Sub New(ByVal owner As Control)
      oOwner = owner
      ' Only the font reaches the control; colours set here or in AppearanceDisabled are ignored,
      ' whereas DevExpress paints with them.
      AddHandler Appearance.Changed, Sub() If Not Appearance.Font Is Control.DefaultFont Then oOwner.Font = Appearance.Font
    End Sub

    Public Property MaxLength As Integer
      Get
        Return CType(oOwner, TextBox).MaxLength
      End Get
      Set(value As Integer)
        CType(oOwner, TextBox).MaxLength = value
      End Set
    End Property

    Public Property Caption As String
      Get
        Return oOwner.Text
      End Get
      Set(value As String)
        oOwner.Text = value
      End Set
    End Property

    Public Property DropDownRows As Integer
      Get
        Return CType(oOwner, ComboBox).MaxDropDownItems
      End Get
      Set(value As Integer)
        CType(oOwner, ComboBox).MaxDropDownItems = value
      End Set
    End Property

    Public Property TextEditStyle As Controls.TextEditStyles
      Get
        Return If(CType(oOwner, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList, Controls.TextEditStyles.DisableTextEditor, Controls.TextEditStyles.Standard)
      End Get
      Set(value As Controls.TextEditStyles)
        CType(oOwner, ComboBox).DropDownStyle = If(value = Controls.TextEditStyles.DisableTextEditor, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
      End Set
    End Property

    ''' <summary>
    ''' These do nothing here; DevExpress holds back the editor's updates until EndInit.
    ''' </summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class PanelControl
    Inherits Panel
    Implements ISupportInitialize
    Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

    Public Sub New()
      AddHandler Appearance.Changed, Sub() MyBase.BackColor = Appearance.BackColor
    End Sub

    Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
      Get
        Return If(MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None, DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, DevExpress.XtraEditors.Controls.BorderStyles.Simple)
      End Get
      Set(value As DevExpress.XtraEditors.Controls.BorderStyles)
        ' Default becomes a single line too and reads back as Simple, whereas DevExpress keeps the
        ' style that was set.
        MyBase.BorderStyle = If(value = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
      End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class SimpleButton
    Inherits Button
    ''' <summary>
    ''' This is never applied to the button, unlike DevExpress, which paints the button with it.
    ''' </summary>
    Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject

    Public Sub New()
      TextImageRelation = TextImageRelation.ImageBeforeText
    End Sub
  End Class

  Public Class TextEdit
    Inherits TextBox
    Public ReadOnly Property Properties As RepositoryItem

    Public Sub New()
      Properties = New RepositoryItem(Me)
    End Sub

    Public Property EditValue As Object
      Get
        ' This always gives the text as a string, whatever was set, whereas DevExpress keeps the
        ' value object itself.
        Return Text
      End Get
      Set(value As Object)
        Text = CStr(value)
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A drop-down list bound to a table. Until ValueMember is given the binding is incomplete:
  ''' SelectedValue answers Nothing and no SelectedIndexChanged is raised.
  ''' </summary>
  Public Class ComboBoxEdit
    Inherits ComboBox
    Public ReadOnly Property Properties As RepositoryItem

    Public Sub New()
      Properties = New RepositoryItem(Me)
    End Sub

    Public Shadows Property SelectedValue As Object
      Get
        If ValueMember = "" Then Return Nothing
        Return MyBase.SelectedValue
      End Get
      Set(value As Object)
        MyBase.SelectedValue = value
      End Set
    End Property

    ''' <summary>The text shown for the selected row.</summary>
    Public Shadows ReadOnly Property SelectedItem As Object
      Get
        ' This gives the displayed text of the row, not the item object that DevExpress returns.
        Return GetItemText(MyBase.SelectedItem)
      End Get
    End Property

    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
      If ValueMember <> "" Or DataSource Is Nothing Then MyBase.OnSelectedIndexChanged(e)
    End Sub

    ''' <summary>A new list shows its first row chosen; the first list, once ValueMember is given.</summary>
    Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
      MyBase.OnDataSourceChanged(e)
      If DataSource IsNot Nothing Then SelectedIndex = If(ValueMember = "" Or Items.Count = 0, -1, 0)
    End Sub
  End Class

  Public Class CheckEdit
    Inherits CheckBox
    Public ReadOnly Property Properties As RepositoryItem

    Public Sub New()
      Properties = New RepositoryItem(Me)
    End Sub

    Public Property EditValue As Object
      Get
        Return Checked
      End Get
      Set(value As Object)
        Checked = CBool(value)
      End Set
    End Property
  End Class

End Namespace
