Imports System.IO

''' <summary>The app stand-in with its dialogs answered by the test: messages are recorded,
''' questions take the queued answers (Yes when none), input boxes the queued texts.</summary>
Public Class AppDiProva
  Inherits CLE__APP
  ''' <summary>
  ''' Every message, question and input prompt is added here with an ERR, INFO, ASK or INPUT prefix,
  ''' so tests can assert on the exact text and on the order of the lines.
  ''' </summary>
  Public ReadOnly Messaggi As New List(Of String)
  ''' <summary>
  ''' Answers for the next questions, used one per question in order. An empty queue answers Yes, so
  ''' a test enqueues only the answers that must differ, such as a No that stops a confirmation.
  ''' </summary>
  Public ReadOnly Risposte As New Queue(Of DialogResult)
  ''' <summary>
  ''' Texts returned by the next input boxes. With none queued, an input box returns an empty
  ''' string, and its prompt is still recorded.
  ''' </summary>
  Public ReadOnly Testi As New Queue(Of String)

  Public Overrides Sub MsgBoxErr(ByVal strText As String)
    Messaggi.Add("ERR " & strText)
  End Sub

  Public Overrides Sub MsgBoxInfo(ByVal strText As String)
    Messaggi.Add("INFO " & strText)
  End Sub

  Public Overrides Function MsgBoxInfoYesNo_DefYes(ByVal strText As String) As DialogResult
    Return Domanda(strText)
  End Function

  Public Overrides Function MsgBoxInfoYesNo_DefNo(ByVal strText As String) As DialogResult
    Return Domanda(strText)
  End Function

  ''' <summary>
  ''' Both yes/no variants end here, so the real dialog's default button plays no part in tests.
  ''' </summary>
  Private Function Domanda(ByVal strText As String) As DialogResult
    Messaggi.Add("ASK " & strText)
    Return If(Risposte.Count > 0, Risposte.Dequeue, DialogResult.Yes)
  End Function

  Public Overrides Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String, Optional ByVal bPassword As Boolean = False) As String
    Messaggi.Add("INPUT " & strPrompt)
    Return If(Testi.Count > 0, Testi.Dequeue, "")
  End Function

  ''' <summary>
  ''' Returns the last recorded line, or an empty string when nothing has been shown. Tests that
  ''' need an earlier line index Messaggi directly.
  ''' </summary>
  Public Function Ultimo() As String
    Return If(Messaggi.Count = 0, "", Messaggi(Messaggi.Count - 1))
  End Function
End Class

Public Class FormDiProva
  Inherits FRMRMRICM
  ''' <summary>
  ''' Counts the SuonoErrore calls that stand in for the error sound. Tests compare it before and
  ''' after a step to see that a rejection was signalled.
  ''' </summary>
  Public Suoni As Integer

  Public Overrides Sub SuonoErrore()
    Suoni += 1
  End Sub
End Class

''' <summary>
''' Test bench: a fresh database with the master data below and a settings file, then the start's
''' own path (menu and app from the settings, CLE__CLDP, Init, Show), as Sub Main does.
''' </summary>
Public MustInherit Class Banco
  Protected strDir As String
  Protected oApp As AppDiProva
  Protected oMenu As CLE__MENU
  Protected frm As FormDiProva
  Protected oDb As CLD__BASE

  ''' <summary>
  ''' Master data put into each fresh database for company DEMO. It holds two suppliers and a
  ''' customer, and articles with second units (VITE), lots (LATTE), serials (TRAPANO), phases
  ''' (TELAIO), locations (PANNELLO) and one in no document (EXTRA). It also holds their barcodes,
  ''' locations of stores 1 and 2, stock of VITE, and documents 1 to 5. Row 1 of document 2 carries
  ''' load unit 812345678, and document 5 is already at tm_vistato S.
  ''' </summary>
  Protected Const DATI As String = "
INSERT INTO anagra VALUES ('DEMO', 1001, 'ROSSI FORNITURE', 'F'), ('DEMO', 1002, 'VERDI SPA', 'F'), ('DEMO', 2001, 'BIANCHI CLIENTE', 'C');
INSERT INTO artico (codditt, ar_codart, ar_descr, ar_unmis, ar_unmis2, ar_conver, ar_confez2, ar_qtacon2, ar_gesfasi, ar_gesubic, ar_geslotti, ar_gesmatr, ar_ubicaz) VALUES
 ('DEMO', 'VITE', 'Vite', 'PZ', 'KG', 4, 'SC', 12, 'N', 'N', 'N', 'N', ''),
 ('DEMO', 'LATTE', 'Latte', 'PZ', '', 0, '', 0, 'N', 'N', 'S', 'N', ''),
 ('DEMO', 'TRAPANO', 'Trapano', 'PZ', '', 0, '', 0, 'N', 'N', 'N', 'S', ''),
 ('DEMO', 'TELAIO', 'Telaio', 'PZ', '', 0, '', 0, 'S', 'N', 'N', 'N', ''),
 ('DEMO', 'PANNELLO', 'Pannello', 'PZ', '', 0, '', 0, 'N', 'S', 'N', 'N', 'A01'),
 ('DEMO', 'EXTRA', 'Non ordinato', 'PZ', '', 0, '', 0, 'N', 'N', 'N', 'N', '');
INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis) VALUES ('DEMO', '4000001', 'VITE', 'PZ'), ('DEMO', '08012345678901', 'LATTE', 'PZ'), ('DEMO', '4000009', 'EXTRA', 'PZ');
INSERT INTO artfasi VALUES ('DEMO', 'TELAIO', 10, 'Taglio'), ('DEMO', 'TELAIO', 20, 'Verniciatura');
INSERT INTO analotti VALUES ('DEMO', 'LATTE', 1, 'L100', '2027-03-31');
INSERT INTO ubicaz (codditt, ub_magaz, ub_ubicaz, ub_padre) VALUES ('DEMO', 1, 'A01', ''), ('DEMO', 1, 'A', ''), ('DEMO', 1, 'A-1', 'A'), ('DEMO', 2, 'B01', '');
INSERT INTO giacubic VALUES ('DEMO', 1, 'A01', 'VITE', 0, '', 0, 30), ('DEMO', 2, 'B01', 'VITE', 0, '', 0, 12);
INSERT INTO testmag (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc, tm_datdoc, tm_conto, tm_magaz, tm_vistato) VALUES
 ('DEMO', 'M', 2026, 'A', 1, '2026-12-01', 1001, 1, 'E'), ('DEMO', 'M', 2026, 'A', 2, '2026-12-02', 1001, 1, 'E'),
 ('DEMO', 'O', 2026, 'A', 3, '2026-12-03', 1002, 1, 'E'), ('DEMO', 'N', 2026, 'A', 4, '2026-12-04', 2001, 1, 'E'),
 ('DEMO', 'M', 2026, 'A', 5, '2026-11-30', 1002, 1, 'S');
INSERT INTO movmag (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga, mm_codart, mm_unmis, mm_colli, mm_quant, mm_magaz, mm_idpall) VALUES
 ('DEMO', 'M', 2026, 'A', 1, 1, 'VITE', 'PZ', 2, 10, 1, ''), ('DEMO', 'M', 2026, 'A', 1, 2, 'LATTE', 'PZ', 1, 6, 1, ''),
 ('DEMO', 'M', 2026, 'A', 1, 3, 'TRAPANO', 'PZ', 1, 1, 1, ''), ('DEMO', 'M', 2026, 'A', 1, 4, 'TELAIO', 'PZ', 1, 2, 1, ''),
 ('DEMO', 'M', 2026, 'A', 1, 5, 'PANNELLO', 'PZ', 1, 4, 1, ''),
 ('DEMO', 'M', 2026, 'A', 2, 1, 'VITE', 'PZ', 5, 50, 1, '812345678'), ('DEMO', 'M', 2026, 'A', 2, 2, 'VITE', 'PZ', 1, 5, 1, ''),
 ('DEMO', 'O', 2026, 'A', 3, 1, 'VITE', 'PZ', 1, 8, 1, ''), ('DEMO', 'N', 2026, 'A', 4, 1, 'VITE', 'PZ', 1, 3, 1, '');
"

  ''' <summary>Setting lines of a test, beside the host's ones.</summary>
  Protected Overridable Function Impostazioni() As String
    ' Empty by default. Fixtures override it to append their own keys after the fixed Database,
    ' Ditta and Operatore lines.
    Return ""
  End Function

  <SetUp>
  Public Sub Prepara()
    ' The Italian culture makes the comma the decimal separator and puts the day first in dates,
    ' as the quantities and dates typed by the tests expect.
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
    ' A new folder per test keeps each test's database, settings file and error log apart from
    ' those of every other test.
    strDir = Path.Combine(Path.GetTempPath(), "sytavan-" & Guid.NewGuid.ToString("N"))
    Directory.CreateDirectory(strDir)
    File.WriteAllText(Path.Combine(strDir, "SytaVan.ini"), "Database=prova.db" & vbLf & "Ditta=DEMO" & vbLf & "Operatore=MARIO" & vbLf & Impostazioni())
    ' The database file lies beside the settings file, which names it prova.db.
    oDb = CLD__BASE.Apri(Path.Combine(strDir, "prova.db"))
    oDb.Execute(DATI)
    ' This is the same start as a restart, so a test can call Avvia again to reread the same
    ' settings file and database.
    Avvia()
  End Sub

  Protected Sub Avvia()
    oApp = New AppDiProva
    oMenu = New CLE__MENU(Path.Combine(strDir, "SytaVan.ini"), oApp)
    frm = New FormDiProva
    ' Init must return True before Show; otherwise setup fails before any test body runs.
    Assert.IsTrue(frm.Init(oMenu, New CLE__CLDP))
    frm.Show()
    ' Lets the form's Load and any queued messages run before the test touches a control.
    Application.DoEvents()
  End Sub

  <TearDown>
  Public Sub Chiudi()
    ' A test may already have closed the form through Esci; then only the log check runs.
    If Not frm.IsDisposed Then
      frm.PannelloVisibile("iniz")
      frm.Close()
      frm.Dispose()
    End If
    ' An exception caught by the form's handlers is a fault even when the test saw nothing.
    Dim strLog As String = Path.Combine(strDir, "errori.log")
    If File.Exists(strLog) Then Assert.Fail(File.ReadAllText(strLog))
  End Sub

  Protected Sub Premi(ByVal cmd As Button)
    ' PerformClick does nothing on a hidden or disabled button. Without this check, a press the
    ' screen would refuse would pass silently.
    Assert.IsTrue(cmd.Visible And cmd.Enabled, cmd.Name & " non si può premere")
    cmd.PerformClick()
    Application.DoEvents()
  End Sub

  Protected Shared Function Invio() As KeyEventArgs
    Return New KeyEventArgs(Keys.Enter)
  End Function

  Protected Function Valore(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Object
    ' Parameters bind by position as @p0, @p1 and so on, which is how the tests' queries name
    ' them.
    Return oDb.ExecuteScalar(strSQL, oParams)
  End Function

  ''' <summary>Nuovo, supplier, document, Conferma: the receipt of document M/2026/A/lNumdoc opens.</summary>
  Protected Sub NuovaRicezione(Optional ByVal lConto As Integer = 1001, Optional ByVal lNumdoc As Integer = 1)
    Premi(frm.cmdNuovo)
    frm.cbForn.SelectedValue = CStr(lConto)
    ' Every row is checked, and the last one with the number takes the focus. With no match, the
    ' focus stays on the document shown first.
    For i As Integer = 0 To frm.grvDocu.RowCount - 1
      If NTSCInt(frm.grvDocu.GetDataRow(i)("tm_numdoc")) = lNumdoc Then frm.grvDocu.FocusedRowHandle = i
    Next
    Premi(frm.cmdConferma)
    Assert.IsTrue(frm.pnRicm.Visible, "ricezione non aperta")
  End Sub

  ''' <summary>A scan in the receiving panel, ended by Enter.</summary>
  Protected Sub Leggi(ByVal strCodice As String)
    frm.edBarcode.Text = strCodice
    ' The key handler is called directly with Enter rather than through a real keystroke, and
    ' DoEvents then runs whatever the handler queued.
    frm.edBarcode_KeyDown(frm.edBarcode, Invio)
    Application.DoEvents()
  End Sub

  Protected Sub Quantita(ByVal strQta As String)
    Assert.IsTrue(frm.pnQta.Visible, "pannello quantità non visibile")
    frm.edQta.Text = strQta
    frm.edQta_KeyDown(frm.edQta, Invio)
    Application.DoEvents()
  End Sub

  Protected Function Riga(ByVal strCodart As String) As DataRow
    ' Returns the first grid row of the article in mp_riga order. An article with no row makes the
    ' (0) index throw.
    Return frm.dsRicm.Tables("MOVPIC").Select("mp_codart = '" & strCodart & "'", "mp_riga")(0)
  End Function
End Class
