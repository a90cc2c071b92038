Imports SytaVan.CLN__STD

'Entity del ricevimento merce: documenti da ricevere, ricezione (TESTPAC/MOVPIC), letture e informazioni
Public Class CLERMRICM
  Inherits CLE__BASE

  Public strDittaCorrente As String = ""
  ''' <summary>
  ''' Grid row that the last reading settled on: TestBarcode and CercaMaga set it, and CaricaRicm
  ''' re-points it after a reload. MatricolaUsata and VerificaMatricola read it, so it must be set
  ''' before they are called.
  ''' </summary>
  Public dtrCurrent As DataRow
  ''' <summary>
  ''' Sequence of key names separated by "§". ConSeparatori walks it backwards to put GS separators
  ''' back into a scanned text. Nothing in this class assigns it.
  ''' </summary>
  Public strEAN128Barcode As String = ""
  ''' <summary>
  ''' Lot code taken from AI 10 by TrovaArticoloEAN128. It is cleared at the start of each parse,
  ''' and TestBarcode copies it onto the found row when it is not empty.
  ''' </summary>
  Public strEAN128Lotto As String = ""
  ''' <summary>
  ''' Expiry taken from AI 17, kept as a "yyyy-MM-dd" string. It is cleared at each parse and copied
  ''' onto the row by TestBarcode.
  ''' </summary>
  Public strEAN128DtScad As String = ""
  ''' <summary>
  ''' Number of digits after the leading "8" of a load-unit code. With 8, a code is 9 characters
  ''' long, such as "8" followed by eight digits. TestBarcode, TestUdCGen and NuovaUdC all use this
  ''' width.
  ''' </summary>
  Public lUdC As Integer = 8
  ''' <summary>
  ''' Raised to True inside the methods that change grid rows and lowered in their Finally blocks.
  ''' The code shown only writes it.
  ''' </summary>
  Public bInValida As Boolean = False
  ''' <summary>
  ''' When False, CercaMaga fills an empty location on the row with the article's own location.
  ''' </summary>
  Public bUsaMagaRice As Boolean = True
  ''' <summary>
  ''' When False, TrascoUbicaz refuses a location that has child locations.
  ''' </summary>
  Public bUsaUbicConFigli As Boolean = False
  ''' <summary>
  ''' When True, rows without a load unit keep an empty mp_idpall in CreaRicm, NuovaRiga and
  ''' SpezzaRiga, instead of getting a new code from NuovaUdC.
  ''' </summary>
  Public bGeneriche As Boolean = False
  ''' <summary>
  ''' When True, TestBarcode adds a row for an article that the document does not contain, instead
  ''' of reporting an error.
  ''' </summary>
  Public bAggArticoli As Boolean = False
  ''' <summary>
  ''' Adds type 'O' to the document types that TipiDoc lists for the searches.
  ''' </summary>
  Public bAncheOrdForn As Boolean = False
  ''' <summary>
  ''' When True, SalvaRicm moves the not yet counted part of each partially counted row onto a new
  ''' row after the commit.
  ''' </summary>
  Public bSpezzaDopoRiscontro As Boolean = False
  ''' <summary>
  ''' When True, TrovaEsistUbic adds the quantities already counted on receipts that are not closed
  ''' to the stock of each location.
  ''' </summary>
  Public bConsideraMovInCorso As Boolean = False
  Public bExtended As Boolean = False
  ''' <summary>
  ''' testpac id of the receipt in use, set by CreaRicm, ApriRicm and CaricaRicm. TestControllo,
  ''' SettaControllo, TestUdCGen, NuovaRiga and AggiungiRigheEscluse read it, so one of the setters
  ''' must run first.
  ''' </summary>
  Public lIdPick As Integer = 0

#Region "Documenti da ricevere"
  ''' <summary>
  ''' Only stores the company for the queries that follow. It returns True in every case.
  ''' </summary>
  Public Overridable Function PassaDitta(ByVal strDitta As String) As Boolean
    strDittaCorrente = strDitta
    Return True
  End Function

  ''' <summary>
  ''' Lists suppliers that have at least one document of the types in TipiDoc still to receive
  ''' (tm_vistato 'E'). The text may appear anywhere in the name. DISTINCT keeps a supplier with
  ''' several such documents to a single row. On error the message is raised, dtt is left as it was,
  ''' and the result is False.
  ''' </summary>
  Public Overridable Function TrovaForn(ByVal strTesto As String, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT DISTINCT an_conto, an_descr1, an_tipo FROM anagra" & _
                      " INNER JOIN testmag ON testmag.codditt = anagra.codditt AND testmag.tm_conto = anagra.an_conto" & _
                      " WHERE anagra.codditt = @p0 AND tm_vistato = 'E' AND tm_tipork IN (" & TipiDoc() & ")" & _
                      " AND an_descr1 LIKE @p1 ORDER BY an_descr1, an_conto", strDittaCorrente, "%" & strTesto.Trim & "%")
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Documents of one supplier still to receive, oldest date first and then by number. These rows
  ''' carry the key columns that ChiaviDoc reads.
  ''' </summary>
  Public Overridable Function TrovaDocu(ByVal lConto As Integer, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT tm_tipork, tm_anno, tm_serie, tm_numdoc, tm_datdoc FROM testmag" & _
                      " WHERE codditt = @p0 AND tm_conto = @p1 AND tm_vistato = 'E' AND tm_tipork IN (" & TipiDoc() & ")" & _
                      " ORDER BY tm_datdoc, tm_numdoc", strDittaCorrente, lConto)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  Public Overridable Function ApriListaPick(ByVal bTutti As Boolean, ByRef dtt As DataTable) As Boolean
    Dim strSQL As String
    Try
      strSQL = "SELECT tp_mxanno, tp_mxserie, tp_mxnumdoc, tp_mxtipork, tp_datdoc, tp_opnome AS tb_opnomest, an_descr1 FROM testpac" & _
               " LEFT JOIN anagra ON anagra.codditt = testpac.codditt AND anagra.an_conto = testpac.tp_conto" & _
               " WHERE testpac.codditt = @p0 AND tp_stato = 'S'"
      If Not bTutti Then strSQL &= " AND tp_opnome = @p1"
      dtt = OpenQuery(strSQL & " ORDER BY tp_datdoc, tp_mxnumdoc", strDittaCorrente, oApp.Operatore)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Finds the documents behind a scanned load unit. The first half matches units announced on
  ''' document rows of documents still to receive or in receipt. The second half matches units
  ''' assigned on rows of receipts not yet closed. Aliases give both halves the same column names,
  ''' and UNION collapses a document found both ways into one row.
  ''' </summary>
  Public Overridable Function TrovaDaUdC(ByVal strBarcode As String, ByRef dtt As DataTable) As Boolean
    Try
      'unità di carico annunciata sulle righe del documento, o assegnata su una ricezione in corso
      dtt = OpenQuery("SELECT mm_anno AS mp_mxanno, mm_numdoc AS mp_mxnumdoc, mm_serie AS mp_mxserie, mm_tipork AS mp_mxtipork," & _
                      " tm_datdoc, tm_vistato, tm_conto, tm_numpar, tm_alfpar, tm_datpar, tm_riferim FROM movmag" & _
                      " INNER JOIN testmag ON testmag.codditt = movmag.codditt AND tm_tipork = mm_tipork AND tm_anno = mm_anno AND tm_serie = mm_serie AND tm_numdoc = mm_numdoc" & _
                      " WHERE movmag.codditt = @p0 AND mm_idpall = @p1 AND tm_vistato IN ('E', 'P')" & _
                      " UNION SELECT mp_mxanno, mp_mxnumdoc, mp_mxserie, mp_mxtipork, tm_datdoc, tm_vistato, tm_conto, tm_numpar, tm_alfpar, tm_datpar, tm_riferim FROM movpic" & _
                      " INNER JOIN testpac ON testpac.codditt = movpic.codditt AND tp_idpick = mp_idpick" & _
                      " INNER JOIN testmag ON testmag.codditt = movpic.codditt AND tm_tipork = mp_mxtipork AND tm_anno = mp_mxanno AND tm_serie = mp_mxserie AND tm_numdoc = mp_mxnumdoc" & _
                      " WHERE movpic.codditt = @p0 AND mp_idpall = @p1 AND tp_stato <> 'C' AND tm_vistato = 'P'", strDittaCorrente, strBarcode.Trim)
      ' No document found is an error for the caller: a message is raised and the result is False,
      ' even though dtt holds an empty table.
      If dtt.Rows.Count = 0 Then
        Segnala(oApp.Tr(Me, 133801000000000001, "Unità di carico |" & strBarcode & "| non trovata su documenti da ricevere"))
        Return False
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function
#End Region

#Region "Vita della ricezione"
  ''' <summary>
  ''' Starts a receipt. Claiming the document, creating the header and copying every document row
  ''' run in one transaction, so a failure undoes the claim as well. Each movmag row becomes a
  ''' movpic row numbered 1, 2, 3… in mm_riga order. The source row number is kept in mp_mxriga.
  ''' Counted quantities start at 0 and the flag at 'N'.
  ''' </summary>
  Public Overridable Function CreaRicm(ByVal dtrEstremi As DataRow) As Boolean
    Dim dttDoc As DataTable
    Dim dttRighe As DataTable
    Dim lRiga As Integer = 0
    Dim strIdPall As String
    Try
      BeginTrans()
      'il documento passa in ricezione solo se è ancora da ricevere
      If Execute("UPDATE testmag SET tm_vistato = 'P' WHERE codditt = @p0 AND tm_tipork = @p1 AND tm_anno = @p2 AND tm_serie = @p3 AND tm_numdoc = @p4 AND tm_vistato = 'E'", ChiaviDoc(dtrEstremi)) = 0 Then
        ' Zero rows changed means the document is no longer in state 'E'. The transaction is
        ' rolled back before returning so nothing stays open.
        RollbackTrans()
        Segnala(oApp.Tr(Me, 133801000000000002, "La ricezione è già stata iniziata da un altro operatore"))
        Return False
      End If
      dttDoc = OpenQuery("SELECT tm_datdoc, tm_conto, tm_magaz FROM testmag WHERE codditt = @p0 AND tm_tipork = @p1 AND tm_anno = @p2 AND tm_serie = @p3 AND tm_numdoc = @p4", ChiaviDoc(dtrEstremi))
      ' New id is the company's highest id plus one: with a highest of 41 this receipt gets 42.
      ' lIdPick keeps it for the later calls.
      lIdPick = NTSCInt(ExecuteScalar("SELECT IFNULL(MAX(tp_idpick), 0) FROM testpac WHERE codditt = @p0", strDittaCorrente)) + 1
      Execute("INSERT INTO testpac (codditt, tp_idpick, tp_mxtipork, tp_mxanno, tp_mxserie, tp_mxnumdoc, tp_datdoc, tp_conto, tp_opnome, tp_stato, tp_datini)" & _
              " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, 'A', @p9)", _
              strDittaCorrente, lIdPick, NTSCStr(dtrEstremi("tm_tipork")), NTSCInt(dtrEstremi("tm_anno")), NTSCStr(dtrEstremi("tm_serie")), NTSCInt(dtrEstremi("tm_numdoc")), _
              dttDoc.Rows(0)("tm_datdoc"), dttDoc.Rows(0)("tm_conto"), oApp.Operatore, Now)

      'una riga di ricezione per riga del documento: senza etichette generiche ogni riga senza UdC ne riceve una nuova
      dttRighe = OpenQuery("SELECT * FROM movmag WHERE codditt = @p0 AND mm_tipork = @p1 AND mm_anno = @p2 AND mm_serie = @p3 AND mm_numdoc = @p4 ORDER BY mm_riga", ChiaviDoc(dtrEstremi))
      For Each dtrMov As DataRow In dttRighe.Rows
        ' Receipt row numbers are dense from 1, independent of the document's own numbering.
        lRiga += 1
        strIdPall = NTSCStr(dtrMov("mm_idpall")).Trim
        ' NuovaUdC derives the next code from the highest code already present in movpic and
        ' movmag.
        If strIdPall = "" And Not bGeneriche Then strIdPall = NuovaUdC()
        Execute("INSERT INTO movpic (codditt, mp_idpick, mp_riga, mp_mxriga, mp_mxtipork, mp_mxanno, mp_mxserie, mp_mxnumdoc, mp_idpall, mp_codart, mp_unmis, mp_ump," & _
                " mp_colli, mp_quant, mp_colliriscr, mp_quantriscr, mp_flcompl, mp_fase, mp_commeca, mp_tctaglia, mp_lotto, mp_codalflot, mp_datscadlot, mp_matric, mp_note, mp_ubicaz, mp_magaz)" & _
                " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, 0, 0, 'N', @p14, @p15, @p16, @p17, @p18, @p19, '', @p20, '', @p21)", _
                strDittaCorrente, lIdPick, lRiga, dtrMov("mm_riga"), dtrMov("mm_tipork"), dtrMov("mm_anno"), dtrMov("mm_serie"), dtrMov("mm_numdoc"), strIdPall, _
                dtrMov("mm_codart"), dtrMov("mm_unmis"), NTSCStr(dtrMov("mm_ump")), NTSCDec(dtrMov("mm_colli")), NTSCDec(dtrMov("mm_quant")), _
                NTSCInt(dtrMov("mm_fase")), NTSCInt(dtrMov("mm_commeca")), NTSCStr(dtrMov("mm_tctaglia")), NTSCInt(dtrMov("mm_lotto")), NTSCStr(dtrMov("mm_codalflot")), _
                dtrMov("mm_datscadlot"), NTSCStr(dtrMov("mm_note")), IIf(NTSCInt(dtrMov("mm_magaz")) <> 0, NTSCInt(dtrMov("mm_magaz")), NTSCInt(dttDoc.Rows(0)("tm_magaz"))))
      Next
      ' Only after the commit is the document visibly in receipt (tm_vistato 'P') together with
      ' its header and rows.
      CommitTrans()
      Return True
    Catch ex As Exception
      ' Any failure, including a missing header row in dttDoc, also undoes the 'E' to 'P' change.
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Resumes an existing receipt and sets lIdPick to it. The conditional update both takes
  ''' ownership and checks it: it changes a row only when the receipt is suspended or already held
  ''' by this operator. An active receipt held by someone else is left alone.
  ''' </summary>
  Public Overridable Function ApriRicm(ByVal dtrEstremi As DataRow) As Boolean
    Try
      'la ricezione sospesa, o aperta da questo operatore, passa a questo operatore
      lIdPick = TrovaIdPick(dtrEstremi)
      ' A result of 0 is treated as no receipt that is still open for this document.
      If lIdPick = 0 Then
        Segnala(oApp.Tr(Me, 133801000000000003, "Ricezione del documento non trovata"))
        Return False
      End If
      ' @p2 serves both as the new owner and in the ownership test, so an operator reopening their
      ' own active receipt also gets one row changed.
      If Execute("UPDATE testpac SET tp_stato = 'A', tp_opnome = @p2 WHERE codditt = @p0 AND tp_idpick = @p1 AND (tp_stato = 'S' OR tp_opnome = @p2)", strDittaCorrente, lIdPick, oApp.Operatore) = 0 Then
        Segnala(oApp.Tr(Me, 133801000000000013, "Il documento è stato preso in carico da un altro operatore"))
        Return False
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Builds the grid data: one table named MOVPIC holding the receipt rows chosen by strFiltro (T,
  ''' N, S, R or M, see LeggiMovpic). ds is replaced by a new DataSet, so rows of the previous table
  ''' are no longer in the grid.
  ''' </summary>
  Public Overridable Function CaricaRicm(ByVal dtrEstremi As DataRow, ByVal strFiltro As String, ByRef ds As DataSet) As Boolean
    Dim dttRicm As DataTable
    Try
      lIdPick = TrovaIdPick(dtrEstremi)
      dttRicm = LeggiMovpic(lIdPick, strFiltro, 0)
      'la riga di una richiesta ancora aperta resta quella su cui si risponde, riletta anche se il filtro la esclude
      If dtrCurrent IsNot Nothing AndAlso NTSCInt(dtrCurrent("mp_idpick")) = lIdPick Then
        ' The current row may be hidden by the filter, so it is imported again from the database
        ' before being looked up.
        AggiungiRigheEscluse(dttRicm, "mp_riga", NTSCStr(dtrCurrent("mp_riga")))
        ' dtrCurrent still points into the discarded table. It is re-pointed to the new copy so
        ' that later readings change the row the grid shows.
        dtrCurrent = dttRicm.Select("mp_riga = " & NTSCInt(dtrCurrent("mp_riga")))(0)
      End If
      ' SalvaRicm, TestControllo, SettaControllo and TestBarcode all look the table up by this
      ' name.
      dttRicm.TableName = "MOVPIC"
      ds = New DataSet
      ds.Tables.Add(dttRicm)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Writes the added and modified grid rows in one transaction, then marks them unchanged, then
  ''' optionally splits partial rows. A row whose load unit was changed to a code that fails
  ''' TestUdCGen aborts the whole save. Rows already written in this call are rolled back and the
  ''' row stays Modified for correction.
  ''' </summary>
  Public Overridable Function SalvaRicm(ByVal ds As DataSet) As Boolean
    Dim lstSpezza As New List(Of DataRow)
    Dim lstSalvate As New List(Of DataRow)
    Dim dRiscr As Decimal
    Dim lRigaNuova As Integer
    Dim dttRiga As DataTable
    Try
      bInValida = True
      BeginTrans()
      For Each dtr As DataRow In ds.Tables("MOVPIC").Rows
        If dtr.RowState = DataRowState.Added Or dtr.RowState = DataRowState.Modified Then
          'una UdC cambiata in griglia non valida o già usata non si salva: la riga resta da correggere
          If dtr.RowState = DataRowState.Modified AndAlso NTSCStr(dtr("mp_idpall")) <> NTSCStr(dtr("mp_idpall", DataRowVersion.Original)) AndAlso Not TestUdCGen(NTSCStr(dtr("mp_idpall"))) Then
            RollbackTrans()
            Return False
          End If
          ' The counted quantity drives the completion flag below. The same value is also written
          ' to mp_quantriscr.
          dRiscr = NTSCDec(dtr("mp_quantriscr"))
          'completa quando il riscontrato arriva al previsto; accettata con SettaControllo resta completa
          If dtr.RowState = DataRowState.Added OrElse NTSCDec(dtr("mp_quantriscr", DataRowVersion.Original)) <> dRiscr Then
            ' Expected 10: counted 10 or 12 gives 'S', counted 6 gives 'N'. Counted 0 always gives
            ' 'N', even on a row with expected 0.
            dtr("mp_flcompl") = IIf(dRiscr > 0 And dRiscr >= NTSCDec(dtr("mp_quant")), "S", "N")
          End If
          ' The lot code typed or read is turned into its lot number. A code not yet in analotti
          ' gives 0 until Completa creates it.
          dtr("mp_lotto") = NumeroLotto(NTSCStr(dtr("mp_codart")), NTSCStr(dtr("mp_codalflot")).Trim)
          If dtr.RowState = DataRowState.Added Then
            InserisciRiga(dtr)
          Else
            Execute("UPDATE movpic SET mp_idpall = @p3, mp_colliriscr = @p4, mp_quantriscr = @p5, mp_flcompl = @p6, mp_fase = @p7, mp_lotto = @p8, mp_codalflot = @p9," & _
                    " mp_datscadlot = @p10, mp_matric = @p11, mp_note = @p12, mp_ubicaz = @p13, mp_commeca = @p14 WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_riga = @p2", _
                    strDittaCorrente, dtr("mp_idpick"), dtr("mp_riga"), NTSCStr(dtr("mp_idpall")), NTSCDec(dtr("mp_colliriscr")), dRiscr, NTSCStr(dtr("mp_flcompl")), _
                    NTSCInt(dtr("mp_fase")), NTSCInt(dtr("mp_lotto")), NTSCStr(dtr("mp_codalflot")), dtr("mp_datscadlot"), NTSCStr(dtr("mp_matric")), _
                    NTSCStr(dtr("mp_note")), NTSCStr(dtr("mp_ubicaz")), NTSCInt(dtr("mp_commeca")))
          End If
          ' Expected 10 with 6 counted is queued. 0 counted or 10 or more counted is not.
          If bSpezzaDopoRiscontro And dRiscr > 0 And dRiscr < NTSCDec(dtr("mp_quant")) Then lstSpezza.Add(dtr)
          ' Recolours the row because its counted quantity or flag may have changed.
          ColoraRiga(dtr)
          ' Rows are accepted only after the commit. If an exception comes first they stay Added
          ' or Modified and the next save writes them again.
          lstSalvate.Add(dtr)
        End If
      Next
      CommitTrans()
      'riga per riga: la griglia resta sulla riga e sulla cella in modifica
      For Each dtr As DataRow In lstSalvate
        dtr.AcceptChanges()
      Next

      'spezza dopo riscontro: il non riscontrato passa su una nuova riga ancora da ricevere
      For Each dtr As DataRow In lstSpezza
        ' Splits off expected minus counted: expected 10 with 6 counted moves 4 to a new row, and
        ' the old row keeps 6 of 6 and turns complete. A failure here returns False after the save
        ' and any earlier splits are already committed.
        If Not SpezzaRiga(NTSCInt(dtr("mp_idpick")), NTSCInt(dtr("mp_riga")), NTSCDec(dtr("mp_quant")) - NTSCDec(dtr("mp_quantriscr")), lRigaNuova) Then Return False
        ' The split changed the old row in the database, so it is read back to refresh the grid
        ' row.
        dttRiga = LeggiMovpic(NTSCInt(dtr("mp_idpick")), "T", NTSCInt(dtr("mp_riga")))
        ' LeggiMovpic returns the same columns in the same order as the grid table, including the
        ' computed xx_status and backcolor_row. The whole ItemArray can therefore be copied.
        dtr.ItemArray = dttRiga.Rows(0).ItemArray
        ' Accepting the refreshed values keeps the next SalvaRicm from writing them again.
        dtr.AcceptChanges()
        dttRiga = LeggiMovpic(NTSCInt(dtr("mp_idpick")), "T", lRigaNuova)
        ' LeggiMovpic already accepted its rows, and ImportRow keeps that state. The new row
        ' therefore enters the grid as Unchanged and is not inserted a second time.
        ds.Tables("MOVPIC").ImportRow(dttRiga.Rows(0))
      Next
      Return True
    Catch ex As Exception
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    Finally
      bInValida = False
    End Try
  End Function

  ''' <summary>
  ''' Hands the receipt back as suspended, whoever holds it, and records this operator as the last
  ''' one. The number of rows changed is not checked, so the result is True even when no receipt was
  ''' found.
  ''' </summary>
  Public Overridable Function SospendiRicm(ByVal dtrEstremi As DataRow) As Boolean
    Try
      'la ricezione resta dell'ultimo operatore, e chiunque la può riaprire
      Execute("UPDATE testpac SET tp_stato = 'S', tp_opnome = @p2 WHERE codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, TrovaIdPick(dtrEstremi), oApp.Operatore)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Cancels the receipt: rows first, then the header, then the document goes back to 'E' so
  ''' TrovaForn and TrovaDocu list it again. All three run in one transaction. The document update
  ''' does not check the state it changes from.
  ''' </summary>
  Public Overridable Function AnnullaRicm(ByVal dtrEstremi As DataRow) As Boolean
    Dim lId As Integer
    Try
      lId = TrovaIdPick(dtrEstremi)
      BeginTrans()
      Execute("DELETE FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1", strDittaCorrente, lId)
      Execute("DELETE FROM testpac WHERE codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, lId)
      Execute("UPDATE testmag SET tm_vistato = 'E' WHERE codditt = @p0 AND tm_tipork = @p1 AND tm_anno = @p2 AND tm_serie = @p3 AND tm_numdoc = @p4", ChiaviDoc(dtrEstremi))
      CommitTrans()
      Return True
    Catch ex As Exception
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Totals expected and counted per article, size, phase and job over all rows of the receipt,
  ''' whatever the grid filter. Example: two rows of one article expecting 6 and 4, counted 6 and 0,
  ''' give 10 and 6.
  ''' </summary>
  Public Overridable Function Riscontro(ByVal dtrEstremi As DataRow, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT mp_codart AS xx_codart, mp_tctaglia AS xx_tctaglia, mp_fase AS xx_fase, mp_commeca AS xx_commeca," & _
                      " SUM(mp_quant) AS xx_qta, SUM(mp_quantriscr) AS xx_qtarisc FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1" & _
                      " GROUP BY mp_codart, mp_tctaglia, mp_fase, mp_commeca ORDER BY mp_codart, mp_tctaglia, mp_fase, mp_commeca", strDittaCorrente, TrovaIdPick(dtrEstremi))
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' True only when every grid row is complete and no row still open in the database is missing
  ''' from the grid. Rows hidden by the filter therefore block the check.
  ''' </summary>
  Public Overridable Function TestControllo(ByVal ds As DataSet) As Boolean
    Dim dttAperte As DataTable
    Try
      For Each dtr As DataRow In ds.Tables("MOVPIC").Rows
        ' RigaCompleta accepts the flag or a counted quantity that reaches the expected one. A
        ' grid row counted but not yet saved already passes.
        If Not RigaCompleta(dtr) Then Return False
      Next
      'anche le righe escluse dal filtro della griglia
      dttAperte = OpenQuery("SELECT mp_riga FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_flcompl <> 'S'", strDittaCorrente, lIdPick)
      For Each dtr As DataRow In dttAperte.Rows
        ' An open database row that is present in the grid was already accepted as complete by the
        ' first loop. Only absent rows make the result False.
        If ds.Tables("MOVPIC").Select("mp_riga = " & NTSCInt(dtr("mp_riga"))).Length = 0 Then Return False
      Next
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Forces every row of the receipt to complete, in the grid and in the database, accepting the
  ''' counted quantities as they stand. The database update runs outside any transaction and touches
  ''' all rows of lIdPick.
  ''' </summary>
  Public Overridable Function SettaControllo(ByVal ds As DataSet) As Boolean
    Try
      'le quantità riscontrate fin qui diventano quelle ricevute: tutte le righe sono complete
      bInValida = True
      For Each dtr As DataRow In ds.Tables("MOVPIC").Rows
        ' Grid rows changed here become Modified. Their counted quantity did not change, so the
        ' next SalvaRicm keeps the forced 'S'.
        If Not RigaCompleta(dtr) Then dtr("mp_flcompl") = "S"
      Next
      Execute("UPDATE movpic SET mp_flcompl = 'S' WHERE codditt = @p0 AND mp_idpick = @p1", strDittaCorrente, lIdPick)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    Finally
      bInValida = False
    End Try
  End Function

  ''' <summary>
  ''' Closes the receipt in one transaction. It registers new lots, adds every counted quantity to
  ''' the location stock, closes the header with operator and end time, and marks the document
  ''' received ('S'). Only rows with a counted quantity above 0 reach the stock.
  ''' </summary>
  Public Overridable Function Completa(ByVal dtrEstremi As DataRow) As Boolean
    Dim lId As Integer
    Dim dttRighe As DataTable
    Dim strLotto As String
    Dim lLotto As Integer
    Dim oChiave() As Object
    Try
      lId = TrovaIdPick(dtrEstremi)
      BeginTrans()
      dttRighe = OpenQuery("SELECT * FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_quantriscr > 0 ORDER BY mp_riga", strDittaCorrente, lId)
      For Each dtr As DataRow In dttRighe.Rows
        'i lotti nuovi entrano in anagrafica lotti
        strLotto = NTSCStr(dtr("mp_codalflot")).Trim
        ' Rows without a lot code keep lot number 0 and leave mp_lotto as it is.
        lLotto = 0
        If strLotto <> "" Then
          lLotto = NumeroLotto(NTSCStr(dtr("mp_codart")), strLotto)
          ' A lot code unknown for this article gets the next number for that article: with a
          ' highest of 7 it gets 8. The row's expiry is stored with it.
          If lLotto = 0 Then
            lLotto = NTSCInt(ExecuteScalar("SELECT IFNULL(MAX(alo_lotto), 0) FROM analotti WHERE codditt = @p0 AND alo_codart = @p1", strDittaCorrente, dtr("mp_codart"))) + 1
            Execute("INSERT INTO analotti (codditt, alo_codart, alo_lotto, alo_lottox, alo_dtscad) VALUES (@p0, @p1, @p2, @p3, @p4)", strDittaCorrente, dtr("mp_codart"), lLotto, strLotto, dtr("mp_datscadlot"))
          End If
          ' The row keeps the lot number actually used, whether found or just created.
          Execute("UPDATE movpic SET mp_lotto = @p3 WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_riga = @p2", strDittaCorrente, lId, dtr("mp_riga"), lLotto)
        End If
        'la quantità riscontrata si somma alla giacenza dell'ubicazione
        oChiave = New Object() {strDittaCorrente, NTSCInt(dtr("mp_magaz")), NTSCStr(dtr("mp_ubicaz")).Trim, NTSCStr(dtr("mp_codart")), NTSCInt(dtr("mp_fase")), strLotto, NTSCInt(dtr("mp_commeca")), NTSCDec(dtr("mp_quantriscr"))}
        ' Update first and insert only when no stock row exists yet. Two rows of the same article,
        ' location, phase, lot and job counted 3 and 2 end as one stock row raised by 5.
        If Execute("UPDATE giacubic SET gu_quant = gu_quant + @p7 WHERE codditt = @p0 AND gu_magaz = @p1 AND gu_ubicaz = @p2 AND gu_codart = @p3 AND gu_fase = @p4 AND gu_codalflot = @p5 AND gu_commeca = @p6", oChiave) = 0 Then
          Execute("INSERT INTO giacubic (codditt, gu_magaz, gu_ubicaz, gu_codart, gu_fase, gu_codalflot, gu_commeca, gu_quant) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", oChiave)
        End If
      Next
      ' A closed receipt is skipped by TrovaIdPick, TrovaDaUdC and the other searches on open
      ' receipts.
      Execute("UPDATE testpac SET tp_stato = 'C', tp_opnome = @p2, tp_datfin = @p3 WHERE codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, lId, oApp.Operatore, Now)
      Execute("UPDATE testmag SET tm_vistato = 'S' WHERE codditt = @p0 AND tm_tipork = @p1 AND tm_anno = @p2 AND tm_serie = @p3 AND tm_numdoc = @p4", ChiaviDoc(dtrEstremi))
      CommitTrans()
      Return True
    Catch ex As Exception
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    End Try
  End Function
#End Region

#Region "Letture"
  ''' <summary>
  ''' Interprets one scan, tried in this order: a load-unit code, a code in the barcode table, an
  ''' article code, then a GS1-128 string. On success dtrCurrent is the row to work on, and the
  ''' three flags tell which of lot, serial number and location the article manages. strUdC is set
  ''' only on the load-unit path.
  ''' </summary>
  Public Overridable Function TestBarcode(ByVal strBarcode As String, ByVal ds As DataSet, ByRef bLotto As Boolean, ByRef bMatri As Boolean, ByRef bUbic As Boolean, ByRef strUdC As String) As Boolean
    Dim dttMov As DataTable
    Dim dttBc As DataTable
    Dim dtrRighe() As DataRow
    Dim strCodart As String = ""
    Dim strTaglia As String = ""
    Dim lFase As Integer = 0
    Dim bEAN128 As Boolean = False
    Dim strFiltro As String
    Try
      bInValida = True
      strBarcode = strBarcode.Trim
      dttMov = ds.Tables("MOVPIC")

      'unità di carico: "8" e lUdC cifre; le sue righe sono ricevute per intero
      If strBarcode Like "8" & New String("#"c, lUdC) Then
        AggiungiRigheEscluse(dttMov, "mp_idpall", strBarcode)
        dtrRighe = dttMov.Select("mp_idpall = '" & strBarcode & "'", "mp_riga")
        If dtrRighe.Length > 0 Then
          For Each dtr As DataRow In dtrRighe
            ' Every row of the unit gets counted equal to expected, replacing any earlier count on
            ' those rows.
            dtr("mp_quantriscr") = dtr("mp_quant")
            dtr("mp_colliriscr") = dtr("mp_colli")
          Next
          ' The unit's lowest row number becomes the current row.
          dtrCurrent = dtrRighe(0)
          strUdC = strBarcode
          LeggiGestione(NTSCStr(dtrCurrent("mp_codart")), bLotto, bMatri, bUbic)
          Return True
        End If
      End If

      'barcode dell'articolo, codice articolo o codice GS1-128
      If strBarcode <> "" Then
        ' When a code has several barcode rows, the first one returned decides article, size and
        ' phase.
        dttBc = OpenQuery("SELECT bc_codart, bc_fase, bc_tagl FROM barcode WHERE codditt = @p0 AND bc_code = @p1", strDittaCorrente, strBarcode)
        If dttBc.Rows.Count > 0 Then
          strCodart = NTSCStr(dttBc.Rows(0)("bc_codart"))
          strTaglia = NTSCStr(dttBc.Rows(0)("bc_tagl")).Trim
          lFase = NTSCInt(dttBc.Rows(0)("bc_fase"))
        ElseIf NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDittaCorrente, strBarcode)) > 0 Then
          strCodart = strBarcode
        ElseIf TrovaArticoloEAN128(strBarcode, strCodart) Then
          bEAN128 = True
        End If
      End If
      If strCodart = "" Then
        Segnala(oApp.Tr(Me, 133801000000000004, "Barcode |" & strBarcode & "| inesistente"), "SUONOERR")
        Return False
      End If

      'prima riga aperta dell'articolo
      AggiungiRigheEscluse(dttMov, "mp_codart", strCodart)
      strFiltro = "mp_codart = '" & strCodart.Replace("'", "''") & "'"
      If strTaglia <> "" Then strFiltro &= " AND mp_tctaglia = '" & strTaglia.Replace("'", "''") & "'"
      ' Open rows only, lowest row number first. The phase read from the barcode does not narrow
      ' the search.
      dtrRighe = dttMov.Select(strFiltro & " AND mp_flcompl <> 'S'", "mp_riga")
      If dtrRighe.Length > 0 Then
        dtrCurrent = dtrRighe(0)
      ElseIf dttMov.Select(strFiltro).Length > 0 Then
        Segnala(oApp.Tr(Me, 133801000000000005, "Articolo |" & strCodart & "| già ricevuto completamente"), "SUONOERR")
        Return False
      ElseIf bAggArticoli Then
        dtrCurrent = NuovaRiga(dttMov, strCodart, strTaglia, lFase)
      Else
        Segnala(oApp.Tr(Me, 133801000000000006, "Articolo |" & strCodart & "| non presente nel documento"), "SUONOERR")
        Return False
      End If

      If bEAN128 Then
        ' Lot and expiry from the GS1 string replace what the row held. Non-GS1 scans leave them
        ' alone.
        If strEAN128Lotto <> "" Then dtrCurrent("mp_codalflot") = strEAN128Lotto
        If strEAN128DtScad <> "" Then dtrCurrent("mp_datscadlot") = strEAN128DtScad
      End If
      LeggiGestione(strCodart, bLotto, bMatri, bUbic)
      Return True
    Catch ex As Exception
      ' The error type makes the client play the error sound as for the checks above.
      Segnala(ex.Message, "SUONOERR")
      Return False
    Finally
      bInValida = False
    End Try
  End Function

  ''' <summary>
  ''' Prepares the entry of lot, serial number, phase and location for one row. It sets dtrCurrent
  ''' to that row and returns the row's lot number and code, the announced serial number, the phase
  ''' list and whether the article manages locations. The phase table has columns "cod" and "val",
  ''' for example 3 and "3 " followed by the description. It stays empty for an article without
  ''' phases.
  ''' </summary>
  Public Overridable Function CercaMaga(ByVal strIdPall As String, ByRef lLottoDef As Integer, ByRef strLottoDef As String, ByRef strMatriDef As String, ByRef dttFase As DataTable, ByRef lFase As Integer, ByRef bUbic As Boolean) As Boolean
    Dim dtrRiga As DataRow = dtrCurrent
    Dim dtrRighe() As DataRow
    Dim dttArt As DataTable
    Dim dttFasi As DataTable
    Dim strMatric As String
    Try
      bInValida = True
      'la riga della UdC indicata (la riga trovata dalla lettura quando è della stessa UdC)
      If strIdPall.Trim <> "" And NTSCStr(dtrCurrent("mp_idpall")) <> strIdPall Then
        dtrRighe = dtrCurrent.Table.Select("mp_idpall = '" & strIdPall.Replace("'", "''") & "'", "mp_riga")
        If dtrRighe.Length > 0 Then dtrRiga = dtrRighe(0)
      End If
      ' MatricolaUsata, called just below, excludes dtrCurrent, so the chosen row must be current
      ' before the check.
      dtrCurrent = dtrRiga

      lLottoDef = NTSCInt(dtrRiga("mp_lotto"))
      strLottoDef = NTSCStr(dtrRiga("mp_codalflot")).Trim
      lFase = NTSCInt(dtrRiga("mp_fase"))

      'matricola annunciata sulla riga del documento, se non è già stata ricevuta
      strMatric = NTSCStr(ExecuteScalar("SELECT mm_matric FROM movmag WHERE codditt = @p0 AND mm_tipork = @p1 AND mm_anno = @p2 AND mm_serie = @p3 AND mm_numdoc = @p4 AND mm_riga = @p5", _
                                        strDittaCorrente, dtrRiga("mp_mxtipork"), dtrRiga("mp_mxanno"), dtrRiga("mp_mxserie"), dtrRiga("mp_mxnumdoc"), dtrRiga("mp_mxriga"))).Trim
      ' A serial number already on another row of the same article is not proposed.
      If strMatric <> "" AndAlso MatricolaUsata(strMatric) Then strMatric = ""
      strMatriDef = strMatric

      dttArt = OpenQuery("SELECT * FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDittaCorrente, dtrRiga("mp_codart"))
      dttFase = New DataTable
      dttFase.Columns.Add("cod", GetType(Integer))
      dttFase.Columns.Add("val", GetType(String))
      ' An article missing from artico leaves the phase list empty and no location management.
      bUbic = False
      If dttArt.Rows.Count > 0 Then
        With dttArt.Rows(0)
          If NTSCStr(.Item("ar_gesfasi")) = "S" Then
            dttFasi = OpenQuery("SELECT af_fase, af_descr FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 ORDER BY af_fase", strDittaCorrente, dtrRiga("mp_codart"))
            For Each dtrFase As DataRow In dttFasi.Rows
              dttFase.Rows.Add(NTSCInt(dtrFase("af_fase")), NTSCInt(dtrFase("af_fase")) & " " & NTSCStr(dtrFase("af_descr")))
            Next
          End If
          bUbic = (NTSCStr(.Item("ar_gesubic")) = "S")
          'con UsaUbicArt l'ubicazione proposta è quella dell'articolo (picking, altrimenti stock)
          If Not bUsaMagaRice And bUbic And NTSCStr(dtrRiga("mp_ubicaz")).Trim = "" Then
            If NTSCStr(.Item("ar_ubicaz")).Trim <> "" Then
              ' The row is changed in memory only. It becomes Modified and is written by the next
              ' SalvaRicm.
              dtrRiga("mp_ubicaz") = NTSCStr(.Item("ar_ubicaz")).Trim
            ElseIf NTSCStr(.Item("ar_ubicst")).Trim <> "" Then
              dtrRiga("mp_ubicaz") = NTSCStr(.Item("ar_ubicst")).Trim
            End If
          End If
        End With
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    Finally
      bInValida = False
    End Try
  End Function

  ''' <summary>
  ''' Parses a GS1-128 scan for AI 01 or 02 (GTIN), 17 (expiry) and 10 (lot). It then looks the GTIN
  ''' up in the barcode table. The result is True when at least one AI was read, even if no article
  ''' is found. strArt is filled only when the GTIN matches a stored barcode. Lot and expiry are
  ''' left in the two EAN128 fields for TestBarcode.
  ''' </summary>
  Public Overridable Function TrovaArticoloEAN128(ByVal strBarcode As String, ByRef strArt As String) As Boolean
    ' GS characters that the input box could not hold are put back first, so variable-length lots
    ' end where the scanner placed them.
    Dim strCod As String = ConSeparatori(strBarcode).Trim
    Dim strGtin As String = ""
    Dim lPos As Integer = 0
    Dim lFine As Integer
    Dim bTrovato As Boolean = False
    Dim dtScad As Date
    Dim dttBc As DataTable
    Try
      strArt = ""
      strEAN128Lotto = ""
      strEAN128DtScad = ""
      ' "]C1" is the symbology identifier some scanners send in front of GS1-128 data.
      If strCod.StartsWith("]C1") Then strCod = strCod.Substring(3)
      'forma leggibile "(01)...(10)...": ogni AI chiude il campo precedente come il separatore GS
      If strCod.StartsWith("(") Then
        ' "(01)12345678901234(10)AB" becomes the GTIN, a GS, then "10AB", because each "(" turns
        ' into a GS, ")" is dropped and the leading GS is trimmed.
        strCod = strCod.Replace("(", Chr(29)).Replace(")", "").TrimStart(Chr(29))
      ElseIf Not ((strCod.StartsWith("01") Or strCod.StartsWith("02")) And strCod.Length >= 16) Then
        Return False
      End If

      Do While lPos < strCod.Length
        ' GS separators between fields are skipped.
        If strCod(lPos) = Chr(29) Then
          lPos += 1
          Continue Do
        End If
        If lPos + 2 > strCod.Length Then Exit Do
        Select Case strCod.Substring(lPos, 2)
          Case "01", "02"
            'GTIN: 14 cifre
            If lPos + 16 > strCod.Length OrElse Not strCod.Substring(lPos + 2, 14) Like New String("#"c, 14) Then Exit Do
            strGtin = strCod.Substring(lPos + 2, 14)
            lPos += 16
          Case "17"
            'scadenza AAMMGG; il giorno 00 è l'ultimo del mese
            If lPos + 8 > strCod.Length OrElse Not strCod.Substring(lPos + 2, 6) Like "######" Then Exit Do
            ' Two-digit years map to 2000–2099.
            Dim lAnno As Integer = 2000 + CInt(strCod.Substring(lPos + 2, 2))
            Dim lMese As Integer = CInt(strCod.Substring(lPos + 4, 2))
            Dim lGiorno As Integer = CInt(strCod.Substring(lPos + 6, 2))
            If lMese < 1 Or lMese > 12 Then Exit Do
            ' For example, day 00 in a month of 30 days becomes day 30.
            If lGiorno = 0 Then lGiorno = Date.DaysInMonth(lAnno, lMese)
            ' Day 31 in a 30-day month stops parsing rather than rolling over.
            If lGiorno > Date.DaysInMonth(lAnno, lMese) Then Exit Do
            dtScad = New Date(lAnno, lMese, lGiorno)
            strEAN128DtScad = dtScad.ToString("yyyy-MM-dd")
            lPos += 8
          Case "10"
            'lotto: fino al separatore GS o alla fine, al più 20 caratteri
            lFine = strCod.IndexOf(Chr(29), lPos + 2)
            If lFine < 0 Then lFine = strCod.Length
            ' A lot of 0 or more than 20 characters stops parsing.
            If lFine - lPos - 2 < 1 Or lFine - lPos - 2 > 20 Then Exit Do
            strEAN128Lotto = strCod.Substring(lPos + 2, lFine - lPos - 2)
            lPos = lFine
          ' Any other AI stops parsing, because its length is unknown here.
          Case Else
            Exit Do
        End Select
        ' Set only after a field has been fully read.
        bTrovato = True
      Loop
      If Not bTrovato Then Return False

      If strGtin <> "" Then
        'il GTIN-14 riempie di zeri a sinistra EAN-13, UPC-A ed EAN-8
        dttBc = OpenQuery("SELECT bc_codart FROM barcode WHERE codditt = @p0 AND LTRIM(bc_code, '0') = LTRIM(@p1, '0') ORDER BY LENGTH(bc_code) DESC", strDittaCorrente, strGtin)
        If dttBc.Rows.Count > 0 Then strArt = NTSCStr(dttBc.Rows(0)("bc_codart"))
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Exact lot code for the article, with the typed code trimmed. An empty table means the lot is
  ''' new.
  ''' </summary>
  Public Overridable Function CercaLotto(ByVal strCodart As String, ByVal strLotto As String, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT alo_lotto, alo_lottox, alo_dtscad FROM analotti WHERE codditt = @p0 AND alo_codart = @p1 AND alo_lottox = @p2", strDittaCorrente, strCodart, strLotto.Trim)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Relies on dtrCurrent being the row that gets the serial number. That row is excluded from the
  ''' check.
  ''' </summary>
  Public Overridable Function VerificaMatricola(ByVal strMatric As String) As Boolean
    Try
      If MatricolaUsata(strMatric.Trim) Then
        Segnala(oApp.Tr(Me, 133801000000000007, "Matricola |" & strMatric & "| già ricevuta"), "SUONOERR")
        Return False
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' The location must exist in the given warehouse. When bUsaUbicConFigli is False it must also
  ''' have no child location (no location names it in ub_padre).
  ''' </summary>
  Public Overridable Function TrascoUbicaz(ByVal strUbicaz As String, ByVal lMagaz As Integer) As Boolean
    Try
      If NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM ubicaz WHERE codditt = @p0 AND ub_magaz = @p1 AND ub_ubicaz = @p2", strDittaCorrente, lMagaz, strUbicaz.Trim)) = 0 Then
        Segnala(oApp.Tr(Me, 133801000000000008, "Ubicazione |" & strUbicaz & "| inesistente nel magazzino |" & lMagaz & "|"), "SUONOERR")
        Return False
      End If
      If Not bUsaUbicConFigli AndAlso NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM ubicaz WHERE codditt = @p0 AND ub_magaz = @p1 AND ub_padre = @p2", strDittaCorrente, lMagaz, strUbicaz.Trim)) > 0 Then
        Segnala(oApp.Tr(Me, 133801000000000009, "L'ubicazione |" & strUbicaz & "| ha ubicazioni figlie: indicarne una figlia"), "SUONOERR")
        Return False
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' A load-unit code is accepted when it has the right shape and is free. The message shows the
  ''' full length, lUdC + 1, for example 9.
  ''' </summary>
  Public Overridable Function TestUdCGen(ByVal strUdC As String) As Boolean
    Try
      strUdC = strUdC.Trim
      If Not strUdC Like "8" & New String("#"c, lUdC) Then
        Segnala(oApp.Tr(Me, 133801000000000010, "Unità di carico |" & strUdC & "| non valida: deve iniziare per 8 ed avere |" & (lUdC + 1) & "| cifre"), "SUONOERR")
        Return False
      End If
      'libera: non annunciata su documenti né usata da altre ricezioni (nella stessa può raccogliere più righe)
      If NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM movpic WHERE codditt = @p0 AND mp_idpall = @p1 AND mp_idpick <> @p2", strDittaCorrente, strUdC, lIdPick)) > 0 OrElse _
         NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM movmag WHERE codditt = @p0 AND mm_idpall = @p1", strDittaCorrente, strUdC)) > 0 Then
        Segnala(oApp.Tr(Me, 133801000000000011, "Unità di carico |" & strUdC & "| già utilizzata"), "SUONOERR")
        Return False
      End If
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Writes the unit code to the database at once, outside SalvaRicm, and to the grid row.
  ''' </summary>
  Public Overridable Function UpdateUdCGen(ByVal strUdC As String, ByVal dtrRiga As DataRow) As Boolean
    Try
      bInValida = True
      ' Assigning only when different avoids marking an unchanged row as Modified.
      If NTSCStr(dtrRiga("mp_idpall")) <> strUdC Then dtrRiga("mp_idpall") = strUdC
      Execute("UPDATE movpic SET mp_idpall = @p3 WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_riga = @p2", strDittaCorrente, dtrRiga("mp_idpick"), dtrRiga("mp_riga"), strUdC)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    Finally
      bInValida = False
    End Try
  End Function
#End Region

#Region "Strumenti e informazioni"
  ''' <summary>
  ''' Saves the grid first, because the split works on database rows. It then splits dQta off one
  ''' row of the given unit. The grid table is not given the new row here.
  ''' </summary>
  Public Overridable Function Spezza(ByVal strIdPall As String, ByVal dQta As Decimal, ByVal dtrEstremi As DataRow, ByVal ds As DataSet) As Boolean
    Dim lId As Integer
    Dim lRiga As Integer
    Try
      If Not SalvaRicm(ds) Then Return False
      lId = TrovaIdPick(dtrEstremi)
      'la prima riga della UdC che ha più della quantità chiesta
      lRiga = NTSCInt(ExecuteScalar("SELECT mp_riga FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_idpall = @p2 ORDER BY mp_quant > @p3 DESC, mp_riga LIMIT 1", strDittaCorrente, lId, strIdPall, dQta))
      ' Row numbers start at 1, so 0 means the unit has no row in this receipt.
      If lRiga = 0 Then
        Segnala(oApp.Tr(Me, 133801000000000012, "Unità di carico |" & strIdPall & "| non trovata nella ricezione"))
        Return False
      End If
      Return SpezzaRiga(lId, lRiga, dQta, 0)
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Same as Spezza on a row chosen by the caller: save first, then split dQta off it.
  ''' </summary>
  Public Overridable Function SpezzaDaRiga(ByVal lIdPickRiga As Integer, ByVal lRiga As Integer, ByVal dQta As Decimal, ByVal dtrEstremi As DataRow, ByVal ds As DataSet) As Boolean
    Try
      If Not SalvaRicm(ds) Then Return False
      Return SpezzaRiga(lIdPickRiga, lRiga, dQta, 0)
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Fills ttstmats with one record per label for print instance lInst. Records are numbered 1, 2,
  ''' 3… across all selected rows. The rows must carry xx_descr, which LeggiMovpic provides.
  ''' </summary>
  Public Overridable Function InserisciTTSTMATS(ByVal lInst As Integer, ByVal lTipoEtichette As Integer, ByVal drSel() As DataRow) As Boolean
    Dim lRiga As Integer = 0
    Dim lEtichette As Integer
    Dim dQtaEt As Decimal
    Try
      BeginTrans()
      For Each dtr As DataRow In drSel
        'una etichetta a collo (0) o a unità di quantità (1)
        If lTipoEtichette = 0 Then
          ' One label per package, rounded up: 2.5 packages with 10 counted give 3 labels of 10/3
          ' each. No packages gives no labels.
          lEtichette = CInt(Math.Ceiling(NTSCDec(dtr("mp_colliriscr"))))
          dQtaEt = If(lEtichette > 0, NTSCDec(dtr("mp_quantriscr")) / lEtichette, 0)
        Else
          ' One label per unit, rounded up: 4.2 counted gives 5 labels of quantity 1.
          lEtichette = CInt(Math.Ceiling(NTSCDec(dtr("mp_quantriscr"))))
          dQtaEt = 1
        End If
        For i As Integer = 1 To lEtichette
          lRiga += 1
          Execute("INSERT INTO ttstmats (codditt, instid, ts_riga, ts_codart, ts_descr, ts_idpall, ts_codalflot, ts_datscad, ts_matric, ts_fase, ts_tctaglia, ts_unmis, ts_quant)" & _
                  " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)", _
                  strDittaCorrente, lInst, lRiga, NTSCStr(dtr("mp_codart")), NTSCStr(dtr("xx_descr")), NTSCStr(dtr("mp_idpall")), NTSCStr(dtr("mp_codalflot")).Trim, _
                  dtr("mp_datscadlot"), NTSCStr(dtr("mp_matric")), NTSCInt(dtr("mp_fase")), NTSCStr(dtr("mp_tctaglia")), NTSCStr(dtr("mp_unmis")), dQtaEt)
        Next
      Next
      ' Either all labels of all rows are written or, on error, none.
      CommitTrans()
      Return True
    Catch ex As Exception
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' All barcodes of the article, with size, unit and phase.
  ''' </summary>
  Public Overridable Function TrovaBC(ByVal strCodart As String, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT bc_code AS xx_barcode, bc_tagl, bc_unmis, bc_fase FROM barcode WHERE codditt = @p0 AND bc_codart = @p1 ORDER BY bc_code", strDittaCorrente, strCodart)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Stock of the article per warehouse, summed over all locations, lots and jobs.
  ''' </summary>
  Public Overridable Function TrovaEsistArt(ByVal dtrRiga As DataRow, ByRef dtt As DataTable) As Boolean
    Try
      dtt = OpenQuery("SELECT gu_magaz AS xx_maga, SUM(gu_quant) AS xx_quant FROM giacubic WHERE codditt = @p0 AND gu_codart = @p1 GROUP BY gu_magaz ORDER BY gu_magaz", strDittaCorrente, NTSCStr(dtrRiga("mp_codart")))
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Stock per warehouse and location for the row's article, lot code and job. The first SELECT's
  ''' aliases name the columns of the union.
  ''' </summary>
  Public Overridable Function TrovaEsistUbic(ByVal dtrRiga As DataRow, ByRef dtt As DataTable) As Boolean
    Dim strSQL As String
    Try
      'giacenza per ubicazione del lotto e della commessa della riga
      strSQL = "SELECT gu_magaz AS xx_maga, gu_ubicaz AS xx_ubicaz, gu_quant AS xx_quant FROM giacubic" & _
               " WHERE codditt = @p0 AND gu_codart = @p1 AND gu_codalflot = @p2 AND gu_commeca = @p3"
      'con ConsideraMovimentiInCorso conta anche quanto è già riscontrato sulle ricezioni non completate
      If bConsideraMovInCorso Then
        ' TRIM and IFNULL put open receipt rows on the same key the parameters use. For example, 5
        ' in stock at a location plus 3 counted there on an open receipt show as 8.
        strSQL &= " UNION ALL SELECT mp_magaz, TRIM(IFNULL(mp_ubicaz, '')), mp_quantriscr FROM movpic" & _
                  " INNER JOIN testpac ON testpac.codditt = movpic.codditt AND tp_idpick = mp_idpick" & _
                  " WHERE movpic.codditt = @p0 AND mp_codart = @p1 AND TRIM(IFNULL(mp_codalflot, '')) = @p2 AND IFNULL(mp_commeca, 0) = @p3" & _
                  " AND tp_stato <> 'C' AND mp_quantriscr > 0"
      End If
      dtt = OpenQuery("SELECT xx_maga, xx_ubicaz, SUM(xx_quant) AS xx_quant FROM (" & strSQL & ") GROUP BY xx_maga, xx_ubicaz ORDER BY xx_maga, xx_ubicaz", _
                      strDittaCorrente, NTSCStr(dtrRiga("mp_codart")), NTSCStr(dtrRiga("mp_codalflot")).Trim, NTSCInt(dtrRiga("mp_commeca")))
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Stores a new barcode with no size. A duplicate code fails in the database and is reported as
  ''' an error.
  ''' </summary>
  Public Overridable Function MemorizzaBC(ByVal strBarcode As String, ByVal strCodart As String, ByVal strUnmis As String, ByVal lFase As Integer) As Boolean
    Try
      Execute("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis, bc_fase, bc_tagl) VALUES (@p0, @p1, @p2, @p3, @p4, '')", strDittaCorrente, strBarcode, strCodart, strUnmis, lFase)
      Return True
    Catch ex As Exception
      Segnala(ex.Message)
      Return False
    End Try
  End Function
#End Region

#Region "Funzioni interne"
  ''' <summary>
  ''' Errors reach the client as a remote event. "SUONOERR" marks the ones that should sound, and
  ''' "ERRORE" is the default.
  ''' </summary>
  Private Sub Segnala(ByVal strMessaggio As String, Optional ByVal strTipo As String = "ERRORE")
    ThrowRemoteEvent(New NTSEventArgs(strTipo, strMessaggio))
  End Sub

  'il separatore GS (Ctrl+], che la casella non scrive) torna al suo posto nel testo: i tasti letti si contano dalla fine
  Private Function ConSeparatori(ByVal strTesto As String) As String
    ' Keys are walked from the last one, and each key that writes a character moves the position
    ' one to the left. Example: keys "§A§ControlKey§OemCloseBrackets§B§Enter" with text "AB" give
    ' "A", GS, "B". Index 0 is never examined, so the i - 1 lookup always stays in range.
    Dim strTasti() As String = strEAN128Barcode.Split("§"c)
    Dim lPos As Integer = strTesto.Length
    For i As Integer = strTasti.Length - 1 To 1 Step -1
      If lPos <= 0 Then Exit For
      Select Case strTasti(i)
        Case "", "Enter", "Return", "ShiftKey", "ControlKey", "Menu"
        Case "OemCloseBrackets", "Oem6"
          If strTasti(i - 1) = "ControlKey" Then strTesto = strTesto.Insert(lPos, Chr(29)) Else lPos -= 1
        Case Else
          lPos -= 1
      End Select
    Next
    Return strTesto
  End Function

  'le righe della ricezione che il filtro della griglia esclude entrano in griglia quando una lettura le cerca
  Private Sub AggiungiRigheEscluse(ByVal dttMov As DataTable, ByVal strCampo As String, ByVal strValore As String)
    ' Reads every row of the current receipt and imports those whose field matches and whose row
    ' number is not yet in the grid. Imported rows arrive Unchanged, because LeggiMovpic accepted
    ' them.
    For Each dtr As DataRow In LeggiMovpic(lIdPick, "T", 0).Select(strCampo & " = '" & strValore.Replace("'", "''") & "'")
      If dttMov.Select("mp_riga = " & NTSCInt(dtr("mp_riga"))).Length = 0 Then dttMov.ImportRow(dtr)
    Next
  End Sub

  Private Function TipiDoc() As String
    ' The list is pasted into the IN clauses of TrovaForn and TrovaDocu.
    Return "'L', 'M', 'N', 'Z'" & IIf(bAncheOrdForn, ", 'O'", "").ToString
  End Function

  Private Function ChiaviDoc(ByVal dtrEstremi As DataRow) As Object()
    ' The order matches @p0 to @p4 in every query keyed on a document: company, type, year,
    ' series, number.
    Return New Object() {strDittaCorrente, NTSCStr(dtrEstremi("tm_tipork")), NTSCInt(dtrEstremi("tm_anno")), NTSCStr(dtrEstremi("tm_serie")), NTSCInt(dtrEstremi("tm_numdoc"))}
  End Function

  Private Function TrovaIdPick(ByVal dtrEstremi As DataRow) As Integer
    ' Only a receipt that is not closed is found, so a completed document no longer has one.
    Return NTSCInt(ExecuteScalar("SELECT tp_idpick FROM testpac WHERE codditt = @p0 AND tp_mxtipork = @p1 AND tp_mxanno = @p2 AND tp_mxserie = @p3 AND tp_mxnumdoc = @p4 AND tp_stato <> 'C'", ChiaviDoc(dtrEstremi)))
  End Function

  Private Function NuovaUdC() As String
    ' Takes the highest numeric part among codes of length lUdC + 1 starting with "8", across
    ' receipt rows and document rows. With lUdC 8 and a highest of "800000041" the result is
    ' "800000042".
    Dim lUltima As Long = CLng(NTSCDec(ExecuteScalar("SELECT MAX(CAST(SUBSTR(xx_udc, 2) AS INTEGER)) FROM" & _
                                                      " (SELECT mp_idpall AS xx_udc FROM movpic WHERE codditt = @p0 UNION SELECT mm_idpall FROM movmag WHERE codditt = @p0)" & _
                                                      " WHERE LENGTH(xx_udc) = @p1 AND xx_udc LIKE '8%'", strDittaCorrente, lUdC + 1)))
    Return "8" & (lUltima + 1).ToString.PadLeft(lUdC, "0"c)
  End Function

  Private Function NumeroLotto(ByVal strCodart As String, ByVal strLotto As String) As Integer
    ' An empty code has no lot number.
    If strLotto = "" Then Return 0
    ' 0 means the code is not in analotti. Completa creates the lot in that case.
    Return NTSCInt(ExecuteScalar("SELECT alo_lotto FROM analotti WHERE codditt = @p0 AND alo_codart = @p1 AND alo_lottox = @p2", strDittaCorrente, strCodart, strLotto))
  End Function

  Private Function MatricolaUsata(ByVal strMatric As String) As Boolean
    ' Grid rows, including unsaved ones, are checked first. Then database rows of the same
    ' article, other than this exact row, in any receipt.
    Dim strCodart As String = NTSCStr(dtrCurrent("mp_codart"))
    For Each dtr As DataRow In dtrCurrent.Table.Rows
      If dtr IsNot dtrCurrent AndAlso NTSCStr(dtr("mp_codart")) = strCodart AndAlso NTSCStr(dtr("mp_matric")).Trim = strMatric Then Return True
    Next
    Return NTSCInt(ExecuteScalar("SELECT COUNT(*) FROM movpic WHERE codditt = @p0 AND mp_codart = @p1 AND TRIM(mp_matric) = @p2 AND NOT (mp_idpick = @p3 AND mp_riga = @p4)", _
                                 strDittaCorrente, strCodart, strMatric, dtrCurrent("mp_idpick"), dtrCurrent("mp_riga"))) > 0
  End Function

  Private Sub LeggiGestione(ByVal strCodart As String, ByRef bLotto As Boolean, ByRef bMatri As Boolean, ByRef bUbic As Boolean)
    Dim dttArt As DataTable = OpenQuery("SELECT ar_geslotti, ar_gesmatr, ar_gesubic FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDittaCorrente, strCodart)
    bLotto = False
    bMatri = False
    bUbic = False
    ' An unknown article manages nothing.
    If dttArt.Rows.Count = 0 Then Exit Sub
    bLotto = (NTSCStr(dttArt.Rows(0)("ar_geslotti")) = "S")
    bMatri = (NTSCStr(dttArt.Rows(0)("ar_gesmatr")) = "S")
    bUbic = (NTSCStr(dttArt.Rows(0)("ar_gesubic")) = "S")
  End Sub

  Private Function RigaCompleta(ByVal dtr As DataRow) As Boolean
    ' Complete by flag, or by a counted quantity above 0 that reaches the expected one. Expected 0
    ' with 0 counted is not complete.
    Return NTSCStr(dtr("mp_flcompl")) = "S" Or (NTSCDec(dtr("mp_quantriscr")) > 0 And NTSCDec(dtr("mp_quantriscr")) >= NTSCDec(dtr("mp_quant")))
  End Function

  Private Sub ColoraRiga(ByVal dtr As DataRow)
    'colore per stato: eccedente, completa, parziale, da ricevere
    If NTSCDec(dtr("mp_quantriscr")) > NTSCDec(dtr("mp_quant")) Then
      dtr("xx_status") = "Eccedente"
      dtr("backcolor_row") = Color.LightSalmon.ToArgb
    ElseIf NTSCStr(dtr("mp_flcompl")) = "S" Then
      dtr("xx_status") = "Completa"
      dtr("backcolor_row") = Color.LightGreen.ToArgb
    ElseIf NTSCDec(dtr("mp_quantriscr")) > 0 Then
      dtr("xx_status") = "Parziale"
      dtr("backcolor_row") = Color.Khaki.ToArgb
    Else
      dtr("xx_status") = "Da ricevere"
      dtr("backcolor_row") = Color.White.ToArgb
    End If
  End Sub

  'righe della ricezione per la griglia, col filtro T tutte, N non completate, S completate, R riscontrato 0, M riscontrato > 0
  Private Function LeggiMovpic(ByVal lId As Integer, ByVal strFiltro As String, ByVal lRiga As Integer) As DataTable
    ' lRiga 0 reads the whole filtered receipt in row order. Any other value reads only that row.
    ' The mm_magaz alias, descriptions and article locations come with each row for the grid.
    Dim dttRighe As DataTable
    Dim strSQL As String = "SELECT movpic.*, mp_magaz AS mm_magaz, ar_descr AS xx_descr, ar_ubicaz AS xx_ubic, ar_ubicst AS xx_ubicst FROM movpic" & _
                           " LEFT JOIN artico ON artico.codditt = movpic.codditt AND artico.ar_codart = movpic.mp_codart" & _
                           " WHERE movpic.codditt = @p0 AND mp_idpick = @p1"
    ' Other codes, such as "T", add no condition.
    Select Case strFiltro
      Case "N" : strSQL &= " AND mp_flcompl <> 'S'"
      Case "S" : strSQL &= " AND mp_flcompl = 'S'"
      Case "R" : strSQL &= " AND mp_quantriscr = 0"
      Case "M" : strSQL &= " AND mp_quantriscr > 0"
    End Select
    If lRiga <> 0 Then
      dttRighe = OpenQuery(strSQL & " AND mp_riga = @p2", strDittaCorrente, lId, lRiga)
    Else
      dttRighe = OpenQuery(strSQL & " ORDER BY mp_riga", strDittaCorrente, lId)
    End If
    ' Columns computed on the client, filled by ColoraRiga.
    dttRighe.Columns.Add("xx_status", GetType(String))
    dttRighe.Columns.Add("backcolor_row", GetType(Integer))
    For Each dtr As DataRow In dttRighe.Rows
      ColoraRiga(dtr)
    Next
    ' Accepting after colouring keeps every row Unchanged, so SalvaRicm does not write rows just
    ' because their colour was set.
    dttRighe.AcceptChanges()
    Return dttRighe
  End Function

  Private Sub InserisciRiga(ByVal dtr As DataRow)
    ' Writes every column from the grid row. It serves rows added by NuovaRiga and the new rows
    ' made by SpezzaRiga.
    Execute("INSERT INTO movpic (codditt, mp_idpick, mp_riga, mp_mxriga, mp_mxtipork, mp_mxanno, mp_mxserie, mp_mxnumdoc, mp_idpall, mp_codart, mp_unmis, mp_ump," & _
            " mp_colli, mp_quant, mp_colliriscr, mp_quantriscr, mp_flcompl, mp_fase, mp_commeca, mp_tctaglia, mp_lotto, mp_codalflot, mp_datscadlot, mp_matric, mp_note, mp_ubicaz, mp_magaz)" & _
            " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26)", _
            strDittaCorrente, dtr("mp_idpick"), dtr("mp_riga"), NTSCInt(dtr("mp_mxriga")), dtr("mp_mxtipork"), dtr("mp_mxanno"), dtr("mp_mxserie"), dtr("mp_mxnumdoc"), _
            NTSCStr(dtr("mp_idpall")), NTSCStr(dtr("mp_codart")), NTSCStr(dtr("mp_unmis")), NTSCStr(dtr("mp_ump")), NTSCDec(dtr("mp_colli")), NTSCDec(dtr("mp_quant")), _
            NTSCDec(dtr("mp_colliriscr")), NTSCDec(dtr("mp_quantriscr")), NTSCStr(dtr("mp_flcompl")), NTSCInt(dtr("mp_fase")), NTSCInt(dtr("mp_commeca")), _
            NTSCStr(dtr("mp_tctaglia")), NTSCInt(dtr("mp_lotto")), NTSCStr(dtr("mp_codalflot")), dtr("mp_datscadlot"), NTSCStr(dtr("mp_matric")), _
            NTSCStr(dtr("mp_note")), NTSCStr(dtr("mp_ubicaz")), NTSCInt(dtr("mp_magaz")))
  End Sub

  'riga per un articolo non presente nel documento (AggiungiArticoliNonPresenti): salvata con la ricezione
  Private Function NuovaRiga(ByVal dttMov As DataTable, ByVal strCodart As String, ByVal strTaglia As String, ByVal lFase As Integer) As DataRow
    ' Builds a row, in Added state, for an article the document lacks. It takes the document keys
    ' and warehouse from the receipt header, and the unit and descriptions from the article.
    Dim dtrNuova As DataRow = dttMov.NewRow
    Dim dttTesta As DataTable = OpenQuery("SELECT tp_mxtipork, tp_mxanno, tp_mxserie, tp_mxnumdoc, tm_magaz FROM testpac" & _
                                          " INNER JOIN testmag ON testmag.codditt = testpac.codditt AND tm_tipork = tp_mxtipork AND tm_anno = tp_mxanno AND tm_serie = tp_mxserie AND tm_numdoc = tp_mxnumdoc" & _
                                          " WHERE testpac.codditt = @p0 AND tp_idpick = @p1", strDittaCorrente, lIdPick)
    Dim dttArt As DataTable = OpenQuery("SELECT ar_descr, ar_unmis, ar_ubicaz, ar_ubicst FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDittaCorrente, strCodart)
    Dim lRiga As Integer = NTSCInt(ExecuteScalar("SELECT IFNULL(MAX(mp_riga), 0) FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1", strDittaCorrente, lIdPick))
    ' Unsaved rows are also counted. With a database highest of 12 and an unsaved row 13 the new
    ' row is 14.
    For Each dtr As DataRow In dttMov.Rows
      If NTSCInt(dtr("mp_riga")) > lRiga Then lRiga = NTSCInt(dtr("mp_riga"))
    Next
    dtrNuova("codditt") = strDittaCorrente
    dtrNuova("mp_idpick") = lIdPick
    dtrNuova("mp_riga") = lRiga + 1
    ' 0 links the row to no document row.
    dtrNuova("mp_mxriga") = 0
    dtrNuova("mp_mxtipork") = dttTesta.Rows(0)("tp_mxtipork")
    dtrNuova("mp_mxanno") = dttTesta.Rows(0)("tp_mxanno")
    dtrNuova("mp_mxserie") = dttTesta.Rows(0)("tp_mxserie")
    dtrNuova("mp_mxnumdoc") = dttTesta.Rows(0)("tp_mxnumdoc")
    dtrNuova("mp_idpall") = If(bGeneriche, "", NuovaUdC())
    dtrNuova("mp_codart") = strCodart
    dtrNuova("mp_unmis") = NTSCStr(dttArt.Rows(0)("ar_unmis"))
    dtrNuova("mp_ump") = ""
    dtrNuova("mp_colli") = 0
    ' Expected 0: any count above 0 makes SalvaRicm flag it 'S' and ColoraRiga show it as
    ' exceeding.
    dtrNuova("mp_quant") = 0
    dtrNuova("mp_colliriscr") = 0
    dtrNuova("mp_quantriscr") = 0
    dtrNuova("mp_flcompl") = "N"
    dtrNuova("mp_fase") = lFase
    dtrNuova("mp_commeca") = 0
    dtrNuova("mp_tctaglia") = strTaglia
    dtrNuova("mp_lotto") = 0
    dtrNuova("mp_codalflot") = ""
    dtrNuova("mp_matric") = ""
    dtrNuova("mp_note") = ""
    dtrNuova("mp_ubicaz") = ""
    dtrNuova("mp_magaz") = dttTesta.Rows(0)("tm_magaz")
    dtrNuova("mm_magaz") = dttTesta.Rows(0)("tm_magaz")
    dtrNuova("xx_descr") = dttArt.Rows(0)("ar_descr")
    dtrNuova("xx_ubic") = dttArt.Rows(0)("ar_ubicaz")
    dtrNuova("xx_ubicst") = dttArt.Rows(0)("ar_ubicst")
    ColoraRiga(dtrNuova)
    ' Added state makes SalvaRicm insert it through InserisciRiga.
    dttMov.Rows.Add(dtrNuova)
    Return dtrNuova
  End Function

  'spezza una riga: la nuova prende dQta (colli in proporzione), il riscontrato resta alla vecchia fino alla sua quantità
  Private Function SpezzaRiga(ByVal lId As Integer, ByVal lRiga As Integer, ByVal dQta As Decimal, ByRef lRigaNuova As Integer) As Boolean
    Dim dttRiga As DataTable
    Dim dtrVecchia As DataRow
    Dim dtrNuova As DataRow
    Dim dQuant, dColli, dRiscr, dColliRiscr, dRiscrNuova, dColliRiscrNuova As Decimal
    Try
      dttRiga = OpenQuery("SELECT * FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_riga = @p2", strDittaCorrente, lId, lRiga)
      dtrVecchia = dttRiga.Rows(0)
      dQuant = NTSCDec(dtrVecchia("mp_quant"))
      ' dQta must be below the expected quantity, so both rows keep some expected quantity. The
      ' message speaks of the counted quantity.
      If dQta >= dQuant Then
        Segnala(oApp.Tr(Me, 133801000000000014, "La quantità specificata è superiore o uguale a quella attualmente riscontrata"))
        Return False
      End If
      dColli = NTSCDec(dtrVecchia("mp_colli"))
      dRiscr = NTSCDec(dtrVecchia("mp_quantriscr"))
      dColliRiscr = NTSCDec(dtrVecchia("mp_colliriscr"))
      ' The old row keeps as much of the count as its remaining expected quantity allows. Only the
      ' surplus moves to the new row.
      dRiscrNuova = dRiscr - Math.Min(dRiscr, dQuant - dQta)
      ' Counted packages follow the counted quantity in proportion. A row with nothing counted
      ' moves no packages.
      dColliRiscrNuova = If(dRiscr <> 0, dColliRiscr * dRiscrNuova / dRiscr, 0)

      dtrNuova = dttRiga.NewRow
      dtrNuova.ItemArray = dtrVecchia.ItemArray
      ' The number comes from the database. For this reason Spezza and SpezzaDaRiga save the grid
      ' first, and SalvaRicm splits only after its commit.
      lRigaNuova = NTSCInt(ExecuteScalar("SELECT MAX(mp_riga) FROM movpic WHERE codditt = @p0 AND mp_idpick = @p1", strDittaCorrente, lId)) + 1
      dtrNuova("mp_riga") = lRigaNuova
      dtrNuova("mp_quant") = dQta
      dtrNuova("mp_colli") = dColli * dQta / dQuant
      dtrNuova("mp_quantriscr") = dRiscrNuova
      dtrNuova("mp_colliriscr") = dColliRiscrNuova
      dtrNuova("mp_flcompl") = IIf(dRiscrNuova > 0 And dRiscrNuova >= dQta, "S", "N")
      'la parte spezzata di una UdC va su una UdC nuova (con le etichette generiche se ne assegna una)
      If NTSCStr(dtrVecchia("mp_idpall")).Trim <> "" Then dtrNuova("mp_idpall") = If(bGeneriche, "", NuovaUdC())

      ' Reads happen before the transaction. Only the update of the old row and the insert of the
      ' new one are atomic.
      BeginTrans()
      Execute("UPDATE movpic SET mp_quant = @p3, mp_colli = @p4, mp_quantriscr = @p5, mp_colliriscr = @p6, mp_flcompl = @p7 WHERE codditt = @p0 AND mp_idpick = @p1 AND mp_riga = @p2", _
              strDittaCorrente, lId, lRiga, dQuant - dQta, dColli - NTSCDec(dtrNuova("mp_colli")), dRiscr - dRiscrNuova, dColliRiscr - dColliRiscrNuova, _
              IIf(dRiscr - dRiscrNuova > 0 And dRiscr - dRiscrNuova >= dQuant - dQta, "S", "N"))
      InserisciRiga(dtrNuova)
      CommitTrans()
      Return True
    Catch ex As Exception
      RollbackTrans()
      Segnala(ex.Message)
      Return False
    End Try
  End Function
#End Region

End Class
