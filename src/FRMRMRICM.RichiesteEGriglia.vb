' Drives the prompt panels and grid of a receiving check against a picking list. Location, counted
' quantity and load-unit code are each confirmed with Enter and cancelled with a button that
' rejects pending MOVPIC edits. Values confirmed with Enter go into oCleRicm.dtrCurrent once the
' business object accepts them, and grid edits get the same checks on the edited row. The grid
' switches among three heights that PannelloVisibile computes the first time the "ricm" panel
' opens. PannelloVisibile keeps one main panel active at a time, while TrovaDocu and Apri fill the
' document and list grids from the business object.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

    ''' <summary>
    ''' Any key clears the red error mark first, but only Enter does the work: it checks the typed
    ''' location and stores it in the current row.
    ''' </summary>
    Public Overridable Sub edUbic_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles edUbic.KeyDown
        Try
            lbUbic.BackColor = System.Drawing.Color.Transparent
            If e.KeyCode <> Keys.Enter Then Exit Sub
            ' Empty text closes the location prompt without writing anything. The grid goes back
            ' to full height under the "T" filter and to 18 pixels less under any other filter.
            If edUbic.Text = "" Then
                pnUbic.Visible = False
                pnUbic.Enabled = False
                cmdSiub.Visible = False
                cmdGiub.Visible = False
                If cbFiltro.SelectedValue = "T" Then
                    grRicm.Height = lMaxHeightGrv
                Else
                    grRicm.Height = lMinHeightGrv
                End If
                Exit Sub
            End If

            ' The warehouse used for the check is read from the grid's focused row, while the
            ' accepted location is written into oCleRicm.dtrCurrent.
            If Not oCleRicm.TrascoUbicaz(edUbic.Text, NTSCInt(grvRicm.NTSGetCurrentDataRow("mm_magaz"))) Then
                ' A rejected location turns the label red, plays the error sound and leaves the
                ' panel open for another try.
                lbUbic.BackColor = System.Drawing.Color.Red
                SuonoErrore()
                Exit Sub
            End If

            oCleRicm.dtrCurrent.Item("mp_ubicaz") = edUbic.Text

            ' TestUdCGen is called with no argument only after the location is stored in the row.
            TestUdCGen()

            pnUbic.Visible = False
            pnUbic.Enabled = False
            cmdSiub.Visible = False
            cmdGiub.Visible = False
            If cbFiltro.SelectedValue = "T" Then
                grRicm.Height = lMaxHeightGrv
            Else
                grRicm.Height = lMinHeightGrv
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' RejectChanges undoes every uncommitted edit in the whole MOVPIC table, not only the current
    ''' row, and then closes the location prompt.
    ''' </summary>
    Public Overridable Sub cmdIndUbic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIndUbic.Click
        Try
            dsRicm.Tables("MOVPIC").RejectChanges()
            pnUbic.Visible = False
            pnUbic.Enabled = False
            cmdSiub.Visible = False
            cmdGiub.Visible = False
            If cbFiltro.SelectedValue = "T" Then
                grRicm.Height = lMaxHeightGrv
            Else
                grRicm.Height = lMinHeightGrv
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, stores the counted quantity and the matching counted packages in the current row,
    ''' then passes on to the load-unit step.
    ''' </summary>
    Public Overridable Sub edQta_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles edQta.KeyDown
        Try
            lbQta.BackColor = System.Drawing.Color.Transparent
            If e.KeyCode <> Keys.Enter Then Exit Sub
            ' Dots are turned into commas, as in Spezza, so a keypad dot is the decimal separator.
            edQta.Text = edQta.Text.Replace(".", ",")
            ' A quantity that converts to zero or less writes nothing and leaves the prompt open.
            If NTSCDec(edQta.Text) <= 0 Then Exit Sub

            ' A count above the expected mp_quant needs confirmation, with Yes as the default
            ' button. Any answer other than Yes leaves the prompt open and the row unchanged.
            If NTSCDec(oCleRicm.dtrCurrent.Item("mp_quant")) < NTSCDec(edQta.Text) Then
                If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129709159200635284, "La quantità riscontrata è superiore a quella da ricevere. Continuare ugualmente?")) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            ' Counted packages keep the line's package-to-quantity ratio. Example: 10 packages for
            ' 50 units, 40 counted, gives 10 / 50 * 40 = 8 packages. A row with no expected
            ' quantity (an article added to the document) counts one package a unit.
            oCleRicm.dtrCurrent.Item("mp_colliriscr") = If(NTSCDec(oCleRicm.dtrCurrent.Item("mp_quant")) = 0, NTSCDec(edQta.Text), (NTSCDec(oCleRicm.dtrCurrent.Item("mp_colli")) / NTSCDec(oCleRicm.dtrCurrent.Item("mp_quant"))) * NTSCDec(edQta.Text))

            ' The quantity is stored as the edited text, with its decimal comma.
            oCleRicm.dtrCurrent.Item("mp_quantriscr") = edQta.Text

            If ckBestfit.Checked Then
                grvRicm.BestFitColumns()
            End If

            pnQta.Visible = False
            pnQta.Enabled = False

            ' The "udc" argument is passed only from this quantity step, after the quantity panel
            ' is hidden.
            TestUdCGen("udc")

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the quantity prompt discards all pending MOVPIC edits, not only those of the
    ''' current row.
    ''' </summary>
    Public Overridable Sub cmdQta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdQta.Click
        Try
            dsRicm.Tables("MOVPIC").RejectChanges()
            pnQta.Visible = False
            pnQta.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, checks the load-unit code with TestUdCGen, applies it to the current row with
    ''' UpdateUdCGen and then saves. Empty text is ignored and the panel stays open.
    ''' </summary>
    Public Overridable Sub edUdCGen_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles edUdCGen.KeyDown
        Try
            lbUdCGen.BackColor = System.Drawing.Color.Transparent
            If e.KeyCode <> Keys.Enter Then Exit Sub
            If edUdCGen.Text = "" Then Exit Sub

            If Not oCleRicm.TestUdCGen(edUdCGen.Text) Then
                lbUdCGen.BackColor = System.Drawing.Color.Red
                SuonoErrore()
                Exit Sub
            End If

            With oCleRicm.dtrCurrent
                ' mp_idpall is set before UpdateUdCGen runs. If the update fails, the code stays
                ' in the row, nothing is saved and the panel remains open.
                .Item("mp_idpall") = edUdCGen.Text

                If Not oCleRicm.UpdateUdCGen(edUdCGen.Text, oCleRicm.dtrCurrent) Then Exit Sub
            End With

            ' The result of Salva is not checked here, so the panel closes even if saving fails.
            Salva()

            If ckBestfit.Checked Then
                grvRicm.BestFitColumns()
            End If
            pnUdCGen.Visible = False
            pnUdCGen.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the load-unit prompt rejects every pending MOVPIC change.
    ''' </summary>
    Public Overridable Sub cmdUdCGen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUdCGen.Click
        Try
            dsRicm.Tables("MOVPIC").RejectChanges()
            pnUdCGen.Visible = False
            pnUdCGen.Enabled = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Unless oCleRicm.bInValida is set, the row is saved before the grid commits it. A failed
    ''' Salva sets e.Allow to False, so the row cannot be committed.
    ''' </summary>
    Public Overridable Sub grvRicm_NTSBeforeRowUpdate(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles grvRicm.NTSBeforeRowUpdate
        Try
            If oCleRicm.bInValida Then Exit Sub

            If Not Salva() Then e.Allow = False
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Checks a grid edit according to its column: location, counted packages or load-unit code.
    ''' Edits to other columns change nothing here.
    ''' </summary>
    Public Overridable Sub grvRicm_NTSCellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvRicm.NTSCellValueChanged
        Dim tbArti As New DataTable
        Dim strUbica As String
        Dim strUnitaMis As String

        Try
            MostraColonneEssenziali()

            If e.Column.Name = "mp_ubicaz" Then
                ' The article record is loaded into tbArti. Only articles whose ar_gesubic is "S"
                ' keep a location, and all others get a single space.
                oMenu.ValCodiceDb(NTSCStr(grvRicm.GetDataRow(e.RowHandle)("mp_codart")), DittaCorrente, "ARTICO", "S", "", tbArti)
                If NTSCStr(tbArti.Rows(0)("ar_gesubic")) = "S" Then
                    strUbica = NTSCStr(grvRicm.GetDataRow(e.RowHandle)("mp_ubicaz"))
                    ' Whitespace is trimmed first and then dashes. So "--" and " - " count as
                    ' empty and become a single space, while "- 1" keeps " 1" and is checked.
                    If strUbica.Trim.Trim(CChar("-")) = "" Then
                        grvRicm.GetDataRow(e.RowHandle)("mp_ubicaz") = " "
                        Exit Sub
                    End If
                    ' A location that TrascoUbicaz accepts is written back unchanged, and a
                    ' rejected one is replaced by a single space.
                    If oCleRicm.TrascoUbicaz(strUbica, CLN__STD.NTSCInt(grvRicm.GetDataRow(e.RowHandle)("mm_magaz"))) Then
                        grvRicm.GetDataRow(e.RowHandle)("mp_ubicaz") = strUbica
                    Else
                        grvRicm.GetDataRow(e.RowHandle)("mp_ubicaz") = " "
                    End If
                Else
                    grvRicm.GetDataRow(e.RowHandle)("mp_ubicaz") = " "
                End If
            Else
                ' Counted packages are turned into counted quantity according to the row's unit.
                ' The base unit copies the value, the second unit divides by ar_conver (12 with a
                ' factor of 4 gives 3), and ar_confez2 multiplies by ar_qtacon2 (5 × 6 = 30). Any
                ' other unit leaves mp_quantriscr as it was.
                If e.Column.Name = "mp_colliriscr" Then
                    oMenu.ValCodiceDb(NTSCStr(grvRicm.GetDataRow(e.RowHandle)("mp_codart")), DittaCorrente, "ARTICO", "S", "", tbArti)
                    strUnitaMis = NTSCStr(grvRicm.GetDataRow(e.RowHandle)("mp_unmis"))
                    If strUnitaMis = NTSCStr(tbArti.Rows(0)("ar_unmis")) Then
                        grvRicm.GetDataRow(e.RowHandle)("mp_quantriscr") = grvRicm.GetDataRow(e.RowHandle)("mp_colliriscr")
                    Else
                        If strUnitaMis = NTSCStr(tbArti.Rows(0)("ar_unmis2")) Then
                            grvRicm.GetDataRow(e.RowHandle)("mp_quantriscr") = NTSCDec(grvRicm.GetDataRow(e.RowHandle)("mp_colliriscr")) / NTSCDec(tbArti.Rows(0)("ar_conver"))
                        Else
                            If strUnitaMis = NTSCStr(tbArti.Rows(0)("ar_confez2")) Then
                                grvRicm.GetDataRow(e.RowHandle)("mp_quantriscr") = NTSCDec(grvRicm.GetDataRow(e.RowHandle)("mp_colliriscr")) * NTSCDec(tbArti.Rows(0)("ar_qtacon2"))
                            End If
                        End If
                    End If
                Else
                    ' A load-unit code typed into the grid gets the same checks as the edUdCGen
                    ' prompt. An invalid code shows a message box instead of a red label.
                    If e.Column.Name = "mp_idpall" Then
                        If Not oCleRicm.TestUdCGen(NTSCStr(grvRicm.GetDataRow(e.RowHandle)("mp_idpall"))) Then
                            oApp.MsgBoxErr(oApp.Tr(Me, 129641076743221624, "L'unità di carico inserita non è valida."))
                            Exit Sub
                        End If

                        With grvRicm.GetDataRow(e.RowHandle)
                            If Not oCleRicm.UpdateUdCGen(NTSCStr(.Item("mp_idpall")), grvRicm.GetDataRow(e.RowHandle)) Then Exit Sub
                        End With

                        Salva()
                    End If
                End If
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Focusing the location column shows the two location buttons and shrinks the grid to its
    ''' smallest height, 34 pixels below the maximum, to make room for them. Leaving it restores the
    ''' height set by the filter.
    ''' </summary>
    Public Overridable Sub grvRicm_NTSFocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles grvRicm.NTSFocusedColumnChanged
        Try
            If e.FocusedColumn.FieldName = "mp_ubicaz" Then
                cmdSiub.Visible = True
                cmdGiub.Visible = True
                grRicm.Height = lMinHeightGrvButton
            Else
                cmdSiub.Visible = False
                cmdGiub.Visible = False
                If cbFiltro.SelectedValue = "T" Then
                    grRicm.Height = lMaxHeightGrv
                Else
                    grRicm.Height = lMinHeightGrv
                End If
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the filter combo with five codes: T all, N not completed, S only completed, R counted
    ''' = 0, M counted &gt; 0. It selects T, which the height logic elsewhere pairs with the tallest
    ''' grid.
    ''' </summary>
    Public Overridable Sub CaricaCombo()
        Dim tbAppo As New DataTable

        Try
            tbAppo.Columns.Add("cod")
            tbAppo.Columns.Add("val")
            tbAppo.Rows.Add()
            tbAppo.Rows.Add()
            tbAppo.Rows.Add()
            tbAppo.Rows.Add()
            tbAppo.Rows.Add()
            tbAppo.Rows(0)("val") = oApp.Tr(Me, 128880534320532669, "Tutto")
            tbAppo.Rows(0)("cod") = "T"
            tbAppo.Rows(1)("val") = oApp.Tr(Me, 128880534393032205, "Non completato")
            tbAppo.Rows(1)("cod") = "N"
            tbAppo.Rows(2)("val") = oApp.Tr(Me, 128880534509125212, "Solo completato")
            tbAppo.Rows(2)("cod") = "S"
            tbAppo.Rows(3)("val") = oApp.Tr(Me, 128880534574593543, "Riscontrato = 0")
            tbAppo.Rows(3)("cod") = "R"
            tbAppo.Rows(4)("val") = oApp.Tr(Me, 128880534645999336, "Riscontrato > 0")
            tbAppo.Rows(4)("cod") = "M"
            cbFiltro.DataSource = tbAppo
            cbFiltro.ValueMember = "cod"
            cbFiltro.DisplayMember = "val"
            cbFiltro.SelectedValue = "T"
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub PannelloVisibile(ByVal strPannello As String)
        Try
            ' Every panel is hidden and disabled first so that only the requested one is active.
            ' pnMenu and pnInfo are not part of this reset. A prompt hidden here is cancelled as its
            ' own cancel button does, so its row is not saved half answered.
            If pnUbic.Visible Or pnLotto.Visible Or pnScad.Visible Or pnMatri.Visible Or pnFase.Visible Then dsRicm.Tables("MOVPIC").RejectChanges()
            pnInizio.Visible = False
            pnInizio.Enabled = False
            pnForn.Visible = False
            pnForn.Enabled = False
            pnRicm.Visible = False
            pnRicm.Enabled = False
            pnApri.Visible = False
            pnApri.Enabled = False
            pnOpz.Visible = False
            pnOpz.Enabled = False
            pnUdc.Visible = False
            pnUdc.Enabled = False
            pnUbic.Visible = False
            pnUbic.Enabled = False
            pnLotto.Visible = False
            pnLotto.Enabled = False
            pnScad.Visible = False
            pnScad.Enabled = False
            pnMatri.Visible = False
            pnMatri.Enabled = False
            pnFase.Visible = False
            pnFase.Enabled = False
            pnInformazioni.Visible = False
            pnInformazioni.Enabled = False
            pnRisc.Visible = False
            pnRisc.Enabled = False

            ' Each case turns its panel back on. "ricm" also shows pnMenu and does not bring
            ' pnRicm to the front.
            Select Case strPannello
                Case "iniz"
                    pnInizio.Enabled = True
                    pnInizio.Visible = True
                    pnInizio.BringToFront()

                Case "forn"
                    pnForn.Enabled = True
                    pnForn.Visible = True
                    grDocu.DataSource = Nothing
                    ' Opening the supplier panel clears the document grid and runs the zoom
                    ' handler with no event arguments.
                    cmdZoom_Click(Me, Nothing)
                    edForn.Focus()
                    pnForn.BringToFront()

                Case "ricm"
                    pnRicm.Enabled = True
                    pnRicm.Visible = True

                    pnMenu.Enabled = True
                    pnMenu.Visible = True

                    ' The heights are computed only once, while lMaxHeightGrv is still 0.
                    ' Orientation "O" leaves pnMenu's height out. Example: pnRicm 300, pnBC 40 and
                    ' pnMenu 60 without "O" give 200, 182 and 166. The filter handler then applies
                    ' the right height.
                    If lMaxHeightGrv = 0 Then
                        If strVersoSchermo = "O" Then
                            lMaxHeightGrv = pnRicm.Height - pnBC.Height
                            lMinHeightGrv = pnRicm.Height - pnBC.Height - 18
                            lMinHeightGrvButton = pnRicm.Height - pnBC.Height - 34
                        Else
                            lMaxHeightGrv = pnRicm.Height - pnMenu.Height - pnBC.Height
                            lMinHeightGrv = pnRicm.Height - pnMenu.Height - pnBC.Height - 18
                            lMinHeightGrvButton = pnRicm.Height - pnMenu.Height - pnBC.Height - 34
                        End If
                        cbFiltro_SelectedValueChanged(Me, Nothing)
                    End If
                    edBarcode.Focus()

                Case "apri"
                    pnApri.Enabled = True
                    pnApri.Visible = True
                    pnApri.BringToFront()

                Case "budc"
                    pnUdc.Enabled = True
                    pnUdc.Visible = True
                    edBarcodeUdc.Focus()
                    pnUdc.BringToFront()

                Case "info"
                    ' The "info" case hides pnInfo, which the reset above leaves alone.
                    pnInfo.Visible = False
                    pnInfo.Enabled = False

                    pnInformazioni.Enabled = True
                    pnInformazioni.Visible = True
                    pnInformazioni.BringToFront()

                Case "risc"
                    pnRisc.Enabled = True
                    pnRisc.Visible = True
                    pnRisc.BringToFront()

                Case "opzi"
                    pnOpz.Enabled = True
                    pnOpz.Visible = True
                    pnOpz.BringToFront()

            End Select
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the documents of the selected supplier into the document grid. It returns False when
    ''' no supplier list is bound, when nothing is selected or when the business object finds
    ''' nothing. After an exception it also returns False, the default value, once GestError has
    ''' run.
    ''' </summary>
    Public Overridable Function TrovaDocu() As Boolean
        Dim tbDocu As New DataTable

        Try
            If cbForn.DataSource Is Nothing Or cbForn.SelectedValue = "" Then Return False
            If Not oCleRicm.TrovaDocu(cbForn.SelectedValue, tbDocu) Then Return False

            dcDocu.DataSource = tbDocu

            ' AcceptChanges marks the freshly loaded rows as unchanged, so they do not count as
            ' pending edits.
            tbDocu.AcceptChanges()

            grDocu.DataSource = dcDocu

            If ckBestfit.Checked Then
                grvDocu.BestFitColumns()
            End If

            Return True

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    ''' <summary>
    ''' Loads the picking lists to open into grApri through a new BindingSource each time. ckTuttiOp
    ''' decides which lists are asked for, and a failed load returns False.
    ''' </summary>
    Public Overridable Function Apri() As Boolean
        Dim tbApri As New DataTable
        Dim bindApri As New BindingSource

        Try
            If Not oCleRicm.ApriListaPick(ckTuttiOp.Checked, tbApri) Then Return False

            bindApri.DataSource = tbApri

            tbApri.AcceptChanges()

            grApri.DataSource = bindApri

            If ckBestfit.Checked Then
                grvApri.BestFitColumns()
            End If

            Return True

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

End Class
