' STAND-IN for the suite's menu host object (the host program, which cannot be had): settings on a
' plain file, code look-ups on the database, the licence mask (closed: no key is made), the other
' programs of the suite (not here: the request is recorded and shown) and the report engine (no
' renderer: each print is recorded in the print log).
Imports System.IO

Namespace SytaVan

  Public Class CLE__MENU
    Public App As CLE__APP
    Public oCleComm As Object
    Public ReportUseLastPrinter As Boolean
    Public ReportSetprinter As Boolean = True
    Public strPrintLog As String
    Public strRunChildLog As String
    Private ReadOnly strSettingsFile As String
    Private ReadOnly dicSettings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly dicReport As New Dictionary(Of Integer, String())

    ''' <summary>Reads the settings file: one "key=value" a line. Host keys: Database, Ditta,
    ''' Operatore, InputMode, ImageDir, ErrorLog, PrintLog, RunChildLog; program settings are
    ''' PROGRAM\SECTION\SUB\NAME. oApplicazione: an app object of the caller's (a test's).</summary>
    Public Sub New(ByVal strFile As String, Optional ByVal oApplicazione As CLE__APP = Nothing)
      App = If(oApplicazione, New CLE__APP)
      strSettingsFile = Path.GetFullPath(strFile)
      If File.Exists(strSettingsFile) Then
        For Each strLine As String In File.ReadAllLines(strSettingsFile)
          Dim i As Integer = strLine.IndexOf("="c)
          If i > 0 Then dicSettings(strLine.Substring(0, i).Trim) = strLine.Substring(i + 1).Trim
        Next
      End If
      Dim strDir As String = Path.GetDirectoryName(strSettingsFile)
      App.DbFile = Path.Combine(strDir, Impostazione("Database", "SytaVan.db"))
      App.Ditta = Impostazione("Ditta", "DEMO")
      App.Operatore = Impostazione("Operatore", Environment.UserName)
      App.strInputMode = Impostazione("InputMode", "STD")
      App.ChildImageDir = Path.Combine(strDir, Impostazione("ImageDir", "Images"))
      App.ErrorLogFile = Path.Combine(strDir, Impostazione("ErrorLog", "errori.log"))
      strPrintLog = Path.Combine(strDir, Impostazione("PrintLog", "stampe.log"))
      strRunChildLog = Path.Combine(strDir, Impostazione("RunChildLog", "programmi.log"))
    End Sub

    Private Function Impostazione(ByVal strKey As String, ByVal strDefault As String) As String
      Return If(dicSettings.ContainsKey(strKey), dicSettings(strKey), strDefault)
    End Function

    Public Function GetSettingBus(ByVal strProg As String, ByVal strSection As String, ByVal strSub As String, ByVal strName As String, ByVal strDefault As String, ByVal strTipo As String, ByVal strDefault2 As String) As String
      Return Impostazione(strProg & "\" & strSection & "\" & strSub & "\" & strName, strDefault)
    End Function

    Public Sub SaveSettingBus(ByVal strProg As String, ByVal strSection As String, ByVal strSub As String, ByVal strName As String, ByVal strValue As String, ByVal strTipo As String, ByVal strP1 As String, ByVal strP2 As String, ByVal strP3 As String)
      dicSettings(strProg & "\" & strSection & "\" & strSub & "\" & strName) = strValue
      Dim lstLines As New List(Of String)
      For Each kv As KeyValuePair(Of String, String) In dicSettings
        lstLines.Add(kv.Key & "=" & kv.Value)
      Next
      File.WriteAllLines(strSettingsFile, lstLines)
    End Sub

    ''' <summary>Looks a code up: "ARTICO" (dttOut gets the article row), "BARCODE" (strDescr gets
    ''' the article of the barcode), "ANAGRA" (strDescr gets the account's name). True when found.</summary>
    Public Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String, ByRef strDescr As String, Optional ByRef dttOut As DataTable = Nothing, Optional ByVal strP1 As String = "", Optional ByVal strP2 As String = "", Optional ByVal strP3 As String = "") As Boolean
      Dim oDb As CLD__BASE = CLD__BASE.Apri(App.DbFile)
      Dim dtt As DataTable
      Select Case strTabella
        Case "ARTICO"
          dtt = oDb.OpenQuery("SELECT * FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDitta, strCodice)
          If dtt.Rows.Count > 0 Then strDescr = NTSCStr(dtt.Rows(0)("ar_descr"))
        Case "BARCODE"
          dtt = oDb.OpenQuery("SELECT bc_codart FROM barcode WHERE codditt = @p0 AND bc_code = @p1", strDitta, strCodice)
          If dtt.Rows.Count > 0 Then strDescr = NTSCStr(dtt.Rows(0)("bc_codart"))
        Case "ANAGRA"
          dtt = oDb.OpenQuery("SELECT an_descr1 FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDitta, NTSCInt(strCodice))
          If dtt.Rows.Count > 0 Then strDescr = NTSCStr(dtt.Rows(0)("an_descr1"))
        Case Else
          Throw New ArgumentException(strTabella)
      End Select
      dttOut = dtt
      Return dtt.Rows.Count > 0
    End Function

    Public Function Remoting(ByVal strNomeDll As String, ByRef strRemoteServer As String, ByRef strRemotePort As String) As Boolean
      Return False
    End Function

    ''' <summary>The licensed extended modules of a company: no key is made here, none is open.</summary>
    Public Function ModuliExtDittaDitt(ByVal strDitta As String) As Integer
      Return 0
    End Function

    ''' <summary>The suite's other programs are not here: the request is recorded and shown.</summary>
    Public Function RunChild(ByVal strNamespace As String, ByVal strProgramma As String, ByVal strTitolo As String, ByVal strDitta As String, ByVal strP1 As String, ByVal strNomeBn As String, ByVal oParam As CLE__CLDP, ByVal oSharedControls As Object, ByVal bModale As Boolean, ByVal bUnico As Boolean) As Object
      Dim strRichiesta As String = strProgramma & " (" & strTitolo & ") ditta " & strDitta & ": strPar1=" & oParam.strPar1 & " strPar2=" & oParam.strPar2 & " dPar1=" & oParam.dPar1 & " bPar1=" & oParam.bPar1
      File.AppendAllText(strRunChildLog, Now.ToString("s") & " " & strRichiesta & vbLf)
      App.MsgBoxInfo("Programma non presente in questa installazione: " & strRichiesta)
      Return Nothing
    End Function

    ''' <summary>A new instance id: the last one given is kept in the database, so no two calls, from any program, get the same.</summary>
    Public Function GetTblInstId(ByVal strTabella As String, ByVal bTemp As Boolean) As Integer
      Return CInt(CLD__BASE.Apri(App.DbFile).ExecuteScalar("INSERT INTO tblinstid VALUES (@p0, 1) ON CONFLICT (ti_tabella) DO UPDATE SET ti_instid = ti_instid + 1 RETURNING ti_instid", strTabella))
    End Function

    Public Sub ResetTblInstId(ByVal strTabella As String, ByVal bTemp As Boolean, ByVal lInstId As Integer)
      CLD__BASE.Apri(App.DbFile).Execute("DELETE FROM " & strTabella & " WHERE instid = @p0", lInstId)
    End Sub

    ''' <summary>Opens a report: one print job, (0, job) = its handle, (1, job) = the report file,
    ''' (2, job) = the report's own selection formula (none).</summary>
    Public Function ReportPEInit(ByVal strDitta As String, ByVal oForm As Object, ByVal strProg As String, ByVal strSezione As String, ByVal strP1 As String, ByVal lP1 As Integer, ByVal lP2 As Integer, ByVal strReport As String, ByVal bP1 As Boolean, ByVal strTitolo As String, ByVal bP2 As Boolean) As Object
      Dim lJob As Integer = dicReport.Count + 1
      dicReport(lJob) = New String() {strReport, strTitolo, ""}
      Dim aRet(2, 0) As Object
      aRet(0, 0) = lJob
      aRet(1, 0) = strReport
      aRet(2, 0) = ""
      Return aRet
    End Function

    Public Function PESetSelectionFormula(ByVal lJob As Integer, ByVal strFormula As String) As Integer
      dicReport(lJob)(2) = strFormula
      Return 0
    End Function

    ''' <summary>No renderer here: the print is recorded in the print log.</summary>
    Public Function ReportPEVai(ByVal lJob As Integer) As Integer
      File.AppendAllText(strPrintLog, Now.ToString("s") & vbTab & String.Join(vbTab, dicReport(lJob)) & vbLf)
      Return 0
    End Function
  End Class

End Namespace
