' Drives a handheld-oriented goods-receipt form in which full-size panels stand in for screens,
' and PannelloVisibile switches between them by a code such as "iniz", "forn", "apri" or "budc".
' Load reads user and company settings into oCleRicm and docks the panels. ActivatedFirst then
' sizes the form and stacks the panels, and KeyDown sends stray keystrokes to whichever input
' field the visible panel expects. The toolbar and panel buttons lead from a supplier search to a
' document list, and confirming a document opens the reception grid. Closing is refused unless the
' initial panel is showing.
Imports SytaVan.CLN__STD

Partial Public Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL

#Region " Gestione Form "

    ''' <summary>
    ''' Runs the one-time setup: it fills translated captions, reads options and docks panels, and
    ''' each step depends on the oCleRicm instance set up by InitControls and InitExt at the top.
    ''' </summary>
    Public Overridable Sub FRMRMRICM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call InitControls()
            Call oCleRicm.InitExt()

            ' These captions are kept in fields because cmdZoom_Click compares and swaps its
            ' button text against strZoomMess and strNuovaRicercaMess, so the translated text has
            ' to be loaded before the first click.
            strZoomMess = oApp.Tr(Me, 128880630162883311, "Zoom")
            strNuovaRicercaMess = oApp.Tr(Me, 128880629981789561, "Nuova ricerca")
            strNessunDocSelMess = oApp.Tr(Me, 129869045339045381, "Nessun documento selezionato")
            strOn = oApp.Tr(Me, 129037812458596078, "Sblocca griglia")
            strOff = oApp.Tr(Me, 129037812631897790, "Blocca griglia")

            PannelloVisibile("iniz")

            ' The current company is passed to oCleRicm before any of its options are set below.
            Call oCleRicm.PassaDitta(DittaCorrente)

            Call NTSDisableEnterComeTab()
            ' Dati Dettaglio impostati da impostazioni utente
            ' Chiedi data scadenza su ricezione merce (EXT)
            bScad = oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "ChiediDataScadenza", "0", "", "0")
            ' The option is inverted: with the default "0", CBool gives False and bUsaMagaRice
            ' becomes True.
            oCleRicm.bUsaMagaRice = Not (CBool(oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "UsaUbicArt", "0", "", "0")))
            ' The stored length is reduced by one before it is kept, so the default "9" leaves
            ' lUdC at 8.
            oCleRicm.lUdC = CLN__STD.NTSCInt(oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "LunghezzUdC", "9", "", "9")) - 1
            ' These options are read with "0" as both default values, so an option the user never
            ' saved reads as "0".
            oCleRicm.bUsaUbicConFigli = (oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "UsaUbicConFigli", "0", "", "0"))
            oCleRicm.bGeneriche = (oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "UsaEtichetteGeneriche", "0", "", "0"))
            oCleRicm.bAggArticoli = (oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "AggiungiArticoliNonPresenti", "0", "", "0"))
            oCleRicm.bAncheOrdForn = (oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "AvvioDaOrdForn", "0", " ", "0"))
            oCleRicm.bSpezzaDopoRiscontro = (oMenu.GetSettingBus("BSRMRICM", "OPZIONI", ".", "SpezzaDopoRiscontro", "0", ".", "0"))

            ' tiene conto dei pallet che tornano nell'ubicaz che ha generato il movimento e sono ancora da retrocedere
            oCleRicm.bConsideraMovInCorso = oMenu.GetSettingBus("BSRMPICK", "OPZIONI", ".", "ConsideraMovimentiInCorso", "0", " ", "0")

            CaratteriGrandi()
            ' This tests a single bit of the extension-module mask for the current company, and
            ' bExtended is only ever raised to True here, never reset.
            If CBool(oMenu.ModuliExtDittaDitt(DittaCorrente) And 32768) Then oCleRicm.bExtended = True

            ' Dock e impostazioni
            pnInizio.Dock = DockStyle.Fill
            pnApri.Dock = DockStyle.Fill
            pnForn.Dock = DockStyle.Fill
            pnRicm.Dock = DockStyle.Fill
            pnInformazioni.Dock = DockStyle.Fill
            pnOpz.Dock = DockStyle.Fill
            pnUdc.Dock = DockStyle.Fill
            pnRisc.Dock = DockStyle.Fill

            ' With "O" the menu and tool strips dock to the right edge, and with any other value
            ' they dock to the bottom.
            If strVersoSchermo = "O" Then
                pnMenu.Dock = DockStyle.Right
                pnStrum.Dock = DockStyle.Right
                pnInfo.Dock = DockStyle.Right
                pnMov.Dock = DockStyle.Right
            Else
                pnMenu.Dock = DockStyle.Bottom
                pnStrum.Dock = DockStyle.Bottom
                pnInfo.Dock = DockStyle.Bottom
                pnMov.Dock = DockStyle.Bottom
            End If

            ' These four panels are put inside the reception panel here. ActivatedFirst later sets
            ' their Parent to pnMenu's parent, which replaces this nesting when it runs.
            pnRicm.Controls.Add(pnMov)
            pnRicm.Controls.Add(pnStrum)
            pnRicm.Controls.Add(pnInfo)
            pnRicm.Controls.Add(pnFiltro)

            cbForn.Properties.DropDownRows = 10

            ' Records grRicm's height as it is at load, after the docking above has been applied.
            lGrvHeight = grRicm.Height

            ' Both check boxes come from the RECENT section, and FormClosing writes them back as
            ' "-1" or "0". The default "-1" means auto column sizing starts checked.
            ckBestfit.Checked = oMenu.GetSettingBus("BSRMRICM", "RECENT", ".", "AutoDimCol", "-1", " ", "-1")
            ckUbic.Checked = oMenu.GetSettingBus("BSRMRICM", "RECENT", ".", "ChiediUbic", "0", " ", "0")

            ' bAvviato is set only after every step above has succeeded. If an exception stops
            ' Load earlier, this handler leaves it unset and FormClosing's guard will not hold the
            ' form open.
            bAvviato = True

            Call GctlSetRoules()

            Call GctlApplicaDefaultValue(False)

            ' The pallet-id control can be used only when the generic-labels option was read as
            ' on.
            mp_idpall.Enabled = oCleRicm.bGeneriche

        Catch ex As System.Exception
            ' Every handler here reports exceptions through GestError with the form and the
            ' application's log file, then returns normally.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRMRMRICM_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            ' On a desktop, only the STD and BIGCHAR input modes get a fixed 640x480 non-resizable
            ' window, and other modes keep the designer size. On a handheld the form drops its
            ' border and covers the whole primary screen from the top-left corner.
            If (IsPalmare = False) Then
                If oApp.strInputMode = "STD" Or oApp.strInputMode = "BIGCHAR" Then
                    Me.Height = 480
                    Me.Width = 640
                    Me.FormBorderStyle = FormBorderStyle.FixedSingle
                    Me.MinimumSize = New Size(640, 480)
                End If
            Else
                Me.FormBorderStyle = FormBorderStyle.None
                Me.Height = Screen.PrimaryScreen.Bounds.Height
                Me.Width = Screen.PrimaryScreen.Bounds.Width
                Me.Top = 0
                Me.Left = 0
                Me.MinimumSize = New Size(100, 100)
            End If

            ' Every full-screen panel takes pnInizio's size, so switching panels through
            ' PannelloVisibile keeps the same area on screen.
            pnUdc.Size = pnInizio.Size
            pnApri.Size = pnInizio.Size
            pnForn.Size = pnInizio.Size
            pnRisc.Size = pnInizio.Size
            pnRicm.Size = pnInizio.Size
            pnOpz.Size = pnInizio.Size
            pnInformazioni.Size = pnInizio.Size

            ' pnMov, pnInfo and pnStrum are laid exactly over pnMenu, with the same parent,
            ' position and size, so whichever one is shown takes the menu strip's place.
            pnMov.Location = pnMenu.Location
            pnMov.Parent = pnMenu.Parent
            pnMov.Size = pnMenu.Size

            pnInfo.Location = pnMenu.Location
            pnInfo.Parent = pnMenu.Parent
            pnInfo.Size = pnMenu.Size

            pnStrum.Location = pnMenu.Location
            pnStrum.Parent = pnMenu.Parent
            pnStrum.Size = pnMenu.Size

            pnInfo.Location = pnMenu.Location
            pnInfo.Parent = pnMenu.Parent
            pnInfo.Size = pnMenu.Size

            ' With "O" the filter panel is moved onto the form itself and covers the same area as
            ' pnInizio from the origin. Otherwise it sits in the menu strip's slot like the panels
            ' above.
            If strVersoSchermo = "O" Then
                pnFiltro.Size = pnInizio.Size
                pnFiltro.Location = New Point(0, 0)
                pnFiltro.Parent = Me
            Else
                pnFiltro.Location = pnMenu.Location
                pnFiltro.Size = pnMenu.Size
                pnFiltro.Parent = pnMenu.Parent
            End If

            ' All main panels and single-field input panels are anchored at the origin of their
            ' parents, so they overlap and only visibility decides which one is seen.
            pnInizio.Location = New Point(0, 0)
            pnForn.Location = New Point(0, 0)
            pnRicm.Location = New Point(0, 0)
            pnApri.Location = New Point(0, 0)
            pnUdc.Location = New Point(0, 0)
            pnInformazioni.Location = New Point(0, 0)
            pnRisc.Location = New Point(0, 0)
            pnOpz.Location = New Point(0, 0)
            pnQta.Location = New Point(0, 0)
            pnUdCGen.Location = New Point(0, 0)
            pnFase.Location = New Point(0, 0)
            pnLotto.Location = New Point(0, 0)
            pnScad.Location = New Point(0, 0)
            pnMatri.Location = New Point(0, 0)
            pnUbic.Location = New Point(0, 0)

            ' Each single-field input panel takes pnBC's size so that it covers the barcode
            ' panel's area, while pnBC itself is not moved here.
            pnQta.Size = pnBC.Size
            pnUdCGen.Size = pnBC.Size
            pnFase.Size = pnBC.Size
            pnLotto.Size = pnBC.Size
            pnScad.Size = pnBC.Size
            pnMatri.Size = pnBC.Size
            pnUbic.Size = pnBC.Size

        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Once startup has finished, closing is cancelled whenever pnInizio is hidden, so the user has
    ''' to go back to the initial panel (for example with cmdAnnulla) before the form can close.
    ''' </summary>
    Public Overridable Sub FRMRMRICM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If bAvviato = True And pnInizio.Visible = False Then
                e.Cancel = True
            End If
            ' The two check box states are saved on every close attempt, including attempts
            ' cancelled just above.
            oMenu.SaveSettingBus("BSRMRICM", "RECENT", ".", "AutoDimCol", CStr(IIf(ckBestfit.Checked, "-1", "0")), " ", "NS.", "...", "...")
            oMenu.SaveSettingBus("BSRMRICM", "RECENT", ".", "ChiediUbic", CStr(IIf(ckUbic.Checked, "-1", "0")), " ", "NS.", "...", "...")
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Frees the dataset and the controller bound to the reception grid, and any exception raised
    ''' while disposing them is ignored.
    ''' </summary>
    Public Overridable Sub FRMRMRICM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dsRicm.Dispose()
            dcRicm.Dispose()
        Catch ex As System.Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Routes a key pressed while no input field has focus: it focuses the field the visible panel
    ''' expects, then replays the key there. A single-character key name can only be a letter, and
    ''' "D0" to "D9" are the top-row digits, so stripping the "D" turns for example D7 into "7".
    ''' </summary>
    Public Overridable Sub FRMRMRICM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim bHandled As Boolean = False
        Try
            ' On these panels no field is forced, so the key is left to whichever control already
            ' has it.
            If pnInizio.Visible Or pnRisc.Visible Or pnOpz.Visible Or pnInformazioni.Visible Or pnApri.Visible Then Exit Sub

            ' On the supplier panel only letter keys are replayed, so a top-row digit just moves
            ' focus. The replayed key is also handed to the field's KeyDown handler.
            If pnForn.Visible And (edForn.Focused = False) Then
                edForn.Focus()
                If e.KeyCode.ToString.Length = 1 Then
                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                    edForn_KeyDown(Me, e)
                End If
            End If

            ' On the UdC panel both letters and top-row digits are replayed, and the field's
            ' handler is then called with the same event arguments.
            If pnUdc.Visible And (edBarcodeUdc.Focused = False) Then
                edBarcodeUdc.Focus()
                If e.KeyCode.ToString.Length = 1 Then
                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                    edBarcodeUdc_KeyDown(Me, e)
                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                    edBarcodeUdc_KeyDown(Me, e)
                End If
            End If


            If pnRicm.Visible Then
                ' While the reception grid is focused and enabled, keys are left to the grid for
                ' navigation.
                If Not (grvRicm.Focused And grvRicm.Enabled) Then
                    If bHandled = False Then
                        ' Only the first visible input panel is served, checked in this order:
                        ' lot, serial, expiry, location, quantity, generic UdC, and otherwise the
                        ' barcode field. If that field already has focus, the key reaches it
                        ' directly and nothing is done here.
                        If pnLotto.Visible Then
                            If edLotto.Focused = False Then
                                edLotto.Focus()
                                ' Here letter and digit keys are typed into the field; any other
                                ' key goes to the field's handler.
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edLotto_KeyDown(Me, e)
                                End If
                            End If
                        ElseIf pnMatri.Visible Then
                            If edMatri.Focused = False Then
                                edMatri.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edMatri_KeyDown(Me, e)
                                End If
                            End If
                        ElseIf pnScad.Visible Then
                            If edScad.Focused = False Then
                                edScad.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edScad_KeyDown(Me, e)
                                End If
                            End If
                        ElseIf pnUbic.Visible Then
                            If edUbic.Focused = False Then
                                edUbic.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edUbic_KeyDown(Me, e)
                                End If
                            End If
                        ElseIf pnQta.Visible Then
                            If edQta.Focused = False Then
                                edQta.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edQta_KeyDown(Me, e)
                                End If
                            End If

                        ElseIf pnUdCGen.Visible Then

                            If edUdCGen.Focused = False Then
                                edUdCGen.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edUdCGen_KeyDown(Me, e)
                                End If
                            End If

                        Else
                            ' barcode
                            If edBarcode.Focused = False Then
                                edBarcode.Focus()
                                If e.KeyCode.ToString.Length = 1 Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString)
                                ElseIf e.KeyCode.ToString.Length = 2 AndAlso e.KeyCode.ToString.StartsWith("D") Then
                                    NTSSendKeys.SendWait(0, e.KeyCode.ToString.Substring(1))
                                Else
                                    edBarcode_KeyDown(Me, e)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#Region " Gestione Pulsanti Toolbar "

    ''' <summary>
    ''' Opens the supplier search panel to start a new reception.
    ''' </summary>
    Public Overridable Sub cmdNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuovo.Click
        Try
            Call PannelloVisibile("forn")
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApri.Click
        Try

            ' The document panel is shown only when Apri reports success. On False the current
            ' panel stays as it is.
            If Apri() = False Then Exit Sub
            PannelloVisibile("apri")

        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdUDC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUDC.Click
        Try
            ' Resets the caption to the "no document selected" text before the UdC barcode panel
            ' is shown.
            lbEstremiTmp.Text = strNessunDocSelMess
            Call PannelloVisibile("budc")
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Try
            ' Close goes through FormClosing, which refuses it unless the initial panel is
            ' visible.
            Me.Close()
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region


#Region " Gestione Pulsanti del pannello "

    ''' <summary>
    ''' Toggles on the button caption: with strZoomMess it looks up suppliers and fills the combo,
    ''' and otherwise it returns to free-text input. A call with e set to Nothing always searches,
    ''' skips the three-character minimum and shows no "not found" message, so code can run a silent
    ''' search.
    ''' </summary>
    Public Overridable Sub cmdZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZoom.Click

        Dim i As Integer
        Dim dtForn As New DataTable
        Dim dtForn2 As DataTable
        Try

            If cmdZoom.Text = strZoomMess Or e Is Nothing Then

                If e IsNot Nothing Then
                    If edForn.Text.Length < 3 Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128798825875680601, "Inserire almeno 3 caratteri"))
                        Exit Sub
                    End If
                End If

                ' A False result from TrovaForn ends the search without a message here.
                If oCleRicm.TrovaForn(edForn.Text, dtForn) = False Then Exit Sub

                If dtForn.Rows.Count = 0 Then
                    If e IsNot Nothing Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128799386059936290, "Fornitore inesistente"))
                    End If
                    Exit Sub
                End If

                ' Each combo entry shows the description padded or cut to exactly 25 characters,
                ' then " [C]" when an_tipo is "C", then the account in brackets. For example
                ' "ALFA" with account 12345 shows "ALFA", 21 spaces and "[12345]", while the
                ' account code stays as the combo value.
                dtForn2 = New DataTable
                dtForn2.Columns.Add("cod", GetType(String))
                dtForn2.Columns.Add("val", GetType(String))

                For i = 0 To dtForn.Rows.Count - 1
                    dtForn2.Rows.Add( _
                     NTSCStr(dtForn.Rows(i).Item("an_conto")), _
                     NTSCStr(dtForn.Rows(i).Item("an_descr1")).PadRight(25).Substring(0, 25) & _
                     NTSCStr(IIf(NTSCStr(dtForn.Rows(i).Item("an_tipo")) = "C", " [" & NTSCStr(dtForn.Rows(i).Item("an_tipo")) & "]", "")) & _
                     "[" & NTSCInt(dtForn.Rows(i).Item("an_conto")) & "]")
                Next
                dtForn2.AcceptChanges()

                cbForn.DataSource = dtForn2
                cbForn.ValueMember = "cod"
                cbForn.DisplayMember = "val"

                ' Changing the caption makes the next click take the reset branch.
                cmdZoom.Text = strNuovaRicercaMess

                cbForn.Visible = True
                edForn.Visible = False
            Else

                cbForn.Visible = False
                edForn.Visible = True

                ' Resetting unbinds both the supplier combo and the document grid, so no documents
                ' of the previous supplier stay selectable.
                cbForn.DataSource = Nothing
                grDocu.DataSource = Nothing

                cmdZoom.Text = strZoomMess
            End If
            ' The search text is cleared in both branches, after a search and after a reset.
            edForn.Text = ""
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdSu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSu.Click
        Try
            ' Up and down move the focused row in the document list, but only while a list is
            ' bound.
            If grvDocu.DataSource Is Nothing = False Then
                grvDocu.MovePrev()
            End If
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdGiu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGiu.Click
        Try
            If grvDocu.DataSource Is Nothing = False Then
                grvDocu.MoveNext()
            End If
        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try

            Call PannelloVisibile("iniz")

        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Starts reception of the focused document. It first reloads the selected supplier's documents
    ''' and checks that the chosen one is still among them, identified by number, series, type and
    ''' year, then prepares a new reception and opens the grid.
    ''' </summary>
    Public Overridable Sub cmdConferma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConferma.Click
        Dim dtDoc As New DataTable
        Try
            If grvDocu.DataSource Is Nothing Or grvDocu.FocusedRowHandle < 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128799570096178593, "Prima selezionare un documento"))
                Exit Sub
            End If
            If grvDocu.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If

            ' dtrEstremi keeps the chosen document's row for the steps that follow, and it is
            ' cleared again if the check below fails.
            dtrEstremi = grvDocu.NTSGetCurrentDataRow

            If oCleRicm.TrovaDocu(cbForn.SelectedValue, dtDoc) = False Then Exit Sub
            ' The filter is built as text, with series and type quoted and number and year as
            ' integers, for example "tm_numdoc = 15 AND tm_serie = 'A' AND ...". If nothing
            ' matches, the document has dropped out of the list and the list is refreshed instead.
            If dtDoc.Select("tm_numdoc = " & NTSCInt(dtrEstremi("tm_numdoc")) & " AND tm_serie = '" & NTSCStr(dtrEstremi("tm_serie")) & "' AND tm_tipork = '" & NTSCStr(dtrEstremi("tm_tipork")) & "' AND tm_anno = " & NTSCInt(dtrEstremi("tm_anno"))).Length = 0 Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 128970621774531250, "La ricezione è già stata iniziata da un altro operatore"))
                Call TrovaDocu()
                dtrEstremi = Nothing
                Exit Sub
            End If

            ' The order matters: a new reception is set up first, then the combos are filled, and
            ' only then is the grid opened and coloured. If ApriEColoraRicm reports failure the
            ' handler just stops.
            NuovoRicm()
            Call CaricaCombo()
            If ApriEColoraRicm() = False Then Exit Sub

        Catch ex As System.Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region

End Class
