' Handles the events of a goods-receipt screen whose main grid, grvRicm, shows the rows of dsRicm.
' Menu buttons swap which of pnMenu, pnMov, pnStrum, pnInfo and pnFiltro is shown, while
' PannelloVisibile switches between the larger screen states. Action buttons work on the grid's
' current data row: they open child forms, split a row through oCleRicm, print labels, or cancel
' or suspend the receipt identified by dtrEstremi. Salva and ApriEColoraRicm are called when the
' data or the filter changes. Every handler sends its exceptions to CLN__STD.GestError, so an
' error is reported and the form stays open.
#Region " Imports "

Imports System
Imports System.Data
Imports System.Windows.Forms

#End Region

Partial Public Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL

#Region " Codice generato dalla Generazione schermata "

#End Region

#Region " Dichiarazione variabili "
#End Region

#Region " Codice aggiuntivo provvisorio "
    
    ''' <summary>
    ''' Choosing an entry in the combo leads straight to a new document search through TrovaDocu.
    ''' </summary>
    Public Overridable Sub cbForn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbForn.SelectedIndexChanged

        Try

            TrovaDocu()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub edForn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edForn.KeyDown

        Try

            ' Enter in the text box does the same as clicking the zoom button. Other keys are left
            ' to the control.
            If e.KeyCode = Keys.Enter Then

                cmdZoom_Click(Me, Nothing)

            End If

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' The four arrow buttons move the grid cursor: these two move up or down a row, and the next
    ''' two move left or right a column.
    ''' </summary>
    Public Overridable Sub cmdSuricm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuricm.Click
        Try

            grvRicm.MovePrev()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cmdGiuricm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiuricm.Click
        Try

            grvRicm.MoveNext()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cmdSxricm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSxricm.Click
        Try

            grvRicm.NTSMovePreviousColunn()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cmdDxricm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDxricm.Click
        Try

            grvRicm.NTSMoveNextColunn()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns from the movement panel to the main menu. Each panel is enabled along with being
    ''' shown and disabled along with being hidden, so a hidden panel cannot take focus or input.
    ''' </summary>
    Public Overridable Sub cmdIndmov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndmov.Click
        Try

            pnMenu.Visible = True
            pnMenu.Enabled = True
            pnMov.Visible = False
            pnMov.Enabled = False

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the movement panel in place of the menu. It sets Enabled before Visible, which is the
    ''' reverse of the closing handlers.
    ''' </summary>
    Public Overridable Sub cmdMov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMov.Click
        Try

            pnMenu.Visible = False
            pnMenu.Enabled = False
            pnMov.Enabled = True
            pnMov.Visible = True

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the tools panel in place of the menu.
    ''' </summary>
    Public Overridable Sub cmdStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStrum.Click
        Try

            pnMenu.Visible = False
            pnMenu.Enabled = False
            pnStrum.Enabled = True
            pnStrum.Visible = True

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the info panel in place of the menu.
    ''' </summary>
    Public Overridable Sub cmdInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        Try
            pnMenu.Visible = False
            pnMenu.Enabled = False
            pnInfo.Enabled = True
            pnInfo.Visible = True
        Catch ex1 As Exception
            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Before the screen changes to the options state, each open sub-panel (lot, serial, expiry,
    ''' phase, quantity, load unit, location) goes through its own button handler. Leaving the
    ''' screen therefore runs the same code as pressing that button. Salva runs after the panel
    ''' switch, and its result is ignored here.
    ''' </summary>
    Public Overridable Sub cmdOpzioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpzioni.Click
        Try
            If pnLotto.Visible Then
                cmdLotto_Click(Me, Nothing)
            End If
            If pnMatri.Visible Then
                cmdMatri_Click(Me, Nothing)
            End If
            If pnScad.Visible Then
                cmdScad_Click(Me, Nothing)
            End If
            If pnFase.Visible Then
                cmdFase_Click(Me, Nothing)
            End If
            If pnQta.Visible Then
                cmdQta_Click(Me, Nothing)
            End If
            If pnUdCGen.Visible Then
                cmdUdCGen_Click(Me, Nothing)
            End If
            If pnUbic.Visible Then
                cmdIndUbic_Click(Me, Nothing)
            End If
            PannelloVisibile("opzi")
            Salva()
        Catch ex1 As Exception
            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the stock form for the current row's location and warehouse, passing the best-fit
    ''' setting. The current row must exist, because each field is read from NTSGetCurrentDataRow.
    ''' </summary>
    Public Overridable Sub cmdGiub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGiub.Click

        Try

            oCallParams = New CLE__CLDP
            With oCallParams
                ' A location that is only whitespace is passed as an empty string. For example, "
                ' " becomes "", while "A01 " is passed as it stands.
                .strPar1 = NTSCStr(IIf(NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_ubicaz")).Trim <> "", NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_ubicaz")), ""))
                .dPar1 = NTSCInt(grvRicm.NTSGetCurrentDataRow()("mm_magaz"))
                .bPar1 = ckBestfit.Checked
            End With
            oMenu.RunChild("SytaVan", _
                           "FRMRMGIUB", _
                           oApp.Tr(Me, 128885197050919550, "Giacenza"), _
                           DittaCorrente, _
                           "", _
                           "BNRMGIUB", _
                           oCallParams, Nothing, True, True)

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Same as the stock button but also passes the article code in strPar2, and opens the
    ''' situation form instead.
    ''' </summary>
    Public Overridable Sub cmdSiub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSiub.Click

        Try

            oCallParams = New CLE__CLDP
            With oCallParams
                .strPar1 = NTSCStr(IIf(NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_ubicaz")).Trim <> "", NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_ubicaz")), ""))
                .strPar2 = NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_codart"))
                .dPar1 = NTSCInt(grvRicm.NTSGetCurrentDataRow()("mm_magaz"))
                .bPar1 = ckBestfit.Checked
            End With
            oMenu.RunChild("SytaVan", _
                           "FRMRMSIUB", _
                           oApp.Tr(Me, 128885768823437500, "Situazione"), _
                           DittaCorrente, _
                           "", _
                           "BNRMSIUB", _
                           oCallParams, Nothing, True, True)

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns from the tools panel to the main menu.
    ''' </summary>
    Public Overridable Sub cmdIndstr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndstr.Click
        Try

            pnMenu.Enabled = True
            pnMenu.Visible = True
            pnStrum.Visible = False
            pnStrum.Enabled = False

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Splits the current row in two. The user enters the quantity for the new row, which must be
    ''' greater than zero and less than the row's mp_quant. For example, with mp_quant 10, "2.5" is
    ''' accepted, while "10" or "0" is refused.
    ''' </summary>
    Public Overridable Sub cmdSpezza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpezza.Click

        Try

            Dim strQta As String = oApp.InputBoxNew(oApp.Tr(Me, 128806287718197991, "Quantità da assegnare alla nuova riga (deve essere minore di |" & NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_quant")) & "|)"), "N", False)
            ' An empty entry is taken as a cancel, so no message is shown.
            If strQta.Trim = "" Then
                Exit Sub
            End If
            ' Dots become commas before the numeric checks, so a quantity typed with either
            ' separator reaches IsNumeric and NTSCDec in the same form.
            strQta = strQta.Replace(".", ",")
            If Not IsNumeric(strQta) Or NTSCDec(strQta) <= 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806289038197991, "Non è stato inserito un numero valido"))
                Exit Sub
            End If
            If NTSCDec(strQta) >= NTSCDec(grvRicm.NTSGetCurrentDataRow()("mp_quant")) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128806299447853484, "La quantità specificata è superiore o uguale a quella attualmente riscontrata"))
                Exit Sub
            End If

            ' A row with a pallet id is split by that id. A row without one is split by its pick
            ' id and row number. If either split returns False, the grid is not reloaded.
            If NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_idpall")).Trim <> "" Then
                If Not oCleRicm.Spezza(NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_idpall")), NTSCDec(strQta), dtrEstremi, dsRicm) Then Exit Sub
            Else
                If Not oCleRicm.SpezzaDaRiga(NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_idpick")), NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_riga")), NTSCDec(strQta), dtrEstremi, dsRicm) Then Exit Sub
            End If


            ' After a successful split the grid is rebuilt from dsRicm through ApriEColoraRicm.
            If Not ApriEColoraRicm() Then
                Exit Sub
            End If

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the tools panel with the filter panel.
    ''' </summary>
    Public Overridable Sub cmdVistrattato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVistrattato.Click
        Try

            pnStrum.Visible = False
            pnStrum.Enabled = False
            pnFiltro.Enabled = True
            pnFiltro.Visible = True

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' The button's own text records the lock state. If it reads strOn, the grid is enabled and the
    ''' text becomes strOff. Otherwise the grid is disabled and the text goes back to strOn.
    ''' </summary>
    Public Overridable Sub cmdSblocca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSblocca.Click

        Try

            If cmdSblocca.Text = strOn Then

                grvRicm.Enabled = True
                cmdSblocca.Text = strOff

            Else

                grvRicm.Enabled = False
                cmdSblocca.Text = strOn

            End If

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Changing the filter resizes the grid, updates the filter label, then saves and reloads the
    ''' data.
    ''' </summary>
    Public Overridable Sub cbFiltro_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFiltro.SelectedValueChanged

        Try

            ' A zero stored height means the heights have not been set yet, so the change is
            ' ignored. Selection events raised while the form is still being filled do nothing.
            If lMaxHeightGrv = 0 Or lMinHeightGrv = 0 Then
                Exit Sub
            End If

            If cbFiltro.SelectedValue = "" Then
                Exit Sub
            End If

            ' When the grid is at its button-height size, its height is left alone. Otherwise "T"
            ' gives the tall grid and any other value gives the short one.
            If Not grRicm.Height = lMinHeightGrvButton Then

                If cbFiltro.SelectedValue = "T" Then

                    grRicm.Height = lMaxHeightGrv

                Else

                    grRicm.Height = lMinHeightGrv

                End If

            End If

            lbFiltro.Text = oApp.Tr(Me, 128880010248210784, "Filtro: ") & cbFiltro.SelectedItem.ToString

            ' With no dataset loaded, only the label changes. When data is loaded, Salva runs
            ' before ApriEColoraRicm, so the current data is saved before the grid is rebuilt.
            If dsRicm Is Nothing Then Exit Sub

            Salva()
            ApriEColoraRicm()

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Closes the filter panel and returns to the tools panel, making sure the grid panel is shown.
    ''' </summary>
    Public Overridable Sub cmdIndFiltro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndFiltro.Click
        Try

            pnStrum.Enabled = True
            pnStrum.Visible = True
            pnRicm.Visible = True
            pnFiltro.Visible = False
            pnFiltro.Enabled = False

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns from the info panel to the main menu.
    ''' </summary>
    Public Overridable Sub cmdIndinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndinfo.Click
        Try
            pnMenu.Visible = True
            pnMenu.Enabled = True
            pnInfo.Visible = False
            pnInfo.Enabled = False
        Catch ex1 As Exception
            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reprints item labels. It fills the TTSTMATS table under an instance id, prints a report
    ''' filtered on that id, then clears the rows for the id again.
    ''' </summary>
    Public Overridable Sub cmdRistampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRistampa.Click
        Dim strFrmSelect As String = ""
        Dim RepRet As Object
        Dim IndPrinter As Integer
        Dim lInst As Integer
        Dim lTipoEtichette As Integer
        Dim drSel() As DataRow
        Try

            ' Rows for this instance id are reset before new ones are inserted, so the print does
            ' not pick up rows from an earlier run under the same id.
            lInst = oMenu.GetTblInstId("TTSTMATS", False)
            oMenu.ResetTblInstId("TTSTMATS", False, lInst)

            ' An empty grid stops the print before anything is asked.
            If grvRicm.RowCount = 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128835871272489908, "Non ci sono righe da stampare."))
                Exit Sub
            End If

            ' Yes prints only the current row. No prints every row of MOVPIC.
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128835872733758612, "Stampo solo la riga selezionata (""SI"") o tutto (""NO"")")) = DialogResult.Yes Then
                ' The current row's pallet id goes into a DataTable filter, so its single quotes
                ' are doubled. A row with a blank pallet id is selected by its own row number. Rows
                ' with no checked quantity are never printed.
                drSel = dsRicm.Tables("MOVPIC").Select("mp_quantriscr > 0 AND mp_idpall = '" & NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_idpall")).Replace("'", "''") & "'" & _
                                                       NTSCStr(IIf(NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_idpall")).Trim = "", " AND mp_riga = " & NTSCInt(grvRicm.NTSGetCurrentDataRow()("mp_riga")), "")))
            Else
                drSel = dsRicm.Tables("MOVPIC").Select("mp_quantriscr > 0")
            End If
            ' If the filter matches nothing (for example, the current row has mp_quantriscr 0),
            ' the user is told and no rows are inserted.
            If drSel.Length = 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128835873912836204, "Non c'è nulla da stampare"))
                Exit Sub
            End If

            ' Yes sets label type 0, one label per package. No sets type 1, labels by quantity.
            ' The value is passed on to InserisciTTSTMATS.
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128835875307229052, "Stampo tante etichette quanto indicato nei colli (""SI"") o quantità (""NO"")")) = DialogResult.Yes Then
                lTipoEtichette = 0
            Else
                lTipoEtichette = 1
            End If

            If Not oCleRicm.InserisciTTSTMATS(lInst, lTipoEtichette, drSel) Then
                Exit Sub
            End If

            ' The report uses the last printer without asking. The two flags are changed only for
            ' this print and set back after the loop.
            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False
            ' The report selection limits TTSTMATS to the current company and this instance id, so
            ' only rows inserted by this call are printed.
            strFrmSelect = "{TTSTMATS.codditt} = '" & DittaCorrente & "' AND {TTSTMATS.instid} = " & lInst

            RepRet = oMenu.ReportPEInit(oApp.Ditta, Me, _
                                        "Bspkstet", _
                                        "Reports2", _
                                        " ", 0, 1, _
                                        "BSMGETTE.RPT", False, _
                                        "Etichette Articolo", False)
            If RepRet Is Nothing Then
                Exit Sub
            End If
            ' ReportPEInit returns a two-dimensional array with one column per print job. Index 0
            ' of a column is the job handle used for both calls, and index 2 is that job's
            ' formula, which is joined with strFrmSelect.
            For IndPrinter = LBound(RepRet, 2) To UBound(RepRet, 2)
                oMenu.PESetSelectionFormula(NTSCInt(CType(RepRet, Array).GetValue(0, IndPrinter)), CrpeResolveFormula(Me, CType(RepRet, Array).GetValue(2, IndPrinter), strFrmSelect))
                oMenu.ReportPEVai(NTSCInt(CType(RepRet, Array).GetValue(0, IndPrinter)))
            Next
            oMenu.ReportSetprinter = True
            oMenu.ReportUseLastPrinter = False

            ' The instance rows are cleared two seconds after the print calls, not right after
            ' them.
            Threading.Thread.Sleep(2000)
            oMenu.ResetTblInstId("TTSTMATS", False, lInst)

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Prints the load-unit label for the current row's pallet, filtered on the current company and
    ''' that pallet id. Single quotes in the id are doubled, so O'B becomes 'O''B' in the formula.
    ''' </summary>
    Public Overridable Sub cmdStampaUdC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStampaUdC.Click

        Dim strFrmSelect As String = ""
        Dim RepRet As Object
        Dim IndPrinter As Integer

        Try

            strFrmSelect = "{tpallet.codditt} = '" & DittaCorrente & "' AND {mpallet.mp_idpall} = '" & NTSCStr(grvRicm.NTSGetCurrentDataRow()("mp_idpall")).Replace("'", "''") & "'"
            oMenu.ReportUseLastPrinter = True
            oMenu.ReportSetprinter = False
            RepRet = oMenu.ReportPEInit(oApp.Ditta, Me, _
                                     "BNRMRICM", _
                                     "Reports1", _
                                     " ", 0, 1, _
                                     "BSRMSTUC.RPT", False, _
                                     "Stampa etichette unità di carico", False)

            If RepRet Is Nothing Then Exit Sub
            ' Each print job returned by ReportPEInit gets the selection formula and is then run,
            ' as in the reprint handler.
            For IndPrinter = LBound(RepRet, 2) To UBound(RepRet, 2)
                oMenu.PESetSelectionFormula(NTSCInt(CType(RepRet, Array).GetValue(0, IndPrinter)), CrpeResolveFormula(Me, NTSCStr(CType(RepRet, Array).GetValue(2, IndPrinter)), strFrmSelect))
                oMenu.ReportPEVai(NTSCInt(CType(RepRet, Array).GetValue(0, IndPrinter)))
            Next
            oMenu.ReportSetprinter = True
            oMenu.ReportUseLastPrinter = False

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the detail view that matches strTipoInfo: "A" for stock, "B" for barcode, "U" for
    ''' stock by location. Any other value refreshes nothing, but the screen still switches to the
    ''' info state.
    ''' </summary>
    Public Overridable Sub cmdDettArtico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDettArtico.Click

        Try

            Select Case strTipoInfo

                Case "A"

                    cmdEsistenza_Click(Me, Nothing)

                Case "B"

                    cmdBarcode_Click(Me, Nothing)

                Case "U"

                    cmdEsisubic_Click(Me, Nothing)

            End Select

            PannelloVisibile("info")

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns from the options state to the main grid state.
    ''' </summary>
    Public Overridable Sub cmdIndopz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndopz.Click
        Try

            PannelloVisibile("ricm")

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Cancels the receipt in progress after a confirmation whose default is No. The screen goes
    ''' back to its initial state only if AnnullaRicm succeeds.
    ''' </summary>
    Public Overridable Sub cmdAnnullaricm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnullaricm.Click
        Try

            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128804642711096250, "Confermare la cancellazione della ricezione effettuata fino a questo momento?")) = DialogResult.No Then
                Exit Sub
            End If

            If Not oCleRicm.AnnullaRicm(dtrEstremi) Then
                Exit Sub
            End If

            PannelloVisibile("iniz")

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Suspends the receipt. Salva must succeed before SospendiRicm is called, and the initial
    ''' state is shown only after both succeed. If either fails, the user stays on the current
    ''' screen.
    ''' </summary>
    Public Overridable Sub cmdSospendi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSospendi.Click
        Try

            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128804661900940000, "Sospendere la ricezione del documento?")) = DialogResult.No Then
                Exit Sub
            End If

            If Not Salva() Then Exit Sub

            If Not oCleRicm.SospendiRicm(dtrEstremi) Then Exit Sub

            PannelloVisibile("iniz")

        Catch ex1 As Exception

            CLN__STD.GestError(ex1, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

#End Region


End Class
