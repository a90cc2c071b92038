Imports SytaVan.CLN__STD

Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

#Region "Impaginazione"

    'Schermo orizzontale: gli stessi controlli, con le barre dei menu in verticale sulla destra (Load le aggancia a destra)
    Public Overridable Sub InitializeComponentOrizzontale()
        Dim lstPulsanti As List(Of Control)
        Dim lY As Integer
        Try
            InitializeComponent()

            For Each pnBarra As NTSPanel In New NTSPanel() {pnMenu, pnStrum, pnInfo, pnMov}
                lstPulsanti = New List(Of Control)
                For Each ctrl As Control In pnBarra.Controls
                    lstPulsanti.Add(ctrl)
                Next
                ' The buttons keep their left-to-right order, now from top to bottom.
                lstPulsanti.Sort(Function(ctrl1 As Control, ctrl2 As Control) ctrl1.Left.CompareTo(ctrl2.Left))
                lY = 2
                For Each ctrl As Control In lstPulsanti
                    ctrl.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    ctrl.Bounds = New Rectangle(2, lY, 56, ctrl.Height)
                    lY += ctrl.Height + 2
                Next
                pnBarra.Width = 60
            Next

            ' Barcode bar, grid and location buttons leave the right side to the menu bar; with no bar
            ' below, filter caption and location buttons go down into the strip the shrunk grid leaves.
            pnBC.Width = pnRicm.Width - 60
            grRicm.Width = pnRicm.Width - 66
            cmdGiub.Location += New Size(-60, pnMenu.Height)
            cmdSiub.Location += New Size(-60, pnMenu.Height)
            lbFiltro.Top += pnMenu.Height
            ' The filter panel covers the whole form here (ActivatedFirst): shown, it comes up over the
            ' receiving panel.
            AddHandler pnFiltro.VisibleChanged, Sub() pnFiltro.BringToFront()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Modalità BIGCHAR: caratteri più grandi su griglie e campi di immissione
    Public Overridable Sub CaratteriGrandi()
        Try
            If oApp.strInputMode <> "BIGCHAR" Then Exit Sub

            For Each grvGriglia As NTSGridView In New NTSGridView() {grvRicm, grvDocu, grvApri, grvInfo, grvRisc}
                With grvGriglia.Appearance
                    .Row.Font = New System.Drawing.Font(.Row.Font.FontFamily, .Row.Font.Size * 1.5F, .Row.Font.Style)
                    .HeaderPanel.Font = New System.Drawing.Font(.HeaderPanel.Font.FontFamily, .HeaderPanel.Font.Size * 1.5F, .HeaderPanel.Font.Style)
                End With
            Next
            For Each ctrl As Control In New Control() {edBarcode, edBarcodeUdc, edForn, edLotto, edMatri, edScad, edUbic, edQta, edUdCGen, cbForn, cbFase, cbFiltro}
                ctrl.Font = New System.Drawing.Font(ctrl.Font.FontFamily, ctrl.Font.Size * 1.5F, FontStyle.Bold)
            Next
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Mostra solo le colonne facoltative che le righe caricate usano
    Public Overridable Sub MostraColonneEssenziali()
        Dim bUsata As Boolean
        Dim strValore As String
        Try
            For Each grcColonna As NTSGridColumn In New NTSGridColumn() {mp_ump, mp_fase, mp_commeca, mp_tctaglia, mp_codalflot, mp_datscadlot, mp_matric, mp_note, xx_ubic, xx_ubicst}
                bUsata = False
                For Each dtrRiga As DataRow In dsRicm.Tables("MOVPIC").Rows
                    strValore = NTSCStr(dtrRiga(grcColonna.FieldName)).Trim
                    If strValore <> "" And strValore <> "0" Then
                        bUsata = True
                        Exit For
                    End If
                Next
                If grcColonna.Visible <> bUsata Then grcColonna.Visible = bUsata
            Next
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

#End Region

#Region "Ricezione"

    'Crea la ricezione del documento scelto e la apre
    Public Overridable Function NuovoRicm() As Boolean
        Try
            If Not oCleRicm.CreaRicm(dtrEstremi) Then Return False
            Return ApriRicm()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    'Apre (prende in carico) la ricezione del documento scelto: pannello di ricezione con le sue righe
    Public Overridable Function ApriRicm() As Boolean
        Try
            If Not oCleRicm.ApriRicm(dtrEstremi) Then Return False

            lbDocu.Text = oApp.Tr(Me, 133802000000000001, "Doc. |" & NTSCStr(dtrEstremi("tm_tipork")) & "| n° |" & NTSCInt(dtrEstremi("tm_numdoc")) & _
                                  NTSCStr(IIf(NTSCStr(dtrEstremi("tm_serie")).Trim <> "", "/" & NTSCStr(dtrEstremi("tm_serie")).Trim, "")) & _
                                  "| del |" & NTSCDate(dtrEstremi("tm_datdoc")).ToShortDateString & "|")

            ' The panel first: its grid heights exist before the grid is bound and focused.
            PannelloVisibile("ricm")
            Return ApriEColoraRicm()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    '(Ri)carica le righe della ricezione col filtro scelto, colorate per stato
    Public Overridable Function ApriEColoraRicm() As Boolean
        Dim strFiltro As String
        Try
            strFiltro = NTSCStr(cbFiltro.SelectedValue)
            If strFiltro = "" Then strFiltro = "T"

            ' With no prompt open there is no row being answered to carry over.
            If Not (pnLotto.Visible Or pnMatri.Visible Or pnScad.Visible Or pnFase.Visible Or pnUbic.Visible Or pnQta.Visible Or pnUdCGen.Visible) Then oCleRicm.dtrCurrent = Nothing
            If Not oCleRicm.CaricaRicm(dtrEstremi, strFiltro, dsRicm) Then Return False

            ' The grid lets go of the old rows before its source takes the new ones.
            grRicm.DataSource = Nothing
            dcRicm.DataSource = dsRicm.Tables("MOVPIC")
            grRicm.DataSource = dcRicm

            MostraColonneEssenziali()
            If ckBestfit.Checked Then grvRicm.BestFitColumns()

            Return True
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    'Salva le modifiche alle righe della ricezione
    Public Overridable Function Salva() As Boolean
        Try
            ' A cell still being edited is committed to its row first.
            dcRicm.EndEdit()
            If Not oCleRicm.SalvaRicm(dsRicm) Then Return False

            Return True
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

#End Region

#Region "Richieste dopo la lettura"

    'Mostra il pannello della prossima richiesta per la riga letta: scadenza, lotto, matricola, fase, ubicazione; poi quantità e UdC
    Public Overridable Sub ProssimaRichiesta(Optional ByVal strRichiesta As String = "")
        Try
            With oCleRicm.dtrCurrent
                ' Chiedi data scadenza (EXT): only with the extended licence.
                If strRichiesta = "scad" And oCleRicm.bExtended Then
                    edScad.Text = ""
                    MostraRichiesta(pnScad, edScad)
                    Exit Sub
                End If

                ' A lot of a single space is a lot already answered (the default lot).
                If bLotto And NTSCStr(.Item("mp_codalflot")) = "" Then
                    edLotto.Text = ""
                    MostraRichiesta(pnLotto, edLotto)
                    Exit Sub
                End If

                ' The serial announced by the document fills the row without asking.
                If bMatri And NTSCStr(.Item("mp_matric")).Trim = "" Then
                    If strMatriDef <> "" Then
                        .Item("mp_matric") = strMatriDef
                    Else
                        edMatri.Text = ""
                        MostraRichiesta(pnMatri, edMatri)
                        Exit Sub
                    End If
                End If

                ' The phases are asked once: the list is dropped as soon as it is shown.
                If dttFase IsNot Nothing AndAlso dttFase.Rows.Count > 0 Then
                    cbFase.DataSource = dttFase
                    cbFase.ValueMember = "cod"
                    cbFase.DisplayMember = "val"
                    If dttFase.Select("cod = " & lFase).Length > 0 Then
                        cbFase.SelectedValue = lFase
                    Else
                        cbFase.SelectedIndex = 0
                    End If
                    dttFase = Nothing
                    MostraRichiesta(pnFase, cbFase)
                    Exit Sub
                End If

                If bUbic And ckUbic.Checked Then
                    edUbic.Text = NTSCStr(.Item("mp_ubicaz")).Trim
                    cmdSiub.Visible = True
                    cmdGiub.Visible = True
                    grRicm.Height = lMinHeightGrvButton
                    MostraRichiesta(pnUbic, edUbic)
                    Exit Sub
                End If
            End With

            TestUdCGen()

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    'Dopo la lettura di un articolo chiede la quantità riscontrata; poi, con le etichette generiche, l'UdC; altrimenti salva
    Public Overridable Sub TestUdCGen(Optional ByVal strRichiesta As String = "")
        Try
            ' "udc": the quantity was just given; a load unit read is received in full.
            If strRichiesta <> "udc" And strUdC = "" Then
                edQta.Text = ""
                MostraRichiesta(pnQta, edQta)
                Exit Sub
            End If

            If oCleRicm.bGeneriche And NTSCStr(oCleRicm.dtrCurrent("mp_idpall")).Trim = "" Then
                edUdCGen.Text = ""
                MostraRichiesta(pnUdCGen, edUdCGen)
                Exit Sub
            End If

            Salva()
            ' The prompts are over: the next scan goes to the barcode field.
            edBarcode.Focus()

        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Private Sub MostraRichiesta(ByVal pnRichiesta As NTSPanel, ByVal ctrlCampo As Control)
        pnRichiesta.Enabled = True
        pnRichiesta.Visible = True
        pnRichiesta.BringToFront()
        ctrlCampo.Focus()
    End Sub

#End Region

End Class
