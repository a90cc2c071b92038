' STAND-IN for the suite's helper modules CLN__STD and CLN_SQL (the host program's part, which
' cannot be had): conversions, error log, entity creation, report formula and SQL quoting.
Imports System.IO

Namespace SytaVan

  Public Module CLN__STD
    Public Const SerieMaxLen As Integer = 3

    Public Function NTSCStr(ByVal oVal As Object) As String
      If oVal Is Nothing OrElse IsDBNull(oVal) Then Return ""
      Return CStr(oVal)
    End Function

    Public Function NTSCInt(ByVal oVal As Object) As Integer
      If oVal Is Nothing OrElse IsDBNull(oVal) OrElse Not IsNumeric(oVal) Then Return 0
      Return CInt(oVal)
    End Function

    Public Function NTSCDec(ByVal oVal As Object) As Decimal
      If oVal Is Nothing OrElse IsDBNull(oVal) OrElse Not IsNumeric(oVal) Then Return 0
      Return CDec(oVal)
    End Function

    Public Function NTSCDate(ByVal oVal As Object) As Date
      If oVal Is Nothing OrElse IsDBNull(oVal) OrElse Not IsDate(oVal) Then Return Date.MinValue
      Return CDate(oVal)
    End Function

    ''' <summary>Writes the error to the log file and, when asked, shows it through the form's oApp.</summary>
    Public Function GestError(ByVal ex As Exception, ByVal oForm As Object, Optional ByVal strMsg As String = "", Optional ByVal strInfoError As String = "", Optional ByVal strLogFile As String = "", Optional ByVal bMostra As Boolean = True) As String
      Dim strErr As String = (strMsg & " " & ex.Message).Trim
      Try
        If strLogFile <> "" Then File.AppendAllText(strLogFile, Now.ToString("s") & " " & TypeName(oForm) & ": " & ex.ToString & vbLf)
        If bMostra AndAlso TypeOf oForm Is FRM__CHIL AndAlso CType(oForm, FRM__CHIL).oApp IsNot Nothing Then CType(oForm, FRM__CHIL).oApp.MsgBoxErr(strErr)
      Catch
      End Try
      Return strErr
    End Function

    ''' <summary>Creates the entity of a component: "BEXXXXXX" gives class SytaVan.CLEXXXXXX.</summary>
    Public Function NTSIstanziaDll(ByVal strServerDir As String, ByVal strNetDir As String, ByVal strNomeBn As String, ByVal strNomeBe As String, ByRef oIstanza As Object, ByRef strErr As String, ByVal bRemoting As Boolean, ByVal strRemoteServer As String, ByVal strRemotePort As String) As Boolean
      Dim strClasse As String = "SytaVan.CLE" & strNomeBe.Substring(2)
      For Each asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
        Dim tp As Type = asm.GetType(strClasse)
        If tp IsNot Nothing Then
          oIstanza = Activator.CreateInstance(tp)
          Return True
        End If
      Next
      strErr = strClasse
      Return False
    End Function

    ''' <summary>The report's own selection formula joined with the one asked for.</summary>
    Public Function CrpeResolveFormula(ByVal oForm As Object, ByVal strFormulaReport As String, ByVal strSelezione As String) As String
      If NTSCStr(strFormulaReport).Trim = "" Then Return strSelezione
      Return "(" & strFormulaReport & ") AND (" & strSelezione & ")"
    End Function
  End Module

  Public Module CLN_SQL
    ''' <summary>The value as a quoted SQL string.</summary>
    Public Function CStrSQL(ByVal oVal As Object) As String
      Return "'" & NTSCStr(oVal).Replace("'", "''") & "'"
    End Function
  End Module

End Namespace
