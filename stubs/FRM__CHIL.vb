' STAND-IN for the suite's base child form FRM__CHIL (the menu host's part, which cannot be had):
' the app and menu objects, the company, the entity's message events shown through oApp, the
' first activation, keys previewed by the form, and the hooks for scripts and user rules (none
' are installed here).
Namespace SytaVan

  ''' <summary>Look of the framework's pop-up notices.</summary>
  Public Class NTSAvviso
    Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
  End Class

  Public Class FRM__CHIL
    Inherits Form
    Public oApp As CLE__APP
    Public oMenu As CLE__MENU
    Public DittaCorrente As String = ""
    Public GctlTipoDoc As String = ""
    Public dMoltiplicatoreInterfaccia As Decimal = 1
    Public bTouchModeManual As Boolean
    Public NTSScript As Object
    Public bRemoting As Boolean
    Public strRemoteServer As String = ""
    Public strRemotePort As String = ""
    Public dttSmartArt As New DataTable
    Public frmPopup As New NTSAvviso
    Public frmAuto As New NTSAvviso
    Private bAttivato As Boolean
    Public Event ActivatedFirst(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
      KeyPreview = True
    End Sub

    ''' <summary>Started from the handheld (second) interface: not here.</summary>
    Public Overridable ReadOnly Property IsBis As Boolean
      Get
        Return False
      End Get
    End Property

    Public Overridable ReadOnly Property IsPalmare As Boolean
      Get
        Return False
      End Get
    End Property

    ''' <summary>Shows the entity's message: "INFO" as information, any other kind as an error.</summary>
    Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
      If NTSCStr(e.Message) = "" Then Return
      If e.TipoEvento = "INFO" Then
        oApp.MsgBoxInfo(e.Message)
      Else
        oApp.MsgBoxErr(e.Message)
      End If
    End Sub

    ''' <summary>Entity events reach the form that created the entity, the only one here.</summary>
    Public Function IsMyThrowRemoteEvent() As Boolean
      Return True
    End Function

    ''' <summary>No scripts are installed: nothing runs.</summary>
    Public Function NTSScriptExec(ByVal strEvento As String, ByVal oForm As Object, ByVal oParam As Object) As Object
      Return Nothing
    End Function

    ''' <summary>No user rules on controls are installed here.</summary>
    Public Sub GctlSetRoules()
    End Sub

    ''' <summary>No user default values are installed here.</summary>
    Public Sub GctlApplicaDefaultValue(ByVal bForza As Boolean)
    End Sub

    ''' <summary>Enter stays Enter (no Enter-as-Tab is installed here).</summary>
    Public Sub NTSDisableEnterComeTab()
    End Sub

    ''' <summary>Scales the fonts of the controls by dMoltiplicatoreInterfaccia.</summary>
    Public Sub AdeguaFontSmartphone(ByVal ctlPadre As Control)
      For Each ctl As Control In ctlPadre.Controls
        ctl.Font = New Font(ctl.Font.FontFamily, ctl.Font.Size * CSng(dMoltiplicatoreInterfaccia), ctl.Font.Style)
        AdeguaFontSmartphone(ctl)
      Next
    End Sub

    Public Overridable Sub SuonoErrore()
      Try
        Console.Beep()
      Catch
      End Try
    End Sub

    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
      MyBase.OnActivated(e)
      PrimaAttivazione(e)
    End Sub

    ''' <summary>Without a window manager (Xvfb) no Activated comes: the first showing counts.</summary>
    Protected Overrides Sub OnShown(ByVal e As EventArgs)
      MyBase.OnShown(e)
      PrimaAttivazione(e)
    End Sub

    Private Sub PrimaAttivazione(ByVal e As EventArgs)
      If bAttivato Then Return
      bAttivato = True
      RaiseEvent ActivatedFirst(Me, e)
    End Sub
  End Class

End Namespace
