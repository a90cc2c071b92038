''' <summary>Scanning in the receiving panel and its prompts: the helpers of its fixtures.</summary>
Public MustInherit Class Letture
  Inherits Banco

  ''' <summary>A receipt row as saved in the database.</summary>
  Protected Function Salvato(ByVal strCodart As String, ByVal strCampo As String) As Object
    ' Reads the article's first saved row of the current pick from the database, not the DataSet,
    ' so a match proves the row was written. The article binds as @p0 and the pick id as @p1.
    Return Valore("SELECT " & strCampo & " FROM movpic WHERE codditt = 'DEMO' AND mp_idpick = @p1 AND mp_codart = @p0 ORDER BY mp_riga LIMIT 1", strCodart, frm.oCleRicm.lIdPick)
  End Function

  ''' <summary>Enter on a prompt field, through its own handler.</summary>
  Protected Sub Rispondi(ByVal ed As Control, ByVal strTesto As String, ByVal oHandler As Action(Of Object, KeyEventArgs))
    ed.Text = strTesto
    ' The handler is passed in because each prompt field has its own KeyDown handler.
    oHandler(ed, Invio)
    Application.DoEvents()
  End Sub

  ''' <summary>Edits a cell of the receiving grid as the DataGridView does: begin, type, commit.</summary>
  Protected Sub Modifica(ByVal dtr As DataRow, ByVal strCampo As String, ByVal strTesto As String)
    Dim dgv As DataGridView = frm.grRicm.Dgv
    dgv.CurrentCell = dgv(strCampo, dtr.Table.Rows.IndexOf(dtr))
    ' BeginEdit returns False on a read-only cell, so a locked grid or column fails here and the
    ' message names the column.
    Assert.IsTrue(dgv.BeginEdit(True), strCampo & " non modificabile")
    dgv.EditingControl.Text = strTesto
    ' Marking the cell dirty makes EndEdit commit the typed text to the bound row, as a user's
    ' keystroke would.
    dgv.NotifyCurrentCellDirty(True)
    dgv.EndEdit()
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' In these fixtures, every grid edit through Modifica comes after this unlock from the tools
  ''' panel.
  ''' </summary>
  Protected Sub SbloccaGriglia()
    Premi(frm.cmdStrum)
    Premi(frm.cmdSblocca)
  End Sub

End Class

''' <summary>Scanning with the default settings.</summary>
<TestFixture>
Public Class TestLetture
  Inherits Letture

  <Test>
  Public Sub BarcodeArticoloChiedeLaQuantitaESalvaLaRiga()
    NuovaRicezione()
    Leggi("4000001")
    ' Barcode 4000001 maps to VITE, and the scan focuses its row before the quantity prompt opens.
    Assert.AreSame(Riga("VITE"), frm.grvRicm.NTSGetCurrentDataRow)
    Quantita("5")
    Assert.IsFalse(frm.pnQta.Visible)
    ' The colli follow the row's ratio. Document 1 has VITE as 2 colli for 10 units, so 5 units
    ' give 1 collo.
    Assert.AreEqual(5D, NTSCDec(Salvato("VITE", "mp_quantriscr")))
    Assert.AreEqual(1D, NTSCDec(Salvato("VITE", "mp_colliriscr")))
    ' Unchanged means the DataSet row was accepted after saving. Khaki marks a row counted below
    ' its expected 10.
    Assert.AreEqual(DataRowState.Unchanged, Riga("VITE").RowState)
    Assert.AreEqual(Color.Khaki.ToArgb, Riga("VITE")("backcolor_row"))
    ' Every digit of the count is kept.
    Leggi("4000001")
    Quantita("9,8765432")
    ' A new count replaces the previous one rather than adding to it: 5 and then 9,8765432 save
    ' 9.8765432, not 14.8765432.
    Assert.AreEqual(9.8765432D, NTSCDec(Salvato("VITE", "mp_quantriscr")))
    ' The keypad's dot is the decimal separator.
    Leggi("4000001")
    Quantita("2.5")
    ' This again replaces the count: 2.5, not a sum with the earlier counts.
    Assert.AreEqual(2.5D, NTSCDec(Salvato("VITE", "mp_quantriscr")))
  End Sub

  <Test>
  Public Sub CodiceArticoloConQuantitaOltreIlPrevistoChiedeConfermaEZeroEIgnorato()
    NuovaRicezione()
    Leggi("PANNELLO")
    Assert.AreSame(Riga("PANNELLO"), frm.grvRicm.NTSGetCurrentDataRow)
    ' A zero count is ignored, and the prompt stays open for another value.
    Quantita("0")
    Assert.IsTrue(frm.pnQta.Visible)
    ' PANNELLO expects 4, so 6 asks for confirmation. This No refuses it, and the row keeps 0.
    oApp.Risposte.Enqueue(DialogResult.No)
    Quantita("6")
    StringAssert.StartsWith("ASK La quantità riscontrata è superiore", oApp.Ultimo)
    Assert.AreEqual(0D, NTSCDec(Riga("PANNELLO")("mp_quantriscr")))
    ' The queue is empty now, so the same question gets the default Yes.
    Quantita("6")
    Assert.AreEqual(6D, NTSCDec(Salvato("PANNELLO", "mp_quantriscr")))
    ' Document row 5 has 1 collo for 4 units, so 6 units give 1.5 colli. The row is also flagged
    ' complete and coloured LightSalmon.
    Assert.AreEqual(1.5D, NTSCDec(Salvato("PANNELLO", "mp_colliriscr")))
    Assert.AreEqual("S", Salvato("PANNELLO", "mp_flcompl"))
    Assert.AreEqual(Color.LightSalmon.ToArgb, Riga("PANNELLO")("backcolor_row"))
  End Sub

  <Test>
  Public Sub CodiceGS1RiempieLottoEScadenzaSenzaChiederli()
    NuovaRicezione()
    ' A GS1 element string. AI 01 carries the GTIN of LATTE, AI 17 the expiry 270615 as YYMMDD,
    ' and AI 10 the lot LX1 last, where a variable-length field needs no separator.
    Leggi("0108012345678901" & "17270615" & "10LX1")
    Assert.AreSame(Riga("LATTE"), frm.grvRicm.NTSGetCurrentDataRow)
    ' The lot came from the code, so the lot prompt is skipped and the quantity prompt follows.
    Assert.IsFalse(frm.pnLotto.Visible)
    Quantita("6")
    Assert.AreEqual("LX1", Salvato("LATTE", "mp_codalflot"))
    Assert.AreEqual(#6/15/2027#, NTSCDate(Salvato("LATTE", "mp_datscadlot")))
    Assert.AreEqual(6D, NTSCDec(Salvato("LATTE", "mp_quantriscr")))
  End Sub

  <Test>
  Public Sub SeparatoreGSDelloScannerChiudeIlLotto()
    NuovaRicezione()
    ' Keystrokes as a keyboard-wedge scanner sends them. The group separator arrives as Ctrl+],
    ' here a ControlKey press followed by the bracket key.
    For Each c As Char In "0108012345678901" & "10LOTZ" & "]" & "17271130"
      If c = "]"c Then frm.edBarcode_KeyDown(frm.edBarcode, New KeyEventArgs(Keys.ControlKey))
      frm.edBarcode_KeyDown(frm.edBarcode, New KeyEventArgs(If(c = "]"c, Keys.OemCloseBrackets, CType(Asc(c), Keys))))
    Next
    ' The text itself carries no separator, and AI 10 has variable length. The lot ending after
    ' LOTZ can therefore come only from the position recorded during the keystrokes.
    Leggi("0108012345678901" & "10LOTZ" & "17271130")
    Assert.AreEqual("LOTZ", Riga("LATTE")("mp_codalflot"))
    Assert.AreEqual(#11/30/2027#, NTSCDate(Riga("LATTE")("mp_datscadlot")))
  End Sub

  <Test>
  Public Sub PrimaCifraDopoUnaRichiestaAnnullataVaAlBarcode()
    ' Document 2, whose first VITE row carries load unit 812345678.
    NuovaRicezione(1001, 2)
    Leggi("4000001")
    ' Cancels the quantity prompt, which leaves the focus off the barcode box.
    Premi(frm.cmdQta)
    Assert.IsFalse(frm.edBarcode.Focused)
    ' A digit pressed on the form goes to the barcode box. The rest of the code typed after it
    ' then completes 812345678.
    frm.FRMRMRICM_KeyDown(frm, New KeyEventArgs(Keys.D8))
    frm.edBarcode.Text &= "12345678"
    frm.edBarcode_KeyDown(frm.edBarcode, Invio)
    ' The load unit's row receives the 50 units that row 1 of document 2 holds.
    Assert.AreEqual(50D, NTSCDec(Valore("SELECT mp_quantriscr FROM movpic WHERE mp_idpall = '812345678'")))
  End Sub

  <Test>
  Public Sub UnitaDiCaricoRiceveLeSueRigheSenzaChiedereLaQuantita()
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    ' A load-unit scan opens no quantity prompt; its row is counted as in the document, 50 units
    ' in 5 colli.
    Assert.IsFalse(frm.pnQta.Visible)
    Assert.AreEqual(50D, NTSCDec(Valore("SELECT mp_quantriscr FROM movpic WHERE mp_idpall = '812345678'")))
    Assert.AreEqual(5D, NTSCDec(Valore("SELECT mp_colliriscr FROM movpic WHERE mp_idpall = '812345678'")))
    ' The other row of the document stays at zero.
    Assert.AreEqual(0D, NTSCDec(Valore("SELECT SUM(mp_quantriscr) FROM movpic WHERE mp_idpall <> '812345678'")))
  End Sub

  <Test>
  Public Sub BarcodeSconosciutoOArticoloNonNelDocumentoRifiutato()
    NuovaRicezione()
    ' 999 matches no barcode, and 4000009 is EXTRA, an article absent from document 1.
    For Each strCodice As String In {"999", "4000009"}
      Dim lSuoni As Integer = frm.Suoni
      Leggi(strCodice)
      frm.edBarcode_Leave(frm.edBarcode, EventArgs.Empty)
      ' Each rejection plays the error sound, turns the indicator red, empties the box and opens
      ' no quantity prompt.
      Assert.Greater(frm.Suoni, lSuoni)
      Assert.AreEqual(Color.Red, frm.lbBCColor.BackColor)
      Assert.AreEqual("", frm.edBarcode.Text)
      Assert.IsFalse(frm.pnQta.Visible)
    Next
    StringAssert.Contains("non presente nel documento", oApp.Ultimo)
    ' The receipt keeps its five document rows, and no row is added for EXTRA.
    Assert.AreEqual(5, frm.dsRicm.Tables("MOVPIC").Rows.Count)
  End Sub

  <Test>
  Public Sub LottoNotoPrendeLaScadenzaEAnnullaScartaLeModifiche()
    NuovaRicezione()
    ' GTIN and expiry come without AI 10, so the lot is missing and its prompt opens.
    Leggi("0108012345678901" & "17270615")
    Assert.IsTrue(frm.pnLotto.Visible)
    ' Cancelling the lot prompt also drops the expiry read from the code.
    Premi(frm.cmdLotto)
    Assert.IsFalse(frm.pnLotto.Visible)
    Assert.IsTrue(IsDBNull(Riga("LATTE")("mp_datscadlot")))
    Leggi("LATTE")
    ' The trailing space is trimmed. L100 is lot 1 of LATTE in analotti, so its expiry of 31 March
    ' 2027 fills in and mp_lotto gets 1.
    Rispondi(frm.edLotto, "L100 ", AddressOf frm.edLotto_KeyDown)
    Assert.AreEqual("L100", Riga("LATTE")("mp_codalflot"))
    Assert.AreEqual(#3/31/2027#, NTSCDate(Riga("LATTE")("mp_datscadlot")))
    Quantita("6")
    Assert.AreEqual("L100", Salvato("LATTE", "mp_codalflot"))
    Assert.AreEqual(1, NTSCInt(Salvato("LATTE", "mp_lotto")))
  End Sub

  <Test>
  Public Sub MatricolaGiaRicevutaRifiutata()
    ' TRAPANO's serial SN1 is already saved under another pick (id 99), which makes scanning SN1
    ' again a duplicate.
    oDb.Execute("INSERT INTO movpic (codditt, mp_idpick, mp_riga, mp_codart, mp_matric) VALUES ('DEMO', 99, 1, @p0, @p1)", "TRAPANO", "SN1")
    NuovaRicezione()
    Leggi("TRAPANO")
    Rispondi(frm.edMatri, "SN1", AddressOf frm.edMatri_KeyDown)
    ' A duplicate serial keeps the prompt open with its box emptied, and plays an error sound.
    Assert.IsTrue(frm.pnMatri.Visible)
    Assert.AreEqual("", frm.edMatri.Text)
    Assert.Greater(frm.Suoni, 0)
    ' Cancelling the serial prompt closes it without reaching the quantity prompt.
    Premi(frm.cmdMatri)
    Assert.IsFalse(frm.pnMatri.Visible Or frm.pnQta.Visible)
    Leggi("TRAPANO")
    Rispondi(frm.edMatri, "SN2", AddressOf frm.edMatri_KeyDown)
    Assert.IsFalse(frm.pnMatri.Visible)
    Quantita("1")
    Assert.AreEqual("SN2", Salvato("TRAPANO", "mp_matric"))
  End Sub

  <Test>
  Public Sub FaseSceltaDallElencoEAnnullaQuantitaLaScarta()
    NuovaRicezione()
    Leggi("TELAIO")
    Assert.IsTrue(frm.pnFase.Visible)
    ' The choices list TELAIO's artfasi rows as number and description, in phase order.
    CollectionAssert.AreEqual({"10 Taglio", "20 Verniciatura"}, (From r As DataRow In CType(frm.cbFase.DataSource, DataTable).Rows Select r("val")).ToArray)
    frm.cbFase.SelectedValue = 20
    Premi(frm.cmdFaseok)
    Assert.AreEqual(20, NTSCInt(Riga("TELAIO")("mp_fase")))
    ' Cancelling the quantity prompt resets the chosen phase to 0.
    Premi(frm.cmdQta)
    Assert.AreEqual(0, NTSCInt(Riga("TELAIO")("mp_fase")))
    Leggi("TELAIO")
    ' Cancelling the phase prompt itself closes it and opens no quantity prompt.
    Premi(frm.cmdFase)
    Assert.IsFalse(frm.pnFase.Visible Or frm.pnQta.Visible)
  End Sub

  <Test>
  Public Sub UbicazioneFuoriDalMagazzinoDellaRigaRifiutata()
    NuovaRicezione()
    ' With location prompting on, a scan of PANNELLO opens the location prompt.
    frm.ckUbic.Checked = True
    Leggi("PANNELLO")
    ' B01 exists only in store 2 while the document rows are in store 1. It is refused with a red
    ' label and a sound, and the prompt stays open.
    Rispondi(frm.edUbic, "B01", AddressOf frm.edUbic_KeyDown)
    Assert.AreEqual(Color.Red, frm.lbUbic.BackColor)
    Assert.Greater(frm.Suoni, 0)
    Assert.IsTrue(frm.pnUbic.Visible)
    Premi(frm.cmdIndUbic)
    Assert.IsFalse(frm.pnUbic.Visible Or frm.pnQta.Visible)
    Leggi("PANNELLO")
    Rispondi(frm.edUbic, "A01", AddressOf frm.edUbic_KeyDown)
    Assert.IsFalse(frm.pnUbic.Visible)
    Quantita("4")
    Assert.AreEqual("A01", Salvato("PANNELLO", "mp_ubicaz"))
  End Sub

  <Test>
  Public Sub GrigliaSbloccataControllaUbicazioneEColli()
    ' Gives the first VITE row a value in mp_commeca, which the grid later overwrites with 9.
    oDb.Execute("UPDATE movmag SET mm_commeca = 7 WHERE mm_numdoc = 1 AND mm_riga = 1")
    NuovaRicezione()
    SbloccaGriglia()
    Modifica(Riga("PANNELLO"), "mp_ubicaz", "B01")
    ' B01 belongs to store 2, so the cell is reset to a single space.
    Assert.AreEqual(" ", Riga("PANNELLO")("mp_ubicaz"))
    Modifica(Riga("PANNELLO"), "mp_ubicaz", "A01")
    Modifica(Riga("VITE"), "mp_ubicaz", "A01")
    ' VITE's A01 is refused as well, although A01 is a store 1 location; among the articles, only
    ' PANNELLO has ar_gesubic S.
    Assert.AreEqual(" ", Riga("VITE")("mp_ubicaz"))
    Modifica(Riga("VITE"), "mp_colliriscr", "3")
    Assert.AreEqual(3D, NTSCDec(Riga("VITE")("mp_quantriscr")))
    Modifica(Riga("VITE"), "mp_commeca", "9")
    Modifica(Riga("VITE"), "mp_colliriscr", "1500")
    ' A count of 1500 corrected to 1600 in the editor's own text: it opens with the plain number.
    frm.grRicm.Dgv.BeginEdit(True)
    frm.grRicm.Dgv.EditingControl.Text = frm.grRicm.Dgv.EditingControl.Text.Replace("5", "6")
    frm.grRicm.Dgv.NotifyCurrentCellDirty(True)
    ' Moving the focused row commits the pending edit and saves the row, as the database reads
    ' below confirm.
    frm.grvRicm.FocusedRowHandle = 1
    Assert.AreEqual("A01", Salvato("PANNELLO", "mp_ubicaz"))
    Assert.AreEqual(1600D, NTSCDec(Salvato("VITE", "mp_quantriscr")))
    Assert.AreEqual(9, NTSCInt(Salvato("VITE", "mp_commeca")))
  End Sub

  <Test>
  Public Sub RigaModificataInGrigliaSalvataLasciandola()
    NuovaRicezione()
    SbloccaGriglia()
    Dim dgv As DataGridView = frm.grRicm.Dgv
    ' Row index 4 is PANNELLO, the fifth row of document 1.
    dgv.CurrentCell = dgv("mp_ubicaz", 4)
    dgv.BeginEdit(True)
    dgv.EditingControl.Text = "A01"
    ' The edit is never ended explicitly; moving to another row must still commit it and save it.
    dgv.CurrentCell = dgv("mp_codart", 0)
    Assert.AreEqual("A01", Salvato("PANNELLO", "mp_ubicaz"))
  End Sub

  <Test>
  Public Sub AnnullaDopoUnaUdCScartaAncheLaRigaLettaPrima()
    ' Rows 2 and 5 of document 1, LATTE and PANNELLO, now share load unit 812300001.
    oDb.Execute("UPDATE movmag SET mm_idpall = '812300001' WHERE mm_numdoc = 1 AND mm_riga IN (2, 5)")
    NuovaRicezione()
    Leggi("PANNELLO")
    Quantita("3")
    Leggi("812300001")
    ' The load unit's LATTE row needs a lot, so the lot prompt opens. Cancelling it leaves LATTE
    ' at 0, while PANNELLO keeps the 3 saved before.
    Premi(frm.cmdLotto)
    Assert.AreEqual(3D, NTSCDec(Salvato("PANNELLO", "mp_quantriscr")))
    Assert.AreEqual(0D, NTSCDec(Salvato("LATTE", "mp_quantriscr")))
    ' Leaving the prompt for the article detail cancels it the same way.
    Leggi("812300001")
    Premi(frm.cmdInfo)
    Premi(frm.cmdDettArtico)
    ' Leaving through the info panel closes the load-unit prompt, so the next scan and count do
    ' not save LATTE.
    Premi(frm.cmdAnnullaInfo)
    Leggi("VITE")
    Quantita("1")
    Assert.AreEqual(0D, NTSCDec(Salvato("LATTE", "mp_quantriscr")))
  End Sub

  <Test>
  Public Sub TastiDelPannelloVannoAlCampoDellaRichiestaAperta()
    NuovaRicezione()
    ' The grid takes the focus before each key, so the form's own KeyDown must route the key to
    ' the open prompt's field.
    frm.grRicm.Dgv.Focus()
    Assert.IsFalse(frm.edBarcode.Focused)
    frm.FRMRMRICM_KeyDown(frm, New KeyEventArgs(Keys.L))
    Assert.IsTrue(frm.edBarcode.Focused)
    Assert.AreEqual("L", frm.edBarcode.Text)
    frm.edBarcode.Text = "LATTE"
    frm.grRicm.Dgv.Focus()
    ' Enter on the form submits the barcode box, and LATTE opens the lot prompt.
    frm.FRMRMRICM_KeyDown(frm, Invio)
    Assert.IsTrue(frm.pnLotto.Visible)
    frm.grRicm.Dgv.Focus()
    frm.FRMRMRICM_KeyDown(frm, New KeyEventArgs(Keys.X))
    Assert.AreEqual("X", frm.edLotto.Text)
    frm.grRicm.Dgv.Focus()
    ' D2 arrives as the digit 2 appended to the lot text.
    frm.FRMRMRICM_KeyDown(frm, New KeyEventArgs(Keys.D2))
    Assert.AreEqual("X2", frm.edLotto.Text)
    frm.grRicm.Dgv.Focus()
    ' Enter now submits the lot X2 and moves on to the quantity prompt.
    frm.FRMRMRICM_KeyDown(frm, Invio)
    Assert.AreEqual("X2", Riga("LATTE")("mp_codalflot"))
    Assert.IsTrue(frm.pnQta.Visible)
  End Sub

  <Test>
  Public Sub RegoleGS1128()
    Dim oCle As CLERMRICM = frm.oCleRicm
    Dim strArt As String = ""
    ' Bracketed AIs come after the ]C1 symbology prefix. An expiry day of 00 stands for the
    ' month's last day, so 270200 becomes 2027-02-28.
    Assert.IsTrue(oCle.TrovaArticoloEAN128("]C1(01)08012345678901(10)AB12(17)270200", strArt))
    Assert.AreEqual({"LATTE", "AB12", "2027-02-28"}, {strArt, oCle.strEAN128Lotto, oCle.strEAN128DtScad})
    ' AI 02 is accepted in place of 01. Chr(29), the GS character, ends the variable-length lot
    ' before AI 17.
    Assert.IsTrue(oCle.TrovaArticoloEAN128("0208012345678901" & "10Z9" & Chr(29) & "17261231", strArt))
    Assert.AreEqual({"LATTE", "Z9", "2026-12-31"}, {strArt, oCle.strEAN128Lotto, oCle.strEAN128DtScad})
    oDb.Execute("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis) VALUES ('DEMO', @p0, 'VITE', 'PZ')", "4006381333931")
    ' A GTIN-13 is found from its GTIN-14 once the single leading zero is dropped.
    Assert.IsTrue(oCle.TrovaArticoloEAN128("0104006381333931", strArt))
    Assert.AreEqual("VITE", strArt)
    ' An EAN-8 fills its GTIN-14 with six zeros.
    oDb.Execute("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis) VALUES ('DEMO', @p0, 'TELAIO', 'PZ')", "40000013")
    Assert.IsTrue(oCle.TrovaArticoloEAN128("0100000040000013", strArt))
    Assert.AreEqual("TELAIO", strArt)
    ' A plain barcode without an AI, and a string with only AI 99, yield no article.
    Assert.IsFalse(oCle.TrovaArticoloEAN128("4000001", strArt))
    Assert.IsFalse(oCle.TrovaArticoloEAN128("(99)123", strArt))
  End Sub

  <Test>
  Public Sub RegoleConversioneColliInQuantita()
    ' Adds VITE rows 6 and 7 to document 1: 2 KG for 8 units, and 1 SC for 12 units.
    For Each oRiga As Object() In {New Object() {6, "KG", 2, 8}, New Object() {7, "SC", 1, 12}}
      oDb.Execute("INSERT INTO movmag (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga, mm_codart, mm_unmis, mm_colli, mm_quant, mm_magaz) VALUES ('DEMO', 'M', 2026, 'A', 1, @p0, 'VITE', @p1, @p2, @p3, 1)", oRiga)
    Next
    NuovaRicezione()
    SbloccaGriglia()
    Dim dtrRighe() As DataRow = frm.dsRicm.Tables("MOVPIC").Select("mp_codart = 'VITE'", "mp_riga")
    Modifica(dtrRighe(1), "mp_colliriscr", "8")
    ' On the KG row, 8 colli with ar_conver 4 give 8 / 4 = 2.
    Assert.AreEqual(2D, NTSCDec(dtrRighe(1)("mp_quantriscr")))
    Modifica(dtrRighe(2), "mp_colliriscr", "3")
    ' On the SC row, 3 colli with ar_qtacon2 12 give 3 × 12 = 36.
    Assert.AreEqual(36D, NTSCDec(dtrRighe(2)("mp_quantriscr")))
  End Sub

  <Test>
  Public Sub RegoleFormaUnitaDiCarico()
    Dim oCle As CLERMRICM = frm.oCleRicm
    ' Load unit 812349999, saved under another pick (id 99), counts as already used.
    oDb.Execute("INSERT INTO movpic (codditt, mp_idpick, mp_riga, mp_codart, mp_idpall) VALUES ('DEMO', 99, 1, 'VITE', @p0)", "812349999")
    NuovaRicezione()
    ' Nine characters starting with 8 and not in use pass, and so does the id this receipt
    ' generated for its own row.
    Assert.IsTrue(oCle.TestUdCGen("812340001"))
    Assert.IsTrue(oCle.TestUdCGen(NTSCStr(Riga("VITE")("mp_idpall"))))
    ' Refused in order: eight characters, a leading 7, letters, and a code already used.
    For Each strUdC As String In {"81234000", "712340001", "8123400AB", "812349999"}
      Assert.IsFalse(oCle.TestUdCGen(strUdC), strUdC)
    Next
    ' With lUdC at 5, a six-character code passes, so the expected length is lUdC plus one.
    oCle.lUdC = 5
    Assert.IsTrue(oCle.TestUdCGen("812345"))
  End Sub

  <Test>
  Public Sub RegoleUbicazione()
    Dim oCle As CLERMRICM = frm.oCleRicm
    ' A-1 is in store 1 and B01 in store 2, and each is matched with its own store.
    Assert.IsTrue(oCle.TrascoUbicaz("A-1", 1))
    Assert.IsTrue(oCle.TrascoUbicaz("B01", 2))
    ' A is the parent of A-1, and it is accepted only once bUsaUbicConFigli is set.
    Assert.IsFalse(oCle.TrascoUbicaz("A", 1))
    oCle.bUsaUbicConFigli = True
    Assert.IsTrue(oCle.TrascoUbicaz("A", 1))
  End Sub
End Class

''' <summary>Generic load-unit labels on: the load-unit panel after the quantity, and the grid's load-unit column.</summary>
<TestFixture>
Public Class TestLettureEtichetteGeneriche
  Inherits Letture

  Protected Overrides Function Impostazioni() As String
    ' Every option switched on in these fixtures is written as -1 in the settings file.
    Return "BSRMRICM\OPZIONI\.\UsaEtichetteGeneriche=-1"
  End Function

  <Test>
  Public Sub UnitaDiCaricoChiestaDopoLaQuantitaNonValidaOUsataRifiutata()
    NuovaRicezione()
    Leggi("4000001")
    Quantita("10")
    ' 123 is malformed, and 812345678 is already carried by row 1 of document 2. Each is refused
    ' with a red label, and the prompt stays open.
    For Each strUdC As String In {"123", "812345678"}
      Rispondi(frm.edUdCGen, strUdC, AddressOf frm.edUdCGen_KeyDown)
      Assert.AreEqual(Color.Red, frm.lbUdCGen.BackColor)
      Assert.IsTrue(frm.pnUdCGen.Visible)
    Next
    Assert.Greater(frm.Suoni, 0)
    ' A valid, unused load unit closes the prompt and is saved together with the 10 units counted
    ' before it.
    Rispondi(frm.edUdCGen, "812340001", AddressOf frm.edUdCGen_KeyDown)
    Assert.IsFalse(frm.pnUdCGen.Visible)
    Assert.AreEqual("812340001", Salvato("VITE", "mp_idpall"))
    Assert.AreEqual(10D, NTSCDec(Salvato("VITE", "mp_quantriscr")))
    Leggi("PANNELLO")
    Quantita("4")
    ' Cancelling the load-unit prompt discards the quantity just typed, leaving PANNELLO at 0.
    Premi(frm.cmdUdCGen)
    Assert.AreEqual(0D, NTSCDec(Riga("PANNELLO")("mp_quantriscr")))
  End Sub

  <Test>
  Public Sub UnitaDiCaricoInGrigliaControllataESalvata()
    NuovaRicezione()
    SbloccaGriglia()
    ' With generic labels the grid's load-unit column can be edited; 123 is refused with a
    ' message.
    Modifica(Riga("VITE"), "mp_idpall", "123")
    StringAssert.Contains("non è valida", oApp.Ultimo)
    ' The invalid cell keeps the current row at 0, and nothing reaches the database.
    frm.grRicm.Dgv.CurrentCell = frm.grRicm.Dgv("mp_codart", 1)
    Assert.AreEqual(0, frm.grRicm.Dgv.CurrentCell.RowIndex)
    Assert.AreEqual("", Salvato("VITE", "mp_idpall"))
    Modifica(Riga("VITE"), "mp_idpall", "812340001")
    Assert.AreEqual("812340001", Salvato("VITE", "mp_idpall"))
  End Sub
End Class

''' <summary>AggiungiArticoliNonPresenti on: an article not in the document gets a new row.</summary>
<TestFixture>
Public Class TestLettureAggiungiArticoli
  Inherits Letture

  Protected Overrides Function Impostazioni() As String
    Return "BSRMRICM\OPZIONI\.\AggiungiArticoliNonPresenti=-1"
  End Function

  <Test>
  Public Sub ArticoloNonNelDocumentoAggiuntoComeNuovaRiga()
    NuovaRicezione()
    ' EXTRA (barcode 4000009) is not in document 1; with the option on it becomes a sixth row.
    Leggi("4000009")
    Quantita("3")
    Assert.AreEqual(6, frm.dsRicm.Tables("MOVPIC").Rows.Count)
    Assert.AreEqual(3D, NTSCDec(Salvato("EXTRA", "mp_quantriscr")))
    ' mp_mxriga 0 shows that the added row is tied to no document row.
    Assert.AreEqual(0, NTSCInt(Salvato("EXTRA", "mp_mxriga")))
  End Sub
End Class

''' <summary>ChiediDataScadenza on: the expiry panel after a new lot, only with the extended licence.</summary>
<TestFixture>
Public Class TestLettureScadenza
  Inherits Letture

  Protected Overrides Function Impostazioni() As String
    Return "BSRMRICM\OPZIONI\.\ChiediDataScadenza=-1"
  End Function

  <Test>
  Public Sub LottoNuovoChiedeLaScadenzaSoloConLicenzaEstesa()
    NuovaRicezione()
    Leggi("LATTE")
    Rispondi(frm.edLotto, "NUOVO", AddressOf frm.edLotto_KeyDown)
    ' Without the extended licence the option has no effect, and a new lot goes straight to the
    ' quantity prompt.
    Assert.IsTrue(frm.pnQta.Visible And Not frm.pnScad.Visible)
    Premi(frm.cmdQta)
    ' Sets the entity's licence flag directly.
    frm.oCleRicm.bExtended = True
    Leggi("LATTE")
    Rispondi(frm.edLotto, "NUOVO", AddressOf frm.edLotto_KeyDown)
    Assert.IsTrue(frm.pnScad.Visible)
    ' Cancelling the expiry prompt discards the new lot as well.
    Premi(frm.cmdScad)
    Assert.AreEqual("", NTSCStr(Riga("LATTE")("mp_codalflot")))
    Leggi("LATTE")
    Rispondi(frm.edLotto, "NUOVO", AddressOf frm.edLotto_KeyDown)
    ' The date is typed day-first, as the it-IT culture set in Banco reads it.
    Rispondi(frm.edScad, "30/06/2027", AddressOf frm.edScad_KeyDown)
    Quantita("6")
    Assert.AreEqual("NUOVO", Salvato("LATTE", "mp_codalflot"))
    Assert.AreEqual(#6/30/2027#, NTSCDate(Salvato("LATTE", "mp_datscadlot")))
  End Sub
End Class
