''' <summary>The receipt's life: new, open, from a load unit, options, row filter.</summary>
<TestFixture>
Public Class TestRicezione
  Inherits Banco

  ''' <summary>
  ''' Returns the codes of the suppliers in the combo's list, in its view order.
  ''' </summary>
  Private Function Fornitori() As List(Of String)
    Dim lst As New List(Of String)
    For Each drv As DataRowView In CType(frm.cbForn.DataSource, DataTable).DefaultView
      lst.Add(NTSCStr(drv("cod")))
    Next
    Return lst
  End Function

  Private Sub Sospendi()
    Premi(frm.cmdOpzioni)
    Premi(frm.cmdSospendi)
    Assert.IsTrue(frm.pnInizio.Visible)
  End Sub

  <Test>
  Public Sub NuovoCercaIlFornitoreESceglieIlDocumento()
    Premi(frm.cmdNuovo)
    ' Only 2001 and 1001 are offered; 1002 has only an order (O) and a document already at
    ' tm_vistato S. The order follows the names, BIANCHI before ROSSI.
    CollectionAssert.AreEqual({"2001", "1001"}, Fornitori())
    Premi(frm.cmdZoom)
    frm.edForn.Text = "ross"
    ' Searching ross narrows the list to ROSSI FORNITURE.
    frm.edForn_KeyDown(frm.edForn, Invio)
    CollectionAssert.AreEqual({"1001"}, Fornitori())
    frm.cbForn.SelectedValue = "1001"
    ' Supplier 1001 has documents 1 and 2; confirming opens document 1, the focused one, with its
    ' five rows.
    Assert.AreEqual(2, frm.grvDocu.RowCount)
    Premi(frm.cmdConferma)
    Assert.IsTrue(frm.pnRicm.Visible)
    Assert.AreEqual(5, frm.grvRicm.RowCount)
    ' Starting the receipt marks the document P and opens a pick header for MARIO in state A. It
    ' also gives each row a nine-character load unit starting with 8.
    Assert.AreEqual("P", Valore("SELECT tm_vistato FROM testmag WHERE tm_numdoc = 1"))
    Assert.AreEqual("MARIO", Valore("SELECT tp_opnome FROM testpac WHERE tp_mxnumdoc = 1 AND tp_stato = 'A'"))
    Assert.AreEqual(5, CInt(Valore("SELECT COUNT(*) FROM movpic WHERE mp_mxnumdoc = 1 AND mp_idpall LIKE '8________'")))
  End Sub

  <Test>
  Public Sub NuovoRifiutaRicercheCorteInesistentiEDocumentiGiaPresi()
    Premi(frm.cmdNuovo)
    Premi(frm.cmdZoom)
    frm.edForn.Text = "ro"
    Premi(frm.cmdZoom)
    ' Fewer than three characters are refused before any search.
    Assert.AreEqual("ERR Inserire almeno 3 caratteri", oApp.Ultimo)
    frm.edForn.Text = "neri"
    Premi(frm.cmdZoom)
    Assert.AreEqual("ERR Fornitore inesistente", oApp.Ultimo)
    frm.edForn.Text = "ross"
    Premi(frm.cmdZoom)
    frm.cbForn.SelectedValue = "1001"
    frm.grvDocu.FocusedRowHandle = 0
    ' Behind the form, document 1 is marked as taken, as if another operator had started it.
    oDb.Execute("UPDATE testmag SET tm_vistato = 'P' WHERE tm_numdoc = 1")
    Premi(frm.cmdConferma)
    Assert.AreEqual("INFO La ricezione è già stata iniziata da un altro operatore", oApp.Ultimo)
    Assert.IsTrue(frm.pnForn.Visible)
    ' The form stays on the supplier panel and reloads the documents, now only document 2.
    Assert.AreEqual(1, frm.grvDocu.RowCount)
  End Sub

  <Test>
  Public Sub NuovoDopoAnnullaMostraIlPrimoFornitoreScelto()
    Premi(frm.cmdNuovo)
    Premi(frm.cmdAnnulla)
    Premi(frm.cmdNuovo)
    ' After Annulla and a new Nuovo, the first supplier is selected again and can be confirmed
    ' straight away.
    Assert.AreEqual(0, frm.cbForn.SelectedIndex)
    StringAssert.StartsWith("BIANCHI CLIENTE", frm.cbForn.Text)
    Premi(frm.cmdConferma)
    Assert.IsTrue(frm.pnRicm.Visible)
  End Sub

  <Test>
  Public Sub ApriRiapreLaRicezioneSospesaConLeSueQuantita()
    NuovaRicezione()
    Leggi("VITE")
    Quantita("4")
    Sospendi()
    ' Suspending leaves the pick in state S.
    Assert.AreEqual("S", Valore("SELECT tp_stato FROM testpac"))
    ' Hands the suspended pick to another operator, so MARIO's own list stays empty until all
    ' operators are shown.
    oDb.Execute("UPDATE testpac SET tp_opnome = 'LUCA'")
    Premi(frm.cmdApri)
    Assert.AreEqual(0, frm.grvApri.RowCount)
    frm.ckTuttiOp.Checked = True
    Assert.AreEqual(1, frm.grvApri.RowCount)
    Assert.AreEqual("LUCA", frm.grvApri.GetDataRow(0)("tb_opnomest"))
    Premi(frm.cmdConfApri)
    Assert.IsTrue(frm.pnRicm.Visible)
    Assert.AreEqual(4, NTSCDec(Riga("VITE")("mp_quantriscr")))
    ' Opening takes the pick over, setting the operator back to MARIO and the state to A, and
    ' reloads the counted 4 units.
    Assert.AreEqual("MARIO A", Valore("SELECT tp_opnome || ' ' || tp_stato FROM testpac"))
  End Sub

  <Test>
  Public Sub UnitaDiCaricoIniziaOApreLaRicezioneDelSuoDocumento()
    Premi(frm.cmdUDC)
    frm.edBarcodeUdc.Text = "412345678"
    frm.edBarcodeUdc_KeyDown(frm.edBarcodeUdc, Invio)
    ' The same nine-character shape with a leading 4 is not a load unit.
    Assert.AreEqual("ERR Barcode non valido", oApp.Ultimo)
    frm.edBarcodeUdc.Text = "812345678"
    frm.edBarcodeUdc_KeyDown(frm.edBarcodeUdc, Invio)
    StringAssert.StartsWith("Iniziare la ricezione", frm.lbEstremiTmp.Text)
    ' The prompt names document 2, its date in it-IT form and the supplier.
    StringAssert.Contains("documento n° 2 / A" & vbCrLf & "del 02/12/2026" & vbCrLf & "di ROSSI FORNITURE?", frm.lbEstremiTmp.Text)
    Premi(frm.cmdConfermaUdC)
    Assert.IsTrue(frm.pnRicm.Visible)
    ' Only the two rows of document 2 are loaded.
    Assert.AreEqual(2, frm.grvRicm.RowCount)
    Sospendi()
    Premi(frm.cmdUDC)
    frm.edBarcodeUdc.Text = "812345678"
    frm.edBarcodeUdc_KeyDown(frm.edBarcodeUdc, Invio)
    ' With the pick suspended, the prompt offers to open it instead of starting a new one.
    StringAssert.StartsWith("Aprire il", frm.lbEstremiTmp.Text)
    Premi(frm.cmdConfermaUdC)
    Assert.IsTrue(frm.pnRicm.Visible)
    Assert.AreEqual("A", Valore("SELECT tp_stato FROM testpac"))
  End Sub

  <Test>
  Public Sub UnitaDiCaricoNonIniziaNePrendeLaRicezioneApertaDaUnAltroOperatore()
    Premi(frm.cmdUDC)
    frm.edBarcodeUdc.Text = "812345678"
    frm.edBarcodeUdc_KeyDown(frm.edBarcodeUdc, Invio)
    ' After the prompt is shown, the database changes under it: document 2 is taken, and a pick is
    ' added for LUIGI, whose tp_stato the checks read as A.
    oDb.Execute("UPDATE testmag SET tm_vistato = 'P' WHERE tm_numdoc = 2; INSERT INTO testpac (codditt, tp_idpick, tp_mxtipork, tp_mxanno, tp_mxserie, tp_mxnumdoc, tp_opnome) VALUES ('DEMO', 7, 'M', 2026, 'A', 2, 'LUIGI')")
    ' The first confirm meets the taken document. After a fresh scan, the second confirm meets
    ' LUIGI's pick. Neither changes the pick.
    For Each strAtteso As String In {"La ricezione è già stata iniziata da un altro operatore", "Il documento è stato preso in carico da un altro operatore"}
      Premi(frm.cmdConfermaUdC)
      Assert.AreEqual("ERR " & strAtteso, oApp.Ultimo)
      Assert.IsTrue(frm.pnUdc.Visible And Not frm.pnRicm.Visible)
      Assert.AreEqual("LUIGI A", Valore("SELECT tp_opnome || ' ' || tp_stato FROM testpac"))
      frm.edBarcodeUdc.Text = "812345678"
      frm.edBarcodeUdc_KeyDown(frm.edBarcodeUdc, Invio)
    Next
    ' Once the pick's operator is MARIO, the same confirm opens it.
    oDb.Execute("UPDATE testpac SET tp_opnome = 'MARIO'")
    Premi(frm.cmdConfermaUdC)
    Assert.IsTrue(frm.pnRicm.Visible)
  End Sub

  <Test>
  Public Sub CancellaRimuoveLaRicezioneEIlDocumentoTornaDaRicevere()
    NuovaRicezione()
    Premi(frm.cmdOpzioni)
    Premi(frm.cmdAnnullaricm)
    Assert.IsTrue(frm.pnInizio.Visible)
    ' Both pick tables are emptied and the document is back to E, so a new receipt of it can
    ' start.
    Assert.AreEqual(0, CInt(Valore("SELECT COUNT(*) FROM testpac")) + CInt(Valore("SELECT COUNT(*) FROM movpic")))
    Assert.AreEqual("E", Valore("SELECT tm_vistato FROM testmag WHERE tm_numdoc = 1"))
    NuovaRicezione()
  End Sub

  <Test>
  Public Sub CompletaMostraITotaliEConfermaRiceveIlDocumento()
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    Premi(frm.cmdOpzioni)
    Premi(frm.cmdCompleta)
    Assert.IsTrue(frm.pnRisc.Visible)
    Dim dtr As DataRow = frm.grvRisc.GetDataRow(0)
    Assert.AreEqual(1, frm.grvRisc.RowCount)
    ' Document 2 holds 50 + 5 = 55 units of VITE, and the load-unit scan counted 50 of them.
    Assert.AreEqual({"VITE", 55D, 50D}, {dtr("xx_codart"), NTSCDec(dtr("xx_qta")), NTSCDec(dtr("xx_qtarisc"))})
    Premi(frm.cmdConfrisc)
    ' The default Yes passes the question about unmatched rows. One more message follows it, so it
    ' is second to last.
    StringAssert.StartsWith("ASK Esistono righe non riscontrate", oApp.Messaggi(oApp.Messaggi.Count - 2))
    Assert.IsTrue(frm.pnInizio.Visible)
    Assert.AreEqual("S", Valore("SELECT tm_vistato FROM testmag WHERE tm_numdoc = 2"))
    Assert.AreEqual("C", Valore("SELECT tp_stato FROM testpac"))
    ' Stock of VITE in store 1 was 30 in giacubic, and the 50 received make 80.
    Assert.AreEqual(80, NTSCDec(Valore("SELECT SUM(gu_quant) FROM giacubic WHERE gu_codart = 'VITE' AND gu_magaz = 1")))
  End Sub

  <Test>
  Public Sub CompletaSiFermaAlPrimoNo()
    NuovaRicezione(1001, 2)
    Premi(frm.cmdOpzioni)
    Premi(frm.cmdCompleta)
    ' A No to the first question stops at once.
    oApp.Risposte.Enqueue(DialogResult.No)
    Premi(frm.cmdConfrisc)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    ' Yes passes the first question and No stops the second, so the panel stays open and the
    ' document stays P.
    oApp.Risposte.Enqueue(DialogResult.No)
    Premi(frm.cmdConfrisc)
    Assert.IsTrue(frm.pnRisc.Visible)
    Assert.AreEqual("P", Valore("SELECT tm_vistato FROM testmag WHERE tm_numdoc = 2"))
    ' After either stop, no row is saved with mp_flcompl N.
    Assert.AreEqual(0, CInt(Valore("SELECT COUNT(*) FROM movpic WHERE mp_flcompl = 'N'")))
  End Sub

  <Test>
  Public Sub FiltroRigheRicaricaLaGrigliaColoreggiataPerStato()
    NuovaRicezione()
    Leggi("VITE")
    Quantita("10")
    Leggi("PANNELLO")
    Quantita("1")
    Premi(frm.cmdStrum)
    Premi(frm.cmdVistrattato)
    Assert.IsTrue(frm.pnFiltro.Visible)
    ' VITE is fully counted (10 of 10) and PANNELLO partly (1 of 4). Each filter letter must leave
    ' this many of the five rows.
    Dim dicAttese As New Dictionary(Of String, Integer) From {{"N", 4}, {"S", 1}, {"R", 3}, {"M", 2}, {"T", 5}}
    For Each kv As KeyValuePair(Of String, Integer) In dicAttese
      frm.cbFiltro.SelectedValue = kv.Key
      Application.DoEvents()
      Assert.AreEqual(kv.Value, frm.grvRicm.RowCount, "filtro " & kv.Key)
    Next
    ' A full count shows LightGreen, a partial one Khaki, and none White.
    Assert.AreEqual(Color.LightGreen.ToArgb, Riga("VITE")("backcolor_row"))
    Assert.AreEqual(Color.Khaki.ToArgb, Riga("PANNELLO")("backcolor_row"))
    Assert.AreEqual(Color.White.ToArgb, Riga("LATTE")("backcolor_row"))
    ' A scan finds its rows also where the filter hides them.
    frm.cbFiltro.SelectedValue = "S"
    Application.DoEvents()
    ' Filter S hides PANNELLO, yet the scan still finds and updates it.
    Leggi("PANNELLO")
    Quantita("2")
    Assert.AreEqual(2D, NTSCDec(Valore("SELECT mp_quantriscr FROM movpic WHERE mp_codart = 'PANNELLO'")))
    ' Scanning TELAIO's generated load unit counts its 2 units while the filter hides the row. The
    ' phase prompt it opens is answered after a filter change.
    Leggi(NTSCStr(Valore("SELECT mp_idpall FROM movpic WHERE mp_codart = 'TELAIO'")))
    Assert.AreEqual(2D, NTSCDec(Riga("TELAIO")("mp_quantriscr")))
    ' A prompt left open over a filter change answers on the same row.
    frm.cbFiltro.SelectedValue = "R"
    Application.DoEvents()
    frm.cbFase.SelectedValue = 20
    Premi(frm.cmdFaseok)
    ' The phase chosen after the filter change lands on TELAIO's row.
    Assert.AreEqual(20, NTSCInt(Valore("SELECT mp_fase FROM movpic WHERE mp_codart = 'TELAIO'")))
  End Sub
End Class

''' <summary>The options read on Load reach the entity and change what it does.</summary>
<TestFixture>
Public Class TestRicezioneImpostazioni
  Inherits Banco

  Protected Overrides Function Impostazioni() As String
    ' Three options: orders as receivable documents, generic labels, and a load-unit length of 6.
    Return "BSRMRICM\OPZIONI\.\AvvioDaOrdForn=-1" & vbLf & "BSRMRICM\OPZIONI\.\UsaEtichetteGeneriche=-1" & vbLf & "BSRMRICM\OPZIONI\.\LunghezzUdC=6"
  End Function

  <Test>
  Public Sub OrdiniFornitoreEtichetteGenericheELunghezzaUdC()
    Assert.IsTrue(frm.oCleRicm.bAncheOrdForn And frm.oCleRicm.bGeneriche And frm.mp_idpall.Enabled)
    ' The length of 6 read from the settings is held as 5.
    Assert.AreEqual(5, frm.oCleRicm.lUdC)
    Assert.IsFalse(frm.oCleRicm.bExtended)
    ' Document 3 is an order of supplier 1002, which can be opened here because AvvioDaOrdForn is
    ' on.
    NuovaRicezione(1002, 3)
    ' With generic labels the rows get no generated load unit.
    Assert.AreEqual("", Riga("VITE")("mp_idpall"))
    ' The nine-character default shape is refused, and six characters pass.
    Assert.IsFalse(frm.oCleRicm.TestUdCGen("812345678"))
    Assert.IsTrue(frm.oCleRicm.TestUdCGen("812345"))
  End Sub
End Class
