' Handles the barcode-driven goods-receipt screen: a load-unit (UdC) scan finds a document or
' order, and a confirm button creates or reopens its receipt. Item scans in edBarcode then pick a
' MOVPIC row in dsRicm through oCleRicm. ProssimaRichiesta moves the operator through the lot,
' expiry, serial and phase panels, and each cancel button reverts MOVPIC. Scanned keystrokes
' collect in oCleRicm.strEAN128Barcode, and that buffer is emptied after each completed read. The
' check-completion handler saves the receipt and then completes it with dtrEstremi, the document
' keys set at confirmation.
Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

#Region "Dichiarazioni"
#End Region

#Region "Controlli Automatici XT"
#End Region

#Region "Eventi"
    'Conferma documento UdC
    Public Overridable Sub cmdConfermaUdC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfermaUdC.Click
        ' The document's keys under tm_* names, rebuilt from the row the load-unit scan found in
        ' dttEstremiTmp.
        Dim dttEstremi As New DataTable
        Try
            ' The label is reset to the no-document message before every UdC lookup and is only
            ' overwritten when the lookup succeeds, so this guard blocks confirmation until a
            ' valid UdC has been read.
            If lbEstremiTmp.Text = strNessunDocSelMess Then Exit Sub

            ' The columns are added without a type, so they are String columns and every copied
            ' value, the date included, is held as text.
            dttEstremi.Columns.Add("tm_anno")
            dttEstremi.Columns.Add("tm_numdoc")
            dttEstremi.Columns.Add("tm_datdoc")
            dttEstremi.Columns.Add("tm_serie")
            dttEstremi.Columns.Add("tm_tipork")
            dttEstremi.Rows.Add()
            ' The mp_mx* fields of the scanned row are renamed to tm_* keys; only tm_datdoc keeps
            ' its source name.
            dttEstremi.Rows(0).Item("tm_anno") = Me.dttEstremiTmp.Rows(0).Item("mp_mxanno")
            dttEstremi.Rows(0).Item("tm_numdoc") = Me.dttEstremiTmp.Rows(0).Item("mp_mxnumdoc")
            dttEstremi.Rows(0).Item("tm_serie") = Me.dttEstremiTmp.Rows(0).Item("mp_mxserie")
            dttEstremi.Rows(0).Item("tm_datdoc") = Me.dttEstremiTmp.Rows(0).Item("tm_datdoc")
            dttEstremi.Rows(0).Item("tm_tipork") = Me.dttEstremiTmp.Rows(0).Item("mp_mxtipork")

            ' dtrEstremi is the shared document key that cmdConfrisc_Click later passes to
            ' oCleRicm.Completa, so it is set before the receipt is opened.
            dtrEstremi = dttEstremi.Rows(0)

            ' tm_vistato "E" starts a new receipt and "P" reopens an existing one; any other value
            ' leaves the screen unchanged. The same "E" test picks the "start" or "open" wording
            ' in edBarcodeUdc_KeyDown.
            If NTSCStr(Me.dttEstremiTmp.Rows(0).Item("tm_vistato")) = "E" Then
                'Nuovo documento
                If Not NuovoRicm() Then Exit Sub
            ElseIf NTSCStr(Me.dttEstremiTmp.Rows(0).Item("tm_vistato")) = "P" Then
                'Apri movimento
                If Not ApriRicm() Then Exit Sub
            Else
                Exit Sub
            End If
            ' Combos are loaded and the receipt panel shown only after NuovoRicm or ApriRicm
            ' succeeded.
            CaricaCombo()

            PannelloVisibile("ricm")

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Barcode UdC: tasto X su TextBox
    Public Overridable Sub cmdXUdC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXUdC.Click
        Try
            'Cancello il contenuto della TextBox
            Me.edBarcodeUdc.Text = ""
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Barcode UdC: passaggio della richiesta all'edBarcode
    Public Overridable Sub edBarcodeUdc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edBarcodeUdc.KeyDown
        Dim strRagioneSoc As String = ""

        Dim strIniziaOrdine As String, strIniziaDoc As String, strApriDoc As String, strApriOrdine As String, strDocRicevuto As String, strRiferimento As String, strOrdineN As String, strDelOrdine As String, strDocumentoN As String, strDelDoc As String

        Try
            If e.KeyCode = Keys.Enter Then

                'Se il barcode è valido allora visualizzo i dati nella Label
                If Me.edBarcodeUdc.Text.Trim = "" Then Exit Sub

                ' Cleared first, so a failed or rejected scan leaves nothing that
                ' cmdConfermaUdC_Click could confirm.
                Me.lbEstremiTmp.Text = strNessunDocSelMess

                'Verifico che il barcode sia inserito nella posizione giusta
                If Not (Me.edBarcodeUdc.Text.Substring(0, 1) = "8") Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128801973110137500, "Barcode non valido"))
                    Me.edBarcodeUdc.Text = ""
                    Exit Sub
                End If

                ' On success dttEstremiTmp holds the found row; its row 0 is read below for the
                ' prompt and again in cmdConfermaUdC_Click.
                If Not oCleRicm.TrovaDaUdC(Me.edBarcodeUdc.Text, dttEstremiTmp) Then
                    Exit Sub
                Else

                    Me.edBarcodeUdc.Text = ""

                    With dttEstremiTmp.Rows(0)
                        'Carica la ragione sociale dell'ordine
                        oMenu.ValCodiceDb(NTSCStr(.Item("tm_conto")), DittaCorrente, "ANAGRA", "N", strRagioneSoc, Nothing)

                        ' A nonzero tm_numpar makes the prompt describe an order: number, alpha
                        ' suffix when not blank, order date, company, received document number
                        ' and, if present, the reference. Otherwise it describes the document with
                        ' its number, optional series and document date.
                        If NTSCInt(.Item("tm_numpar")) <> 0 Then
                            strIniziaOrdine = oApp.Tr(Me, 129122486049475059, "Iniziare la ricezione per ")
                            strApriOrdine = oApp.Tr(Me, 129122486186679241, "Aprire ")
                            strOrdineN = oApp.Tr(Me, 129122486377483690, "l'ordine n° ")
                            strDelOrdine = oApp.Tr(Me, 129122486467182096, "del |" & NTSCDate(.Item("tm_datpar")).ToShortDateString & "|" & vbCrLf & "di |" & strRagioneSoc & "|?")
                            strDocRicevuto = oApp.Tr(Me, 129122486552973777, "(dal doc. ricevuto: |" & NTSCStr(.Item("mp_mxnumdoc")) & "|)")
                            strRiferimento = oApp.Tr(Me, 130421167818477291, "(Rif. |" & NTSCStr(.Item("tm_riferim")) & "|)")
                            Me.lbEstremiTmp.Text = NTSCStr(IIf(NTSCStr(.Item("tm_vistato")) = "E", strIniziaOrdine, strApriOrdine)) & vbCrLf & strOrdineN & NTSCInt(.Item("tm_numpar")) & NTSCStr(IIf(NTSCStr(.Item("tm_alfpar")).Trim <> "", " / " & NTSCStr(.Item("tm_alfpar")), "")) & vbCrLf & strDelOrdine & vbCrLf & strDocRicevuto & vbCrLf & NTSCStr(IIf(NTSCStr(.Item("tm_riferim")) <> "", strRiferimento, ""))
                        Else
                            strIniziaDoc = oApp.Tr(Me, 129122487699988237, "Iniziare la ricezione del ")
                            strApriDoc = oApp.Tr(Me, 129122487713739909, "Aprire il ")
                            strDocumentoN = oApp.Tr(Me, 129122487677641770, "documento n° ")
                            strDelDoc = oApp.Tr(Me, 129122487688893138, "del |" & NTSCDate(.Item("tm_datdoc")).ToShortDateString & "|" & vbCrLf & "di |" & strRagioneSoc & "|?")
                            Me.lbEstremiTmp.Text = NTSCStr(IIf(NTSCStr(.Item("tm_vistato")) = "E", strIniziaDoc, strApriDoc)) & vbCrLf & strDocumentoN & NTSCInt(.Item("mp_mxnumdoc")) & NTSCStr(IIf(NTSCStr(.Item("mp_mxserie")).Trim <> "", " / " & NTSCStr(.Item("mp_mxserie")), "")) & vbCrLf & strDelDoc & vbCrLf
                        End If
                    End With
                    Me.edBarcodeUdc.Text = ""

                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Barcode UdC: mette il focus sulla TextBox
    Public Overridable Sub edBarcodeUdc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edBarcodeUdc.Leave
        Try
            ' Focus returns to the UdC field whenever it is left, so scanner input keeps landing
            ' there.
            Me.edBarcodeUdc.Focus()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Barcode: richiamo il controllo
    Public Overridable Sub edBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edBarcode.KeyDown
        Try
            ' The red error colour is only set in edBarcode_Leave; each new key clears it.
            Me.lbBCColor.BackColor = System.Drawing.Color.Transparent
            If Not IsBis() Then
                ' Each key code is appended with a "§" separator to build the raw scan; in IsBis
                ' mode nothing is buffered and Enter is replayed from edBarcode_Validated.
                oCleRicm.strEAN128Barcode &= e.KeyCode.ToString & "§"
            End If
            If e.KeyCode = Keys.Enter Then
                ' Tells edBarcode_Leave that the next loss of focus follows an Enter and must be
                ' handled.
                bKeyEnterRicm = True
                strUdC = ""

                ' TestBarcode gets dsRicm, the lot, serial and location flags and strUdC, emptied
                ' just above. On failure the error flag is set, the field and the key buffer are
                ' cleared, and no further prompt is shown.
                If Not oCleRicm.TestBarcode(Me.edBarcode.Text, dsRicm, bLotto, bMatri, bUbic, strUdC) Then
                    bRicmErrore = True
                    SuonoErrore()
                    Me.edBarcode.Text = ""
                    oCleRicm.strEAN128Barcode = ""
                    Exit Sub
                Else
                    Me.edBarcode.Text = ""
                    oCleRicm.strEAN128Barcode = ""
                    ' The grid focus follows oCleRicm.dtrCurrent, found by its index in the MOVPIC
                    ' table.
                    grvRicm.FocusedRowHandle = dsRicm.Tables("MOVPIC").Rows.IndexOf(oCleRicm.dtrCurrent)
                End If

                'Valori di default di lotto e matricola
                If Not oCleRicm.CercaMaga(NTSCStr(grvRicm.NTSGetCurrentDataRow.Item("mp_idpall")), lLottoDef, strLottoDef, strMatriDef, dttFase, lFase, bUbic) Then Exit Sub
                ' CercaMaga was given the focused row's mp_idpall along with the default lot,
                ' serial and phase fields; strLottoDef is later tested in edLotto_KeyDown.
                ProssimaRichiesta()
                If ckBestfit.Checked Then grvRicm.BestFitColumns()
            End If

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    ''' <summary>
    ''' In IsBis mode validation replays an Enter, so the read goes through the same path as a
    ''' keyboard Enter.
    ''' </summary>
    Public Overridable Sub edBarcode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edBarcode.Validated
        Try
            If IsBis Then
                Me.edBarcode_KeyDown(Me.edBarcode, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    '--- Gestione dell'errore nella lettura del ricevimento
    'Barcode: mette il focus sulla TextBox
    Public Overridable Sub edBarcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edBarcode.Leave
        Try
            ' Acts only once after an Enter: focus is kept on the field, red is shown if that read
            ' failed, and both flags are reset so a later leave without Enter does nothing.
            If bKeyEnterRicm Then
                Me.edBarcode.Focus()
                bKeyEnterRicm = False
                If bRicmErrore Then Me.lbBCColor.BackColor = System.Drawing.Color.Red
                bRicmErrore = False
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub


    'Lotto e scadenza 
    Public Overridable Sub edLotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edLotto.KeyDown
        Dim dtt As New DataTable
        Dim bDtScad As Boolean = False

        Try
            ' Every key, Enter included, is buffered before the Enter test, so the buffer holds
            ' the complete scan when parsing starts.
            oCleRicm.strEAN128Barcode &= e.KeyCode.ToString & "§"
            If e.KeyCode <> Keys.Enter Then Exit Sub

            ' With no default lot the code is read from the field; with a default lot the row only
            ' gets a single space as lot code.
            If strLottoDef = "" Then

                'controllo della lunghezza
                If Me.edLotto.Text = "" Then Exit Sub

                Dim strArt As String = ""
                ' An EAN-128 read must yield a lot, otherwise the field is cleared and the panel
                ' stays open; the expiry is optional and marks bDtScad.
                If oCleRicm.TrovaArticoloEAN128(Me.edLotto.Text, strArt) Then
                    oCleRicm.strEAN128Barcode = ""

                    If oCleRicm.strEAN128Lotto <> "" Then
                        oCleRicm.dtrCurrent.Item("mp_codalflot") = oCleRicm.strEAN128Lotto
                    Else
                        Me.edLotto.Text = ""
                        Exit Sub
                    End If

                    If oCleRicm.strEAN128DtScad <> "" Then
                        oCleRicm.dtrCurrent.Item("mp_datscadlot") = oCleRicm.strEAN128DtScad
                        bDtScad = True
                    End If
                Else

                    oCleRicm.strEAN128Barcode = ""
                    ' A plain lot code may have at most 50 characters: 51 characters clear the
                    ' field and leave the panel open.
                    If Me.edLotto.Text.Length > 50 Then
                        'controllo della lunghezza
                        Me.edLotto.Text = ""
                        Exit Sub
                    Else
                        oCleRicm.dtrCurrent.Item("mp_codalflot") = Me.edLotto.Text
                    End If
                End If

                'Verifica presenza del lotto nel lotto in arrivo
                If Not oCleRicm.CercaLotto(NTSCStr(oCleRicm.dtrCurrent.Item("mp_codart")), NTSCStr(oCleRicm.dtrCurrent.Item("mp_codalflot")), dtt) Then Exit Sub
                ' If the lot already exists for the article, its stored code and expiry replace
                ' the row's values, even an expiry taken from EAN-128.
                If dtt.Rows.Count > 0 Then
                    oCleRicm.dtrCurrent.Item("mp_codalflot") = dtt.Rows(0).Item("alo_lottox")
                    oCleRicm.dtrCurrent.Item("mp_datscadlot") = dtt.Rows(0).Item("alo_dtscad")
                End If

            Else
                'Lotto di default
                oCleRicm.dtrCurrent.Item("mp_codalflot") = Chr(32)
            End If
            ' The buffer is emptied on every path that reaches here, so the next scan starts
            ' fresh.
            oCleRicm.strEAN128Barcode = ""

            ' The expiry panel is requested only when expiries are tracked, no existing lot was
            ' found and EAN-128 gave no date. Example: plain lot "ABC", CercaLotto finds no rows,
            ' bScad True, so ProssimaRichiesta("scad") runs. With a default lot dtt stays empty,
            ' so the expiry is always asked when bScad is set.
            If bScad And dtt.Rows.Count = 0 And Not bDtScad Then
                ProssimaRichiesta("scad")
            Else
                ProssimaRichiesta()
            End If
            If Me.ckBestfit.Checked Then grvRicm.BestFitColumns()

            ' The panel is hidden only after a successful read; every early exit above leaves it
            ' open for another try.
            Me.pnLotto.Visible = False
            Me.pnLotto.Enabled = False

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    'Lotto: tasto annulla
    Public Overridable Sub cmdLotto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLotto.Click
        Try
            ' RejectChanges reverts every row of MOVPIC to its last accepted state, not only the
            ' current one, which undoes values written by the scan as well.
            dsRicm.Tables("MOVPIC").RejectChanges()
            Me.pnLotto.Visible = False
            Me.pnLotto.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try

    End Sub

    'Matricola: tasto INVIO su TextBox
    Public Overridable Sub edMatri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edMatri.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Me.edMatri.Text = "" Then Exit Sub
                ' A rejected serial clears the field and keeps the panel open; only an accepted
                ' one is written and advances the flow.
                If Not oCleRicm.VerificaMatricola(Me.edMatri.Text) Then
                    Me.edMatri.Text = ""
                    Exit Sub
                Else
                    oCleRicm.dtrCurrent.Item("mp_matric") = Me.edMatri.Text
                    If Me.ckBestfit.Checked Then grvRicm.BestFitColumns()
                    ProssimaRichiesta()
                    Me.pnMatri.Visible = False
                    Me.pnMatri.Enabled = False
                End If
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    'Matricola: tasto annulla
    Public Overridable Sub cmdMatri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMatri.Click
        Try
            ' Same table-wide revert as the lot cancel button.
            dsRicm.Tables("MOVPIC").RejectChanges()
            Me.pnMatri.Visible = False
            Me.pnMatri.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Scadenza: tasto INVIO su TextBox
    Public Overridable Sub edScad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edScad.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If Me.edScad.Text = "" Then Exit Sub
                ' The text is stored here without any parsing.
                oCleRicm.dtrCurrent.Item("mp_datscadlot") = Me.edScad.Text
                ProssimaRichiesta()
                If Me.ckBestfit.Checked Then grvRicm.BestFitColumns()
                Me.pnScad.Visible = False
                Me.pnScad.Enabled = False
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    'Scadenza: tasto annulla
    Public Overridable Sub cmdScad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdScad.Click
        Try
            ' Same table-wide revert as the lot cancel button.
            dsRicm.Tables("MOVPIC").RejectChanges()
            Me.pnScad.Visible = False
            Me.pnScad.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Fase: tasto OK
    Public Overridable Sub cmdFaseok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFaseok.Click
        Try
            ' The selected phase value is written to the current row as it stands, with no check
            ' that an item is selected.
            oCleRicm.dtrCurrent.Item("mp_fase") = Me.cbFase.SelectedValue
            ProssimaRichiesta()
            If ckBestfit.Checked Then grvRicm.BestFitColumns()
            Me.pnFase.Visible = False
            Me.pnFase.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    'Fase: tasto annulla
    Public Overridable Sub cmdFase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFase.Click
        Try
            ' Same table-wide revert as the lot cancel button.
            dsRicm.Tables("MOVPIC").RejectChanges()
            Me.pnFase.Visible = False
            Me.pnFase.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Riscontro: tasto annulla / Ricevimento: Annulla Riscontro
    Public Overridable Sub cmdAnnRisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnRisc.Click
        Try
            ' Goes back to the receipt panel without saving or completing anything.
            PannelloVisibile("ricm")
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Riscontro: tasto conferma / Ricevimento: Completa Riscontro
    Public Overridable Sub cmdConfrisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfrisc.Click
        Try
            ' Partly checked rows need an extra confirmation and SettaControllo before continuing.
            ' The next warning states the step cannot be undone; Salva then runs before Completa,
            ' and any refusal or failure stays on this panel.
            If Not oCleRicm.TestControllo(dsRicm) Then
                If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128811497426882074, "Esistono righe non riscontrate completamente. " & vbCrLf & _
                "Confermi riscontro con le quantità attuali?")) = Windows.Forms.DialogResult.No Then Exit Sub
                If Not oCleRicm.SettaControllo(dsRicm) Then Exit Sub
            End If
            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128807988911409482, "Attezione! " & vbCrLf & "Completare il riscontro del documento?" & vbCrLf & _
                    "Non si potrà più tornare indietro a modificare la quantità riscontrata!")) = Windows.Forms.DialogResult.No Then Exit Sub
            If Not Salva() Then Exit Sub
            If Not oCleRicm.Completa(dtrEstremi) Then Exit Sub
            PannelloVisibile("iniz")
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Griglia riscontro: tasto Su
    Public Overridable Sub cmdSuTot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSuTot.Click
        Try
            ' Guards against moving through the check grid before it has a data source.
            If Me.grvRisc.DataSource Is Nothing Then Exit Sub
            Me.grvRisc.MovePrev()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    'Griglia riscontro: tasto Giù
    Public Overridable Sub cmdGiuTot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiuTot.Click
        Try
            If Me.grvRisc.DataSource Is Nothing Then Exit Sub
            Me.grvRisc.MoveNext()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

#End Region

End Class
