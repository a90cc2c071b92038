Imports SytaVan.CLN__STD
Imports SytaVan.CLN_SQL
Imports SytaVan.CLE__APP


Partial Public Class FRMRMRICM
  Inherits FRM__CHIL
  '---------------------------------------------------------------------------------------
  'pubbliche
  '---------------------------------------------------------------------------------------
  '---------------------------------------------------------------------------------------

  Public Overridable Sub cmdCompleta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompleta.Click
    ' Asks oCleRicm.Riscontro to fill dtbRisc for the document whose key is in dtrEstremi, binds
    ' the result to grRisc and then switches to the "risc" panel. cmdConfApri_Click below is where
    ' dtrEstremi gets that key.
    Dim dtbRisc As New DataTable
    Dim bsrRisc As New BindingSource

    Try

      ' A False result ends the handler quietly, so the grid and the visible panel stay as they
      ' were.
      If oCleRicm.Riscontro(dtrEstremi, dtbRisc) = False Then Exit Sub

      bsrRisc.DataSource = dtbRisc
      ' AcceptChanges marks every loaded row as unchanged, so the grid starts with no pending
      ' edits.
      dtbRisc.AcceptChanges()
      grRisc.DataSource = bsrRisc

      ' Column widths are fitted only after binding, because BestFitColumns measures the bound
      ' data.
      If ckBestfit.Checked Then Me.grvRisc.BestFitColumns()

      PannelloVisibile("risc")

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

  ''' <summary>
  ''' Associates a new barcode with an article through a chain of prompts: barcode, article code,
  ''' phase (when the article uses phases) and unit of measure. Any empty or invalid answer stops
  ''' with a message, and MemorizzaBC is reached only after every check has passed.
  ''' </summary>
  Public Overridable Sub cmdMembc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMembc.Click
    Dim strBarcode As String = ""
    Dim strCodart As String = ""
    ' Starts at "0", so an article whose ar_gesfasi is not "S" is saved with phase 0.
    Dim strFase As String = "0"
    Dim dtbArt As New DataTable
    Dim strUnmis As String = ""

    Try

      strBarcode = oApp.InputBoxNew(oApp.Tr(Me, 128806478243437500, "Inserire il barcode"), "")

      If strBarcode = "" Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128807153347967889, "Operazione annullata"))
        Exit Sub
      End If

      'verifico che il barcode non sia già memorizzato
      If oMenu.ValCodiceDb(strBarcode, DittaCorrente, "BARCODE", "S", strCodart, Nothing, "", "", "") = True Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128806492679531250, "Barcode già assegnato all'articolo '|" + CStrSQL(strCodart) + "|'"))
        Exit Sub
      End If

      strCodart = oApp.InputBoxNew(oApp.Tr(Me, 128807146454374139, "Inserire il codice articolo"), "")
      If strCodart = "" Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128807152855936639, "Operazione annullata"))
        Exit Sub
      End If

      ' For "ARTICO", a successful lookup fills dtbArt with the article; its first row then
      ' supplies the phase flag and the allowed units.
      If oMenu.ValCodiceDb(strCodart, DittaCorrente, "ARTICO", "S", "", dtbArt, "", "", "") = False Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128806527761250000, "Codice articolo inesistente"))
        Exit Sub
      End If

      With dtbArt.Rows(0)
        ' The phase is asked for only when ar_gesfasi is "S"; the answer is turned into an integer
        ' by NTSCInt when saving.
        If NTSCStr(.Item("ar_gesfasi")) = "S" Then
          strFase = oApp.InputBoxNew(oApp.Tr(Me, 128807146525467889, "Indicare il numero della fase"), "0")
          If Not IsNumeric(strFase) Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128806529419843750, "Numero non valido"))
            Exit Sub
          End If
        End If

        ' The list of choices always starts with ar_unmis and adds ar_unmis2 and ar_confez2 only
        ' when they are non-empty. For example, with "PZ", "" and "CF" the prompt reads "PZ, CF"
        ' and the default answer is "PZ".
        strUnmis = oApp.InputBoxNew(oApp.Tr(Me, 128807146376874139, "Specificare l'unità di misura (possibili scelte: |" + NTSCStr(.Item("ar_unmis")) + NTSCStr(IIf(NTSCStr(.Item("ar_unmis2")) <> "", ", " + NTSCStr(.Item("ar_unmis2")), "")) + NTSCStr(IIf(NTSCStr(.Item("ar_confez2")) <> "", ", " + NTSCStr(.Item("ar_confez2")), "")) + "|)"), NTSCStr(.Item("ar_unmis")))

        If strUnmis = "" Then
          oApp.MsgBoxErr(oApp.Tr(Me, 128807152574842889, "Operazione annullata"))
          Exit Sub
        End If

        ' The answer must equal one of the three unit columns. An empty ar_unmis2 or ar_confez2
        ' can never match here, because an empty answer has already exited above.
        If strUnmis <> NTSCStr(.Item("ar_unmis")) And strUnmis <> NTSCStr(.Item("ar_unmis2")) And strUnmis <> NTSCStr(.Item("ar_confez2")) Then
          oApp.MsgBoxErr(oApp.Tr(Me, 128807152039217889, "L'unità di misura specificata non è associata all'articolo"))
          Exit Sub
        End If

      End With

      ' A False result from MemorizzaBC exits without the confirmation message.
      If oCleRicm.MemorizzaBC(strBarcode, strCodart, strUnmis, NTSCInt(strFase)) = False Then
        Exit Sub
      End If

      oApp.MsgBoxInfo(oApp.Tr(Me, 128807181592186639, "Barcode salvato correttamente"))

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub


  ''' <summary>
  ''' Prints the "Riscontro" report for the open document: it builds a selection formula on movpic
  ''' from the current company and the key in dtrEstremi, then runs every report job that
  ''' ReportPEInit returns.
  ''' </summary>
  Public Overridable Sub cmdStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
    Dim objVetRpt As Object
    Dim intCiclo As Integer
    Dim strFormula As String

    Try

      ' The year and document number are written as unquoted numbers, while the company, tipork
      ' and serie are quoted text. The tm_ values go through NTSCInt/NTSCStr because
      ' cmdConfApri_Click stores them in String columns.
      strFormula = "{movpic.codditt} = '" + DittaCorrente + "' AND {movpic.mp_mxanno} = " + CStr(NTSCInt(dtrEstremi.Item("tm_anno"))) + " AND {movpic.mp_mxtipork} = '" + NTSCStr(dtrEstremi.Item("tm_tipork")) + "' AND {movpic.mp_mxserie} = '" + NTSCStr(dtrEstremi.Item("tm_serie")) + "' AND {movpic.mp_mxnumdoc} = " + CStr(NTSCInt(dtrEstremi.Item("tm_numdoc")))

      ' Prints on the last printer used, without asking the user to choose one; the two flags are
      ' set back after the loop.
      oMenu.ReportUseLastPrinter = True
      oMenu.ReportSetprinter = False
      ' A result of Nothing means there is nothing to print, so the handler stops.
      objVetRpt = oMenu.ReportPEInit(oApp.Ditta, Me, "BNRMRICM", "Reports1", " ", 0, 1, "BSRMRICM.RPT", False, "Riscontro", False)
      If objVetRpt Is Nothing Then Exit Sub
      ' Each column of the two-dimensional result is one report job: row 0 holds the job number
      ' passed to PESetSelectionFormula and ReportPEVai, and row 2 holds the formula text that
      ' CrpeResolveFormula combines with strFormula.
      For intCiclo = LBound(objVetRpt, 2) To UBound(objVetRpt, 2)
        oMenu.PESetSelectionFormula(NTSCInt(objVetRpt(0, intCiclo)), CrpeResolveFormula(Me, NTSCStr(objVetRpt(2, intCiclo)), strFormula))
        oMenu.ReportPEVai(NTSCInt(objVetRpt(0, intCiclo)))
      Next

      oMenu.ReportSetprinter = True
      oMenu.ReportUseLastPrinter = False

    Catch ex As Exception

      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

    End Try
  End Sub


  ''' <summary>
  ''' This handler and the next three move the focus of grInfo's view up, down, left and right.
  ''' </summary>
  Public Overridable Sub cmdSuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuInfo.Click
    Try
      grvInfo.MovePrev()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdGiuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiuInfo.Click
    Try
      grvInfo.MoveNext()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdSxInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSxInfo.Click
    Try
      grvInfo.NTSMovePreviousColunn()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdDxInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDxInfo.Click
    Try
      grvInfo.NTSMoveNextColunn()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Lists the barcodes of the article in the focused grvRicm row. The three info buttons (barcode,
  ''' stock, locations) share grInfo and differ in which xx_ columns are visible, which label turns
  ''' green and which letter goes into strTipoInfo.
  ''' </summary>
  Public Overridable Sub cmdBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBarcode.Click
    Dim dtbInfo As New DataTable
    Dim bsrInfo As New BindingSource

    Try

      ' With no focused row in grvRicm there is no article to look up, so nothing changes.
      If grvRicm.NTSGetCurrentDataRow Is Nothing Then Exit Sub

      lbArticolo.Text = NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_codart")) + " " + NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_tctaglia"))

      If oCleRicm.TrovaBC(NTSCStr(grvRicm.NTSGetCurrentDataRow().Item("mp_codart")), dtbInfo) = False Then Exit Sub

      xx_ubicaz.Visible = False
      xx_maga.Visible = False
      xx_quant.Visible = False
      xx_barcode.Visible = True

      bsrInfo.DataSource = dtbInfo
      dtbInfo.AcceptChanges()
      ' When mp_tctaglia is not blank, the BindingSource filter keeps only the rows whose bc_tagl
      ' equals it, and CStrSQL supplies the quoted literal for the filter expression.
      If NTSCStr(grvRicm.NTSGetCurrentDataRow().Item("mp_tctaglia")).Trim <> "" Then
        bsrInfo.Filter = "bc_tagl = " + CStrSQL(grvRicm.NTSGetCurrentDataRow().Item("mp_tctaglia"))
      End If
      grInfo.DataSource = bsrInfo

      lbEsiart.BackColor = System.Drawing.Color.Transparent
      lbUbiart.BackColor = System.Drawing.Color.Transparent
      lbBarcode.BackColor = System.Drawing.Color.Green

      ' Records which info view is showing: "B" for barcodes, "A" for stock, "U" for locations.
      strTipoInfo = "B"

      If ckBestfit.Checked Then Me.grvInfo.BestFitColumns()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

  ''' <summary>
  ''' Shows stock for the focused grvRicm row. TrovaEsistArt receives the whole row rather than just
  ''' the article code.
  ''' </summary>
  Public Overridable Sub cmdEsistenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsistenza.Click
    Dim dtbInfo As New DataTable
    Dim bsrInfo As New BindingSource

    Try

      If grvRicm.NTSGetCurrentDataRow Is Nothing Then Exit Sub

      lbArticolo.Text = NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_codart")) + " " + NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_tctaglia"))

      If oCleRicm.TrovaEsistArt(grvRicm.NTSGetCurrentDataRow(), dtbInfo) = False Then Exit Sub

      xx_ubicaz.Visible = False
      xx_barcode.Visible = False
      xx_maga.Visible = True
      xx_quant.Visible = True

      bsrInfo.DataSource = dtbInfo
      dtbInfo.AcceptChanges()
      grInfo.DataSource = bsrInfo

      lbEsiart.BackColor = System.Drawing.Color.Green
      lbUbiart.BackColor = System.Drawing.Color.Transparent
      lbBarcode.BackColor = System.Drawing.Color.Transparent

      strTipoInfo = "A"

      If ckBestfit.Checked Then Me.grvInfo.BestFitColumns()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub


  ''' <summary>
  ''' Shows stock by location for the focused row. The header label also gets the lot code when
  ''' mp_lotto is non-zero and the mp_commeca number when that is non-zero.
  ''' </summary>
  Public Overridable Sub cmdEsisubic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsisubic.Click
    Dim dtbInfo As New DataTable
    Dim bsrInfo As New BindingSource

    Try

      If grvRicm.NTSGetCurrentDataRow Is Nothing Then Exit Sub

      lbArticolo.Text = NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_codart")) + " " + NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_tctaglia"))

      If NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_lotto")) <> 0 Then
        lbArticolo.Text += oApp.Tr(Me, 129192500918660364, " Lotto: ") + NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_codalflot"))
      End If

      If NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_commeca")) <> 0 Then
        lbArticolo.Text += oApp.Tr(Me, 129192501981785364, " Comm: ") + CStr(NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_commeca")))
      End If

      ' This lookup also receives the whole row, so it has access to the lot and mp_commeca values
      ' shown in the label.
      If oCleRicm.TrovaEsistUbic(grvRicm.NTSGetCurrentDataRow(), dtbInfo) = False Then Exit Sub

      xx_barcode.Visible = False
      xx_maga.Visible = True
      xx_quant.Visible = True
      xx_ubicaz.Visible = True

      bsrInfo.DataSource = dtbInfo
      dtbInfo.AcceptChanges()
      grInfo.DataSource = bsrInfo

      lbEsiart.BackColor = System.Drawing.Color.Transparent
      lbUbiart.BackColor = System.Drawing.Color.Green
      lbBarcode.BackColor = System.Drawing.Color.Transparent

      strTipoInfo = "U"

      If ckBestfit.Checked Then Me.grvInfo.BestFitColumns()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

  ''' <summary>
  ''' Goes back to the "ricm" panel and then explicitly hides and disables pnMenu while showing and
  ''' enabling pnInfo.
  ''' </summary>
  Public Overridable Sub cmdAnnullaInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnullaInfo.Click
    Try
      PannelloVisibile("ricm")
      pnMenu.Visible = False
      pnMenu.Enabled = False
      pnInfo.Visible = True
      pnInfo.Enabled = True
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Cancelling from the open-document list returns to the initial panel.
  ''' </summary>
  Public Overridable Sub cmdAnnullaApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnullaApri.Click
    Try
      PannelloVisibile("iniz")
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Opens the document focused in grvApri. It first reloads the open-document list through
  ''' ApriListaPick and proceeds only if the chosen document is still there; otherwise it tells the
  ''' user and refreshes the list with Apri.
  ''' </summary>
  Public Overridable Sub cmdConfApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfApri.Click
    Dim drwDoc As DataRow
    Dim dtbDoc As New DataTable

    Try

      ' Or evaluates both sides. A negative FocusedRowHandle means no data row has the focus.
      If Me.grvApri.DataSource Is Nothing Or Me.grvApri.FocusedRowHandle < 0 Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128801370170877500, "Prima selezionare un documento"))
        Exit Sub
      End If

      drwDoc = Me.grvApri.NTSGetCurrentDataRow

      ' dtbDoc receives the reloaded list, which the Select below searches by numdoc, serie,
      ' tipork and anno.
      If oCleRicm.ApriListaPick(True, dtbDoc) = False Then Exit Sub

      'controllo che il documento sia ancora disponibile 
      If (dtbDoc.Select("tp_mxnumdoc = " + CStr(NTSCInt(drwDoc.Item("tp_mxnumdoc"))) + " AND tp_mxserie = '" + NTSCStr(drwDoc.Item("tp_mxserie")) + "' AND tp_mxtipork = '" + NTSCStr(drwDoc.Item("tp_mxtipork")) + "' AND tp_mxanno = " + CStr(NTSCInt(drwDoc.Item("tp_mxanno")))).Length = 0) Then
        ' No match on all four key fields means the document is no longer in the list.
        oApp.MsgBoxInfo(oApp.Tr(Me, 128970621811718750, "Il documento è stato preso in carico da un altro operatore"))
        Me.Apri()
        Exit Sub
      End If

      ' Columns.Add with only a name creates String columns, so the key values are stored as text;
      ' that is why readers convert them with NTSCInt or NTSCStr.
      dtbDoc.Columns.Add("tm_anno")
      dtbDoc.Columns.Add("tm_numdoc")
      dtbDoc.Columns.Add("tm_datdoc")
      dtbDoc.Columns.Add("tm_serie")
      dtbDoc.Columns.Add("tm_tipork")
      dtbDoc.Rows.Add()
      dtbDoc.Rows(0).Item("tm_anno") = drwDoc.Item("tp_mxanno")
      dtbDoc.Rows(0).Item("tm_numdoc") = drwDoc.Item("tp_mxnumdoc")
      dtbDoc.Rows(0).Item("tm_serie") = drwDoc.Item("tp_mxserie")
      dtbDoc.Rows(0).Item("tm_datdoc") = drwDoc.Item("tp_datdoc")
      dtbDoc.Rows(0).Item("tm_tipork") = drwDoc.Item("tp_mxtipork")

      ' From here on, dtrEstremi is the document key that cmdCompleta_Click and cmdStampa_Click
      ' read as tm_anno, tm_tipork, tm_serie and tm_numdoc.
      dtrEstremi = dtbDoc.Rows(0)

      ' Runs only after dtrEstremi is set, so both calls see the newly opened document.
      Me.ApriRicm()
      Me.CaricaCombo()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdSuApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuApri.Click
    Try
      Me.grvApri.MovePrev()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdGiuApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiuApri.Click
    Try
      Me.grvApri.MoveNext()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdSxApri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSxApri.Click
    Try
      Me.grvApri.NTSMovePreviousColunn()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdDxApri_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDxApri.Click
    Try
      Me.grvApri.NTSMoveNextColunn()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Any change of this checkbox, on or off, reloads the open-document list through Apri.
  ''' </summary>
  Public Overridable Sub ckTuttiOp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTuttiOp.CheckedChanged
    Try
      Apri()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub


  ''' <summary>
  ''' Behaves like cmdAnnullaApri_Click and returns to the "iniz" panel.
  ''' </summary>
  Public Overridable Sub cmdAnnullaUdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnullaUdC.Click
    Try
      PannelloVisibile("iniz")
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

End Class
