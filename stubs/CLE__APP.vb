' STAND-IN for the suite's application object and call parameters (the menu host's part, which
' cannot be had). The dialogs are real Windows Forms dialogs; they are Overridable so a test
' answers them in place of a person.
Namespace SytaVan

  Public Class CLE__APP
    Public Ditta As String = ""
    Public Operatore As String = ""
    Public ServerDir As String = ""
    Public NetDir As String = ""
    Public ChildImageDir As String = ""
    Public FormatQta As String = "#,##0.###"
    Public InfoError As String = ""
    Public ErrorLogFile As String = ""
    Public DbFile As String = ""
    Public SO_IS_SMARTPHONE As Boolean
    Public strInputMode As String = "STD"

    ''' <summary>The text of a message; the | marks around its variable parts are removed.</summary>
    Public Overridable Function Tr(ByVal oForm As Object, ByVal lId As Long, ByVal strText As String) As String
      Return strText.Replace("|", "")
    End Function

    Public Overridable Sub MsgBoxErr(ByVal strText As String)
      MessageBox.Show(strText, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Overridable Sub MsgBoxInfo(ByVal strText As String)
      MessageBox.Show(strText, "Informazione", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Overridable Function MsgBoxInfoYesNo_DefYes(ByVal strText As String) As DialogResult
      Return MessageBox.Show(strText, "Domanda", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
    End Function

    Public Overridable Function MsgBoxInfoYesNo_DefNo(ByVal strText As String) As DialogResult
      Return MessageBox.Show(strText, "Domanda", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function

    ''' <summary>Asks a text; an empty string when the user cancels.</summary>
    Public Overridable Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String, Optional ByVal bPassword As Boolean = False) As String
      Return Interaction.InputBox(strPrompt, "", strDefault)
    End Function
  End Class

  ''' <summary>Parameters one program hands to another.</summary>
  Public Class CLE__CLDP
    Public strPar1 As String = ""
    Public strPar2 As String = ""
    Public dPar1 As Decimal
    Public bPar1 As Boolean
  End Class

  ''' <summary>Controls shared between the programs of the menu: none here.</summary>
  Public Class CLE__EVNT
  End Class

  ''' <summary>A message or request an entity raises to its form.</summary>
  Public Class NTSEventArgs
    Inherits EventArgs
    Public TipoEvento As String
    Public Message As String

    Public Sub New(ByVal strTipoEvento As String, ByVal strMessage As String)
      TipoEvento = strTipoEvento
      Message = strMessage
    End Sub
  End Class

End Namespace
