Imports System.IO

''' <summary>Tools, information and printing on the receiving panel: helpers of the two fixtures.</summary>
Public MustInherit Class BancoStrumenti
  Inherits Banco

  ''' <summary>
  ''' Sets the grid focus to the row whose mp_riga equals lRiga. The loop does not stop at the first
  ''' match, so if several rows match, the last one keeps the focus. If none match, the focus is
  ''' left where it was.
  ''' </summary>
  Protected Sub Focalizza(ByVal lRiga As Integer)
    For i As Integer = 0 To frm.grvRicm.RowCount - 1
      If NTSCInt(frm.grvRicm.GetDataRow(i)("mp_riga")) = lRiga Then frm.grvRicm.FocusedRowHandle = i
    Next
  End Sub

  ''' <summary>Receipt rows in the DB, one string a row with the given fields.</summary>
  Protected Function Righe(ByVal strCampi As String) As String()
    ' strCampi goes into the SQL text as it stands, so it may be any column list or expression.
    ' The ordering by mp_idpick and then mp_riga keeps the array order stable, so tests can
    ' compare it against fixed arrays.
    Return Testi(oDb.OpenQuery("SELECT " & strCampi & " FROM movpic WHERE codditt = @p0 ORDER BY mp_idpick, mp_riga", "DEMO"))
  End Function

  ''' <summary>What the information grid shows, one string a row with the given fields.</summary>
  Protected Function Info(ByVal ParamArray aCampi() As String) As String()
    ' Unlike Righe, this reads the information grid's rows in the order the grid presents them.
    ' Every name in aCampi must be a column of the bound DataRow.
    Dim lst As New List(Of String)
    For i As Integer = 0 To frm.grvInfo.RowCount - 1
      Dim dtr As DataRow = frm.grvInfo.GetDataRow(i)
      ' Each cell is formatted by Testo and the cells are joined with one space. A field that
      ' formats as empty therefore leaves two adjacent spaces, as in "1  57".
      lst.Add(String.Join(" ", Array.ConvertAll(aCampi, Function(c) Testo(dtr(c)))))
    Next
    Return lst.ToArray
  End Function

  Protected Shared Function Testi(ByVal dtt As DataTable) As String()
    ' Formats every column of every row in column order and joins them with spaces. A trailing
    ' empty field leaves a trailing space, as in "1 6 1.2 ".
    Return dtt.Rows.Cast(Of DataRow).Select(Function(dtr) String.Join(" ", dtr.ItemArray.Select(AddressOf Testo))).ToArray
  End Function

  Protected Shared Function Testo(ByVal o As Object) As String
    ' Single, Double and Decimal values go through Decimal with "0.##" and the invariant culture.
    ' For example, 1.20 gives "1.2", 6.0 gives "6" and 0.8 gives "0.8", always with a dot as
    ' separator. CDec raises an OverflowException for a Double outside the Decimal range.
    If TypeOf o Is Single Or TypeOf o Is Double Or TypeOf o Is Decimal Then Return CDec(o).ToString("0.##", Globalization.CultureInfo.InvariantCulture)
    Return NTSCStr(o)
  End Function

  Protected Function Registro(ByVal strFile As String) As String()
    Dim strPath As String = Path.Combine(strDir, strFile)
    ' A log that was never written reads as an empty array, so a test can count its lines without
    ' first checking that the file exists.
    Return If(File.Exists(strPath), File.ReadAllLines(strPath), New String() {})
  End Function

  Protected Sub Giacenza(ByVal lMagaz As Integer, ByVal strUbic As String, ByVal strArt As String, ByVal strLotto As String, ByVal lComm As Integer, ByVal dQta As Decimal)
    ' No column list is given, so the values must match the giacubic column order. The order is
    ' company, then the three text and numeric keys as passed, a fixed 0, then lComm and dQta.
    oDb.Execute("INSERT INTO giacubic VALUES (@p0, @p1, @p2, @p3, 0, @p4, @p5, @p6)", "DEMO", lMagaz, strUbic, strArt, strLotto, lComm, dQta)
  End Sub
End Class

''' <summary>
''' This class does not override Impostazioni, so its tests run with Banco's settings, unlike
''' TestStrumentiGeneriche.
''' </summary>
<TestFixture>
Public Class TestStrumenti
  Inherits BancoStrumenti

  ''' <summary>The label rows of the prints are copied here when the print removes them.</summary>
  Private Sub TieniEtichette()
    ' The AFTER DELETE trigger keeps a copy of each label row as the print clears ttstmats. It
    ' must be created before the print, or the rows are gone.
    oDb.Execute("CREATE TABLE stampate (instid INTEGER, ts_codart TEXT, ts_quant REAL);" & _
                "CREATE TRIGGER tr_stampate AFTER DELETE ON ttstmats BEGIN INSERT INTO stampate VALUES (OLD.instid, OLD.ts_codart, OLD.ts_quant); END")
  End Sub

  Private Function Etichette() As String()
    ' Groups identical label rows and counts them. For example, "1 VITE 10 5" means instance 1,
    ' article VITE, 10 per label, 5 labels. Clearing stampate afterwards makes the next call see
    ' only the next print.
    Dim aRighe() As String = Testi(oDb.OpenQuery("SELECT instid, ts_codart, ts_quant, COUNT(*) FROM stampate GROUP BY instid, ts_codart, ts_quant ORDER BY ts_codart, ts_quant DESC"))
    oDb.Execute("DELETE FROM stampate")
    Return aRighe
  End Function

  Private Function Errori() As String()
    ' Keeps oApp.Messaggi order, so indexes such as Errori(1) follow the order in which the errors
    ' were raised.
    Return oApp.Messaggi.Where(Function(s) s.StartsWith("ERR")).ToArray
  End Function

  <Test>
  Public Sub SpezzaDaUnaRigaConUdCLaQuantitaChiestaERifiutaLeRisposteNonValide()
    NuovaRicezione()
    Dim strUdC As String = NTSCStr(Riga("VITE")("mp_idpall"))
    Premi(frm.cmdStrum)
    ' Each press of cmdSpezza consumes one queued answer. Five answers give three ERR messages,
    ' and the checks below see a single split, into 6 and 4.
    For Each strRisposta As String In {"", "tre", "0", "10", "4"}
      oApp.Testi.Enqueue(strRisposta)
      Premi(frm.cmdSpezza)
    Next
    ' The prompt states the upper bound as the row's current quantity, 10.
    StringAssert.Contains("(deve essere minore di 10)", oApp.Messaggi(0))
    CollectionAssert.AreEqual({"ERR Non è stato inserito un numero valido", "ERR Non è stato inserito un numero valido",
                               "ERR La quantità specificata è superiore o uguale a quella attualmente riscontrata"}, Errori)
    Assert.AreEqual(6, frm.grvRicm.RowCount)
    Dim aVite() As DataRow = frm.dsRicm.Tables("MOVPIC").Select("mp_codart = 'VITE'", "mp_riga")
    Assert.AreEqual(strUdC, aVite(0)("mp_idpall"))
    Assert.That(NTSCStr(aVite(1)("mp_idpall")), Does.Match("^8\d{8}$") And Iz.Not.EqualTo(strUdC))
    ' The colli are divided in proportion to the quantity. With 10 pieces in 2 colli, keeping 6
    ' gives 6/10*2 = 1.2 and the new row's 4 gives 0.8.
    CollectionAssert.AreEqual({"1 6 1.2", "6 4 0.8"}, Testi(oDb.OpenQuery("SELECT mp_riga, mp_quant, mp_colli FROM movpic WHERE mp_codart = @p0 ORDER BY mp_riga", "VITE")))
  End Sub

  <Test>
  Public Sub SpezzaLasciaIlRiscontratoAllaVecchiaRigaFinoAllaSuaQuantita()
    ' Reading the load unit counts all of row 1. The barcode then counts 2 pieces on row 2.
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    Leggi("4000001")
    Quantita("2")
    Premi(frm.cmdStrum)
    ' Row 1 (50 counted of 50) is split by 20, and row 2 (2 counted of 5) is split by 4.
    For Each oPasso In {New With {.lRiga = 1, .strQta = "20"}, New With {.lRiga = 2, .strQta = "4"}}
      Focalizza(oPasso.lRiga)
      oApp.Testi.Enqueue(oPasso.strQta)
      Premi(frm.cmdSpezza)
    Next
    ' riga, quantità, colli, riscontrato, colli riscontrati, completa
    CollectionAssert.AreEqual({"1 30 3 30 3 S", "2 1 0.2 1 0.2 S", "3 20 2 20 2 S", "4 4 0.8 1 0.2 N"},
                              Righe("mp_riga, mp_quant, mp_colli, mp_quantriscr, mp_colliriscr, mp_flcompl"))
    Assert.AreEqual(4, frm.grvRicm.RowCount)
  End Sub

  <Test>
  Public Sub SpezzaSuUnaUdCDiPiuRighePrendeUnaRigaCheHaLaQuantita()
    ' Row 1 of document 2 is lowered to 3 and a PANNELLO row of 10 is added on the same load unit
    ' 812345678. The unit then carries rows of different quantities.
    oDb.Execute("UPDATE movmag SET mm_quant = 3 WHERE mm_numdoc = 2 AND mm_riga = 1; INSERT INTO movmag (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga, mm_codart, mm_unmis, mm_colli, mm_quant, mm_magaz, mm_idpall)" & _
                " VALUES ('DEMO', 'M', 2026, 'A', 2, 3, 'PANNELLO', 'PZ', 1, 10, 1, '812345678')")
    NuovaRicezione(1001, 2)
    Premi(frm.cmdStrum)
    Focalizza(3)
    oApp.Testi.Enqueue("5")
    Premi(frm.cmdSpezza)
    ' Only the focused PANNELLO row is split, 10 into 5 and 5. The VITE rows stay at 3 and 5.
    CollectionAssert.AreEqual({"1 VITE 3", "2 VITE 5", "3 PANNELLO 5", "4 PANNELLO 5"}, Righe("mp_riga, mp_codart, mp_quant"))
  End Sub

  <Test>
  Public Sub StampaEtichetteDellaRigaSceltaUnaACollo()
    TieniEtichette()
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    Focalizza(1)
    Premi(frm.cmdInfo)
    ' Two Yes answers are queued before the print reads them.
    oApp.Risposte.Enqueue(DialogResult.Yes)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    Premi(frm.cmdRistampa)
    ' Row 1 holds 50 in 5 colli, so the print makes one label per collo: 5 labels of 50/5 = 10.
    CollectionAssert.AreEqual({"1 VITE 10 5"}, Etichette())
    Assert.AreEqual(0, NTSCInt(Valore("SELECT COUNT(*) FROM ttstmats")))
    ' Each stampe.log line is tab-separated: field 1 is the report and field 3 is the selection
    ' formula, which names the print instance.
    Dim aStampa() As String = Registro("stampe.log").Single.Split(ControlChars.Tab)
    Assert.AreEqual("BSMGETTE.RPT", aStampa(1))
    Assert.AreEqual("{TTSTMATS.codditt} = 'DEMO' AND {TTSTMATS.instid} = 1", aStampa(3))

    Focalizza(2)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    Premi(frm.cmdRistampa)
    Assert.AreEqual("ERR Non c'è nulla da stampare", oApp.Ultimo)
    ' The refused print adds no line to the log.
    Assert.AreEqual(1, Registro("stampe.log").Length)
  End Sub

  <Test>
  Public Sub EtichetteDiTutteLeRigheContatePerColliArrotondatiOPerUnita()
    TieniEtichette()
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    Leggi("4000001")
    Quantita("2")
    Premi(frm.cmdInfo)
    ' The first print gets No and then Yes. The expected labels are per collo, over all rows.
    For Each oRisposta In {DialogResult.No, DialogResult.Yes}
      oApp.Risposte.Enqueue(oRisposta)
    Next
    Premi(frm.cmdRistampa)
    ' istanza, articolo, quantità di un'etichetta, etichette
    CollectionAssert.AreEqual({"1 VITE 10 5", "1 VITE 2 1"}, Etichette())
    ' Two No answers lead to one label per unit.
    For Each oRisposta In {DialogResult.No, DialogResult.No}
      oApp.Risposte.Enqueue(oRisposta)
    Next
    Premi(frm.cmdRistampa)
    ' ogni stampa ha la sua istanza: un altro terminale può stare stampando sull'ultima
    CollectionAssert.AreEqual({"2 VITE 1 52"}, Etichette())
  End Sub

  <Test>
  Public Sub DettaglioArticoloMostraEsistenzeEBarcodeDellaTagliaEAnnullaTorna()
    ' Size M is put on row 1 of document 1. Two VITE barcodes are then added, one with size M and
    ' one with size L.
    oDb.Execute("UPDATE movmag SET mm_tctaglia = @p0 WHERE codditt = @p1 AND mm_numdoc = @p2 AND mm_riga = @p3", "M", "DEMO", 1, 1)
    oDb.Execute("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis, bc_tagl) VALUES (@p0, @p1, @p2, @p3, @p4), (@p0, @p5, @p2, @p3, @p6)", "DEMO", "4000002", "VITE", "PZ", "M", "4000003", "L")
    NuovaRicezione()
    Premi(frm.cmdInfo)
    Premi(frm.cmdDettArtico)
    Assert.IsTrue(frm.pnInformazioni.Visible)
    Assert.AreEqual("VITE M", frm.lbArticolo.Text)
    CollectionAssert.AreEqual({"1 A01 30", "2 B01 12"}, Info("xx_maga", "xx_ubicaz", "xx_quant"))
    Premi(frm.cmdGiuInfo)
    Assert.AreEqual(1, frm.grvInfo.FocusedRowHandle)
    Premi(frm.cmdSuInfo)
    Assert.AreEqual(0, frm.grvInfo.FocusedRowHandle)
    Premi(frm.cmdDxInfo)
    Assert.AreEqual("xx_ubicaz", frm.grInfo.Dgv.CurrentCell.OwningColumn.Name)
    Premi(frm.cmdSxInfo)
    Assert.AreEqual("xx_maga", frm.grInfo.Dgv.CurrentCell.OwningColumn.Name)
    Premi(frm.cmdEsistenza)
    CollectionAssert.AreEqual({"1 30", "2 12"}, Info("xx_maga", "xx_quant"))
    Premi(frm.cmdBarcode)
    ' Only the barcode with the row's size M is listed. 4000003 (size L) is left out.
    CollectionAssert.AreEqual({"4000002"}, Info("xx_barcode"))
    Premi(frm.cmdAnnullaInfo)
    Assert.IsTrue(frm.pnRicm.Visible And frm.pnInfo.Visible)
    Assert.IsFalse(frm.pnInformazioni.Visible Or frm.pnMenu.Visible)
    ' With no row in the grid there is nothing to show, and no error.
    frm.cbFiltro.SelectedValue = "S"
    ' Lets the form handle the filter change before the row count is read.
    Application.DoEvents()
    Assert.AreEqual(0, frm.grvRicm.RowCount)
    Premi(frm.cmdDettArtico)
    Assert.IsTrue(frm.pnInformazioni.Visible)
  End Sub

  <Test>
  Public Sub EsistenzeSommanoPerMagazzinoEPerUbicazioneSoloLottoECommessaDellaRiga()
    ' Row 2 gets lot L100. The stock rows below vary the location, lot and job one at a time.
    oDb.Execute("UPDATE movmag SET mm_lotto = @p0, mm_codalflot = @p1 WHERE codditt = @p2 AND mm_numdoc = @p3 AND mm_riga = @p4", 1, "L100", "DEMO", 1, 2)
    Giacenza(1, "A01", "LATTE", "L100", 0, 4)
    Giacenza(1, "A-1", "LATTE", "L100", 0, 6)
    Giacenza(1, "A01", "LATTE", "L200", 0, 9)
    Giacenza(1, "A01", "LATTE", "L100", 5, 3)
    Giacenza(2, "B01", "LATTE", "L100", 0, 2)
    NuovaRicezione()
    Focalizza(2)
    Premi(frm.cmdInfo)
    Premi(frm.cmdDettArtico)
    StringAssert.EndsWith("Lotto: L100", frm.lbArticolo.Text)
    ' Only lot L100 with job 0 is kept. The L200 row of 9 and the job-5 row of 3 are left out.
    ' "A-1" comes before "A01" because '-' sorts before '0'.
    CollectionAssert.AreEqual({"1 A-1 6", "1 A01 4", "2 B01 2"}, Info("xx_maga", "xx_ubicaz", "xx_quant"))
    Premi(frm.cmdEsistenza)
    CollectionAssert.AreEqual({"1 22", "2 2"}, Info("xx_maga", "xx_quant"))
  End Sub

  <Test>
  Public Sub StampaUdCEStampaRiscontroConLaLoroFormula()
    NuovaRicezione()
    Dim strUdC As String = NTSCStr(Riga("VITE")("mp_idpall"))
    Premi(frm.cmdInfo)
    Premi(frm.cmdStampaUdC)
    Premi(frm.cmdIndinfo)
    Premi(frm.cmdOpzioni)
    Premi(frm.cmdStampa)
    ' Each print adds one tab-separated log line. The UdC print comes first, then the count print.
    Dim aStampe As String()() = Registro("stampe.log").Select(Function(s) s.Split(ControlChars.Tab)).ToArray
    Assert.AreEqual(2, aStampe.Length)
    CollectionAssert.AreEqual({"BSRMSTUC.RPT", "{tpallet.codditt} = 'DEMO' AND {mpallet.mp_idpall} = '" & strUdC & "'"}, {aStampe(0)(1), aStampe(0)(3)})
    CollectionAssert.AreEqual({"BSRMRICM.RPT", "{movpic.codditt} = 'DEMO' AND {movpic.mp_mxanno} = 2026 AND {movpic.mp_mxtipork} = 'M' AND {movpic.mp_mxserie} = 'A' AND {movpic.mp_mxnumdoc} = 1"},
                              {aStampe(1)(1), aStampe(1)(3)})
  End Sub

  <Test>
  Public Sub MemorizzaBarcodeCheUnaLetturaPoiTrovaERifiutaLeRisposteNonValide()
    NuovaRicezione()
    Premi(frm.cmdOpzioni)
    ' Each array holds the answers for one press of cmdMembc. An empty code cancels, and 4000001
    ' is already taken. NIENTE is not an article, and LT is not a unit of VITE. The last set saves
    ' TELAIO with phase 20 and unit PZ.
    For Each aRisposte As String() In {({""}), ({"4000001"}), ({"5000001", "NIENTE"}), ({"5000001", "VITE", "LT"}), ({"5000001", "TELAIO", "20", "PZ"})}
      Array.ForEach(aRisposte, AddressOf oApp.Testi.Enqueue)
      Premi(frm.cmdMembc)
    Next
    ' The "already assigned" message names VITE, so it is filtered out here and checked on its own
    ' as Errori(1).
    CollectionAssert.AreEqual({"ERR Operazione annullata", "ERR Codice articolo inesistente", "ERR L'unità di misura specificata non è associata all'articolo"},
                              Errori.Where(Function(s) Not s.Contains("VITE")))
    StringAssert.StartsWith("ERR Barcode già assegnato all'articolo '", Errori(1))
    StringAssert.Contains("VITE", Errori(1))
    CollectionAssert.Contains(oApp.Messaggi, "INPUT Specificare l'unità di misura (possibili scelte: PZ, KG, SC)")
    CollectionAssert.Contains(oApp.Messaggi, "INPUT Indicare il numero della fase")
    Assert.AreEqual("INFO Barcode salvato correttamente", oApp.Ultimo)
    Assert.AreEqual("TELAIO 20 PZ", Testi(oDb.OpenQuery("SELECT bc_codart, bc_fase, bc_unmis FROM barcode WHERE bc_code = @p0", "5000001")).Single)
    Premi(frm.cmdIndopz)
    Leggi("5000001")
    Assert.AreEqual("TELAIO", frm.oCleRicm.dtrCurrent("mp_codart"))
    Assert.IsTrue(frm.pnFase.Visible)
    ' Reading the saved barcode adds no error to the four raised while saving.
    Assert.AreEqual(4, Errori.Length)
  End Sub

  <Test>
  Public Sub GiacenzaESituazioneSullUbicazionePassanoUbicazioneMagazzinoEArticolo()
    NuovaRicezione()
    frm.ckUbic.Checked = True
    Leggi("PANNELLO")
    frm.edUbic.Text = "A01"
    ' Enter on the location field confirms A01 before the quantity is entered.
    frm.edUbic_KeyDown(frm.edUbic, Invio)
    Quantita("4")
    Focalizza(5)
    Dim dgv As DataGridView = frm.grRicm.Dgv
    ' Both requests take their location from the current cell, so the cell is moved to mp_ubicaz
    ' of the focused row.
    dgv.CurrentCell = dgv(dgv.Columns("mp_ubicaz").Index, frm.grvRicm.FocusedRowHandle)
    Premi(frm.cmdGiub)
    Premi(frm.cmdSiub)
    ' Drops the first space-separated field of each line. A line with no space gives IndexOf -1,
    ' which leads to Substring(0), so the whole line is kept.
    Dim aRichieste() As String = Registro("programmi.log").Select(Function(s) s.Substring(s.IndexOf(" "c) + 1)).ToArray
    ' Both requests pass A01 and 1. The stock request passes an empty strPar2, while the location
    ' request passes PANNELLO.
    CollectionAssert.AreEqual({"FRMRMGIUB (Giacenza) ditta DEMO: strPar1=A01 strPar2= dPar1=1 bPar1=True",
                               "FRMRMSIUB (Situazione) ditta DEMO: strPar1=A01 strPar2=PANNELLO dPar1=1 bPar1=True"}, aRichieste)
  End Sub

  <Test>
  Public Sub FrecceDelleColonneSaltanoLeNascosteESiFermanoAgliEstremi()
    NuovaRicezione()
    Premi(frm.cmdMov)
    Dim dgv As DataGridView = frm.grRicm.Dgv
    dgv.CurrentCell = dgv("mp_quant", 0)
    ' Two steps left from mp_quant land on mp_codart, so any hidden columns between them are
    ' skipped.
    Premi(frm.cmdSxricm)
    Premi(frm.cmdSxricm)
    Assert.AreEqual("mp_codart", dgv.CurrentCell.OwningColumn.Name)
    Dim strUltima As String = dgv.Columns.Cast(Of DataGridViewColumn).Last(Function(c) c.Visible).Name
    dgv.CurrentCell = dgv(strUltima, 0)
    Premi(frm.cmdDxricm)
    ' The null-conditional access keeps a lost current cell from raising. The assertion then fails
    ' instead.
    Assert.AreEqual(strUltima, dgv.CurrentCell?.OwningColumn.Name)
  End Sub

  <Test>
  Public Sub MenuLateraliSiAlternanoEFrecceMuovonoLaGriglia()
    NuovaRicezione()
    Premi(frm.cmdMov)
    Assert.IsTrue(frm.pnMov.Visible And Not frm.pnMenu.Visible)
    ' Down twice and up once leave the focus on row handle 1.
    Premi(frm.cmdGiuricm)
    Premi(frm.cmdGiuricm)
    Premi(frm.cmdSuricm)
    Assert.AreEqual(1, frm.grvRicm.FocusedRowHandle)
    Premi(frm.cmdDxricm)
    Dim lCol As Integer = frm.grRicm.Dgv.CurrentCell.ColumnIndex
    Premi(frm.cmdDxricm)
    Assert.Greater(frm.grRicm.Dgv.CurrentCell.ColumnIndex, lCol)
    Premi(frm.cmdSxricm)
    Assert.AreEqual(lCol, frm.grRicm.Dgv.CurrentCell.ColumnIndex)
    Premi(frm.cmdIndmov)
    Assert.IsTrue(frm.pnMenu.Visible And Not frm.pnMov.Visible)
    Premi(frm.cmdInfo)
    Assert.IsTrue(frm.pnInfo.Visible And Not frm.pnMenu.Visible)
    Premi(frm.cmdIndinfo)
    Premi(frm.cmdStrum)
    Assert.IsTrue(frm.pnStrum.Visible And Not frm.pnMenu.Visible)
    Premi(frm.cmdIndstr)
    Assert.IsTrue(frm.pnMenu.Visible)
    Assert.IsFalse(frm.pnMov.Visible Or frm.pnInfo.Visible Or frm.pnStrum.Visible)
  End Sub
End Class

''' <summary>With generic labels (rows without a load unit) and receipts in progress counted in the stock.</summary>
<TestFixture>
Public Class TestStrumentiGeneriche
  Inherits BancoStrumenti

  Protected Overrides Function Impostazioni() As String
    ' There are two settings on separate lines, each set to -1, which is True as an integer in
    ' Visual Basic.
    Return "BSRMRICM\OPZIONI\.\UsaEtichetteGeneriche=-1" & vbLf & "BSRMPICK\OPZIONI\.\ConsideraMovimentiInCorso=-1"
  End Function

  <Test>
  Public Sub SpezzaUnaRigaSenzaUdCPerIdEdNumeroDiRiga()
    NuovaRicezione()
    Premi(frm.cmdStrum)
    oApp.Testi.Enqueue("4")
    Premi(frm.cmdSpezza)
    ' mp_idpall is empty on these rows, which gives the trailing space. The split still yields 6
    ' and 4 with colli 1.2 and 0.8.
    CollectionAssert.AreEqual({"1 6 1.2 ", "6 4 0.8 "}, Righe("mp_riga, mp_quant, mp_colli, mp_idpall").Where(Function(s) s.StartsWith("1 ") Or s.StartsWith("6 ")))
    Assert.AreEqual(6, frm.grvRicm.RowCount)
  End Sub

  <Test>
  Public Sub StampaDellaRigaSceltaSenzaUdCNonPrendeLeAltreRigheSenzaUdC()
    NuovaRicezione()
    ' VITE now has 3 counted and no load unit. The focused row 5 must still find nothing to print.
    Riga("VITE")("mp_quantriscr") = 3
    Focalizza(5)
    Premi(frm.cmdInfo)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    Premi(frm.cmdRistampa)
    Assert.AreEqual("ERR Non c'è nulla da stampare", oApp.Ultimo)
  End Sub

  <Test>
  Public Sub EsistenzaPerUbicazioneContaLeRicezioniInCorso()
    ' Adds 7 VITE with no location in warehouse 1.
    Giacenza(1, "", "VITE", "", 0, 7)
    NuovaRicezione(1001, 2)
    Leggi("812345678")
    Premi(frm.cmdInfo)
    Premi(frm.cmdDettArtico)
    ' 57 is the 7 in stock plus the 50 VITE counted by reading the load unit in this receipt. Both
    ' sit on the empty location.
    CollectionAssert.AreEqual({"1  57", "1 A01 30", "2 B01 12"}, Info("xx_maga", "xx_ubicaz", "xx_quant"))
  End Sub
End Class
