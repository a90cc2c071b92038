Partial Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        Me.pnLotto.Appearance.Options.UseBackColor = True
        Me.pnLotto.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnLotto.Controls.Add(Me.cmdLotto)
        Me.pnLotto.Controls.Add(Me.lbLotto)
        Me.pnLotto.Controls.Add(Me.edLotto)
        Me.pnLotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnLotto.Location = New System.Drawing.Point(246, 552)
        Me.pnLotto.Name = "pnLotto"
        Me.pnLotto.NTSActiveTrasparency = True
        Me.pnLotto.Size = New System.Drawing.Size(240, 34)
        Me.pnLotto.TabIndex = 16
        Me.pnLotto.Text = "Lotto"
        Me.pnLotto.Visible = False
        '
        'cmdLotto
        '
        Me.cmdLotto.Image = CType(resources.GetObject("cmdLotto.Image"), System.Drawing.Image)
        Me.cmdLotto.ImageText = ""
        Me.cmdLotto.Location = New System.Drawing.Point(1, 1)
        Me.cmdLotto.Name = "cmdLotto"
        Me.cmdLotto.NTSContextMenu = Nothing
        Me.cmdLotto.Size = New System.Drawing.Size(49, 32)
        Me.cmdLotto.TabIndex = 16
        '
        'lbLotto
        '
        Me.lbLotto.AutoSize = True
        Me.lbLotto.BackColor = System.Drawing.Color.Transparent
        Me.lbLotto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLotto.Location = New System.Drawing.Point(52, 10)
        Me.lbLotto.Name = "lbLotto"
        Me.lbLotto.NTSDbField = ""
        Me.lbLotto.Size = New System.Drawing.Size(32, 13)
        Me.lbLotto.TabIndex = 18
        Me.lbLotto.Text = "Lotto"
        Me.lbLotto.Tooltip = ""
        Me.lbLotto.UseMnemonic = False
        '
        'edLotto
        '
        Me.edLotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLotto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edLotto.Location = New System.Drawing.Point(107, 4)
        Me.edLotto.Name = "edLotto"
        Me.edLotto.NTSDbField = ""
        Me.edLotto.NTSForzaVisZoom = False
        Me.edLotto.NTSOldValue = ""
        Me.edLotto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edLotto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edLotto.Properties.AutoHeight = False
        Me.edLotto.Properties.MaxLength = 65536
        Me.edLotto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edLotto.Size = New System.Drawing.Size(130, 26)
        Me.edLotto.TabIndex = 11
        '
        'pnMatri
        '
        Me.pnMatri.AllowDrop = True
        Me.pnMatri.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMatri.Appearance.Options.UseBackColor = True
        Me.pnMatri.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMatri.Controls.Add(Me.cmdMatri)
        Me.pnMatri.Controls.Add(Me.lbMatri)
        Me.pnMatri.Controls.Add(Me.edMatri)
        Me.pnMatri.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMatri.Location = New System.Drawing.Point(246, 592)
        Me.pnMatri.Name = "pnMatri"
        Me.pnMatri.NTSActiveTrasparency = True
        Me.pnMatri.Size = New System.Drawing.Size(240, 34)
        Me.pnMatri.TabIndex = 16
        Me.pnMatri.Text = "Matrica"
        Me.pnMatri.Visible = False
        '
        'cmdMatri
        '
        Me.cmdMatri.Image = CType(resources.GetObject("cmdMatri.Image"), System.Drawing.Image)
        Me.cmdMatri.ImageText = ""
        Me.cmdMatri.Location = New System.Drawing.Point(1, 1)
        Me.cmdMatri.Name = "cmdMatri"
        Me.cmdMatri.NTSContextMenu = Nothing
        Me.cmdMatri.Size = New System.Drawing.Size(49, 32)
        Me.cmdMatri.TabIndex = 19
        '
        'lbMatri
        '
        Me.lbMatri.AutoSize = True
        Me.lbMatri.BackColor = System.Drawing.Color.Transparent
        Me.lbMatri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMatri.Location = New System.Drawing.Point(51, 12)
        Me.lbMatri.Name = "lbMatri"
        Me.lbMatri.NTSDbField = ""
        Me.lbMatri.Size = New System.Drawing.Size(50, 13)
        Me.lbMatri.TabIndex = 19
        Me.lbMatri.Text = "Matricola"
        Me.lbMatri.Tooltip = ""
        Me.lbMatri.UseMnemonic = False
        '
        'edMatri
        '
        Me.edMatri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edMatri.Cursor = System.Windows.Forms.Cursors.Default
        Me.edMatri.Location = New System.Drawing.Point(107, 4)
        Me.edMatri.Name = "edMatri"
        Me.edMatri.NTSDbField = ""
        Me.edMatri.NTSForzaVisZoom = False
        Me.edMatri.NTSOldValue = ""
        Me.edMatri.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edMatri.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edMatri.Properties.AutoHeight = False
        Me.edMatri.Properties.MaxLength = 65536
        Me.edMatri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edMatri.Size = New System.Drawing.Size(130, 26)
        Me.edMatri.TabIndex = 11
        '
        'pnScad
        '
        Me.pnScad.AllowDrop = True
        Me.pnScad.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnScad.Appearance.Options.UseBackColor = True
        Me.pnScad.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnScad.Controls.Add(Me.cmdScad)
        Me.pnScad.Controls.Add(Me.edScad)
        Me.pnScad.Controls.Add(Me.lbScad)
        Me.pnScad.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnScad.Location = New System.Drawing.Point(246, 632)
        Me.pnScad.Name = "pnScad"
        Me.pnScad.NTSActiveTrasparency = True
        Me.pnScad.Size = New System.Drawing.Size(240, 34)
        Me.pnScad.TabIndex = 16
        Me.pnScad.Text = "Data scadenza"
        Me.pnScad.Visible = False
        '
        'cmdScad
        '
        Me.cmdScad.Image = CType(resources.GetObject("cmdScad.Image"), System.Drawing.Image)
        Me.cmdScad.ImageText = ""
        Me.cmdScad.Location = New System.Drawing.Point(1, 1)
        Me.cmdScad.Name = "cmdScad"
        Me.cmdScad.NTSContextMenu = Nothing
        Me.cmdScad.Size = New System.Drawing.Size(49, 32)
        Me.cmdScad.TabIndex = 20
        '
        'edScad
        '
        Me.edScad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edScad.Cursor = System.Windows.Forms.Cursors.Default
        Me.edScad.Location = New System.Drawing.Point(107, 4)
        Me.edScad.Name = "edScad"
        Me.edScad.NTSDbField = ""
        Me.edScad.NTSForzaVisZoom = False
        Me.edScad.NTSOldValue = ""
        Me.edScad.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edScad.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edScad.Properties.AutoHeight = False
        Me.edScad.Properties.MaxLength = 65536
        Me.edScad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edScad.Size = New System.Drawing.Size(130, 26)
        Me.edScad.TabIndex = 21
        '
        'lbScad
        '
        Me.lbScad.AutoSize = True
        Me.lbScad.BackColor = System.Drawing.Color.Transparent
        Me.lbScad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbScad.Location = New System.Drawing.Point(51, 12)
        Me.lbScad.Name = "lbScad"
        Me.lbScad.NTSDbField = ""
        Me.lbScad.Size = New System.Drawing.Size(59, 13)
        Me.lbScad.TabIndex = 20
        Me.lbScad.Text = "Data scad."
        Me.lbScad.Tooltip = ""
        Me.lbScad.UseMnemonic = False
        '
        'pnRisc
        '
        Me.pnRisc.AllowDrop = True
        Me.pnRisc.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnRisc.Appearance.Options.UseBackColor = True
        Me.pnRisc.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnRisc.Controls.Add(Me.cmdGiuTot)
        Me.pnRisc.Controls.Add(Me.cmdConfrisc)
        Me.pnRisc.Controls.Add(Me.cmdSuTot)
        Me.pnRisc.Controls.Add(Me.cmdAnnRisc)
        Me.pnRisc.Controls.Add(Me.lbRiscontro)
        Me.pnRisc.Controls.Add(Me.grRisc)
        Me.pnRisc.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnRisc.Enabled = False
        Me.pnRisc.Location = New System.Drawing.Point(738, 0)
        Me.pnRisc.Name = "pnRisc"
        Me.pnRisc.NTSActiveTrasparency = True
        Me.pnRisc.Size = New System.Drawing.Size(240, 270)
        Me.pnRisc.TabIndex = 19
        Me.pnRisc.Text = "Informazioni"
        Me.pnRisc.Visible = False
        '
        'cmdGiuTot
        '
        Me.cmdGiuTot.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuTot.Image = CType(resources.GetObject("cmdGiuTot.Image"), System.Drawing.Image)
        Me.cmdGiuTot.ImageText = ""
        Me.cmdGiuTot.Location = New System.Drawing.Point(121, 227)
        Me.cmdGiuTot.Name = "cmdGiuTot"
        Me.cmdGiuTot.NTSContextMenu = Nothing
        Me.cmdGiuTot.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuTot.TabIndex = 11
        '
        'cmdConfrisc
        '
        Me.cmdConfrisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfrisc.ImageText = ""
        Me.cmdConfrisc.Location = New System.Drawing.Point(167, 227)
        Me.cmdConfrisc.Name = "cmdConfrisc"
        Me.cmdConfrisc.NTSContextMenu = Nothing
        Me.cmdConfrisc.Size = New System.Drawing.Size(70, 40)
        Me.cmdConfrisc.TabIndex = 18
        Me.cmdConfrisc.Text = "Conferma"
        '
        'cmdSuTot
        '
        Me.cmdSuTot.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuTot.Image = CType(resources.GetObject("cmdSuTot.Image"), System.Drawing.Image)
        Me.cmdSuTot.ImageText = ""
        Me.cmdSuTot.Location = New System.Drawing.Point(79, 227)
        Me.cmdSuTot.Name = "cmdSuTot"
        Me.cmdSuTot.NTSContextMenu = Nothing
        Me.cmdSuTot.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuTot.TabIndex = 10
        '
        'cmdAnnRisc
        '
        Me.cmdAnnRisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnRisc.Appearance.Options.UseTextOptions = True
        Me.cmdAnnRisc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdAnnRisc.Image = CType(resources.GetObject("cmdAnnRisc.Image"), System.Drawing.Image)
        Me.cmdAnnRisc.ImageText = ""
        Me.cmdAnnRisc.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnRisc.Name = "cmdAnnRisc"
        Me.cmdAnnRisc.NTSContextMenu = Nothing
        Me.cmdAnnRisc.Size = New System.Drawing.Size(70, 40)
        Me.cmdAnnRisc.TabIndex = 18
        '
        'lbRiscontro
        '
        Me.lbRiscontro.AutoSize = True
        Me.lbRiscontro.BackColor = System.Drawing.Color.Transparent
        Me.lbRiscontro.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRiscontro.Location = New System.Drawing.Point(3, 3)
        Me.lbRiscontro.Name = "lbRiscontro"
        Me.lbRiscontro.NTSDbField = ""
        Me.lbRiscontro.Size = New System.Drawing.Size(121, 19)
        Me.lbRiscontro.TabIndex = 18
        Me.lbRiscontro.Text = "Riscontro totali:"
        Me.lbRiscontro.Tooltip = ""
        Me.lbRiscontro.UseMnemonic = False
        '
        'grRisc
        '
        Me.grRisc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grRisc.EmbeddedNavigator.Name = ""
        Me.grRisc.Location = New System.Drawing.Point(3, 25)
        Me.grRisc.MainView = Me.grvRisc
        Me.grRisc.Name = "grRisc"
        Me.grRisc.Size = New System.Drawing.Size(234, 199)
        Me.grRisc.TabIndex = 7
        Me.grRisc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvRisc})
        '
        'grvRisc
        '
        Me.grvRisc.ActiveFilterEnabled = False
        Me.grvRisc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_codart, Me.xx_qta, Me.xx_qtarisc, Me.xx_fase, Me.xx_commeca, Me.xx_tctaglia})
        Me.grvRisc.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvRisc.Enabled = False
        Me.grvRisc.GridControl = Me.grRisc
        Me.grvRisc.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvRisc.MinRowHeight = 14
        Me.grvRisc.Name = "grvRisc"
        Me.grvRisc.NTSAllowDelete = True
        Me.grvRisc.NTSAllowInsert = True
        Me.grvRisc.NTSAllowUpdate = True
        Me.grvRisc.NTSMenuContext = Nothing
        Me.grvRisc.OptionsBehavior.Editable = False
        Me.grvRisc.OptionsCustomization.AllowRowSizing = True
        Me.grvRisc.OptionsFilter.AllowFilterEditor = False
        Me.grvRisc.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvRisc.OptionsNavigation.UseTabKey = False
        Me.grvRisc.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvRisc.OptionsView.ColumnAutoWidth = False
        Me.grvRisc.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvRisc.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvRisc.OptionsView.ShowGroupPanel = False
        Me.grvRisc.OptionsView.ShowIndicator = False
        Me.grvRisc.RowHeight = 14
        '
        'xx_codart
        '
        Me.xx_codart.AppearanceCell.Options.UseBackColor = True
        Me.xx_codart.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codart.Caption = "Articolo"
        Me.xx_codart.Enabled = True
        Me.xx_codart.FieldName = "xx_codart"
        Me.xx_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codart.Name = "xx_codart"
        Me.xx_codart.NTSRepositoryComboBox = Nothing
        Me.xx_codart.NTSRepositoryItemCheck = Nothing
        Me.xx_codart.NTSRepositoryItemMemo = Nothing
        Me.xx_codart.NTSRepositoryItemText = Nothing
        Me.xx_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codart.OptionsFilter.AllowFilter = False
        Me.xx_codart.Visible = True
        Me.xx_codart.VisibleIndex = 0
        Me.xx_codart.Width = 45
        '
        'xx_qta
        '
        Me.xx_qta.AppearanceCell.Options.UseBackColor = True
        Me.xx_qta.AppearanceCell.Options.UseTextOptions = True
        Me.xx_qta.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_qta.Caption = "Qta"
        Me.xx_qta.Enabled = True
        Me.xx_qta.FieldName = "xx_qta"
        Me.xx_qta.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_qta.Name = "xx_qta"
        Me.xx_qta.NTSRepositoryComboBox = Nothing
        Me.xx_qta.NTSRepositoryItemCheck = Nothing
        Me.xx_qta.NTSRepositoryItemMemo = Nothing
        Me.xx_qta.NTSRepositoryItemText = Nothing
        Me.xx_qta.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_qta.OptionsFilter.AllowFilter = False
        Me.xx_qta.Visible = True
        Me.xx_qta.VisibleIndex = 3
        Me.xx_qta.Width = 30
        '
        'xx_qtarisc
        '
        Me.xx_qtarisc.AppearanceCell.Options.UseBackColor = True
        Me.xx_qtarisc.AppearanceCell.Options.UseTextOptions = True
        Me.xx_qtarisc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_qtarisc.Caption = "Qta risc."
        Me.xx_qtarisc.Enabled = True
        Me.xx_qtarisc.FieldName = "xx_qtarisc"
        Me.xx_qtarisc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_qtarisc.Name = "xx_qtarisc"
        Me.xx_qtarisc.NTSRepositoryComboBox = Nothing
        Me.xx_qtarisc.NTSRepositoryItemCheck = Nothing
        Me.xx_qtarisc.NTSRepositoryItemMemo = Nothing
        Me.xx_qtarisc.NTSRepositoryItemText = Nothing
        Me.xx_qtarisc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_qtarisc.OptionsFilter.AllowFilter = False
        Me.xx_qtarisc.Visible = True
        Me.xx_qtarisc.VisibleIndex = 4
        Me.xx_qtarisc.Width = 30
        '
        'xx_fase
        '
        Me.xx_fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_fase.Caption = "Fase"
        Me.xx_fase.Enabled = True
        Me.xx_fase.FieldName = "xx_fase"
        Me.xx_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_fase.Name = "xx_fase"
        Me.xx_fase.NTSRepositoryComboBox = Nothing
        Me.xx_fase.NTSRepositoryItemCheck = Nothing
        Me.xx_fase.NTSRepositoryItemMemo = Nothing
        Me.xx_fase.NTSRepositoryItemText = Nothing
        Me.xx_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_fase.OptionsFilter.AllowFilter = False
        Me.xx_fase.Visible = True
        Me.xx_fase.VisibleIndex = 1
        Me.xx_fase.Width = 30
        '
        'xx_commeca
        '
        Me.xx_commeca.AppearanceCell.Options.UseBackColor = True
        Me.xx_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.xx_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_commeca.Caption = "Comm"
        Me.xx_commeca.Enabled = True
        Me.xx_commeca.FieldName = "xx_commeca"
        Me.xx_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_commeca.Name = "xx_commeca"
        Me.xx_commeca.NTSRepositoryComboBox = Nothing
        Me.xx_commeca.NTSRepositoryItemCheck = Nothing
        Me.xx_commeca.NTSRepositoryItemMemo = Nothing
        Me.xx_commeca.NTSRepositoryItemText = Nothing
        Me.xx_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_commeca.OptionsFilter.AllowFilter = False
        Me.xx_commeca.Visible = True
        Me.xx_commeca.VisibleIndex = 2
        Me.xx_commeca.Width = 30
        '
        'xx_tctaglia
        '
        Me.xx_tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.xx_tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.xx_tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_tctaglia.Caption = "Taglia"
        Me.xx_tctaglia.Enabled = True
        Me.xx_tctaglia.FieldName = "xx_tctaglia"
        Me.xx_tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_tctaglia.Name = "xx_tctaglia"
        Me.xx_tctaglia.NTSRepositoryComboBox = Nothing
        Me.xx_tctaglia.NTSRepositoryItemCheck = Nothing
        Me.xx_tctaglia.NTSRepositoryItemMemo = Nothing
        Me.xx_tctaglia.NTSRepositoryItemText = Nothing
        Me.xx_tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_tctaglia.OptionsFilter.AllowFilter = False
        Me.xx_tctaglia.Visible = True
        Me.xx_tctaglia.VisibleIndex = 5
        '
        'pnFase
        '
        Me.pnFase.AllowDrop = True
        Me.pnFase.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnFase.Appearance.Options.UseBackColor = True
        Me.pnFase.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnFase.Controls.Add(Me.cmdFaseok)
        Me.pnFase.Controls.Add(Me.cbFase)
        Me.pnFase.Controls.Add(Me.cmdFase)
        Me.pnFase.Controls.Add(Me.lbFase)
        Me.pnFase.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnFase.Location = New System.Drawing.Point(246, 671)
        Me.pnFase.Name = "pnFase"
        Me.pnFase.NTSActiveTrasparency = True
        Me.pnFase.Size = New System.Drawing.Size(240, 34)
        Me.pnFase.TabIndex = 19
        Me.pnFase.Text = "Fase"
        Me.pnFase.Visible = False
        '
        'cmdFaseok
        '
        Me.cmdFaseok.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdFaseok.ImageText = ""
        Me.cmdFaseok.Location = New System.Drawing.Point(199, 1)
        Me.cmdFaseok.Name = "cmdFaseok"
        Me.cmdFaseok.NTSContextMenu = Nothing
        Me.cmdFaseok.Size = New System.Drawing.Size(40, 32)
        Me.cmdFaseok.TabIndex = 20
        Me.cmdFaseok.Text = "Ok"
        '
        'cbFase
        '
        Me.cbFase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFase.DataSource = Nothing
        Me.cbFase.DisplayMember = ""
        Me.cbFase.Location = New System.Drawing.Point(82, 4)
        Me.cbFase.Name = "cbFase"
        Me.cbFase.NTSDbField = ""
        Me.cbFase.Properties.AutoHeight = False
        Me.cbFase.Properties.DropDownRows = 30
        Me.cbFase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbFase.SelectedValue = ""
        Me.cbFase.Size = New System.Drawing.Size(116, 26)
        Me.cbFase.TabIndex = 19
        Me.cbFase.ValueMember = ""
        '
        'cmdFase
        '
        Me.cmdFase.Image = CType(resources.GetObject("cmdFase.Image"), System.Drawing.Image)
        Me.cmdFase.ImageText = ""
        Me.cmdFase.Location = New System.Drawing.Point(1, 1)
        Me.cmdFase.Name = "cmdFase"
        Me.cmdFase.NTSContextMenu = Nothing
        Me.cmdFase.Size = New System.Drawing.Size(49, 32)
        Me.cmdFase.TabIndex = 16
        '
        'lbFase
        '
        Me.lbFase.AutoSize = True
        Me.lbFase.BackColor = System.Drawing.Color.Transparent
        Me.lbFase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFase.Location = New System.Drawing.Point(52, 12)
        Me.lbFase.Name = "lbFase"
        Me.lbFase.NTSDbField = ""
        Me.lbFase.Size = New System.Drawing.Size(30, 13)
        Me.lbFase.TabIndex = 18
        Me.lbFase.Text = "Fase"
        Me.lbFase.Tooltip = ""
        Me.lbFase.UseMnemonic = False
        '
        'pnFiltro
        '
        Me.pnFiltro.AllowDrop = True
        Me.pnFiltro.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnFiltro.Appearance.Options.UseBackColor = True
        Me.pnFiltro.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnFiltro.Controls.Add(Me.cbFiltro)
        Me.pnFiltro.Controls.Add(Me.cmdIndFiltro)
        Me.pnFiltro.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnFiltro.Location = New System.Drawing.Point(492, 549)
        Me.pnFiltro.Name = "pnFiltro"
        Me.pnFiltro.NTSActiveTrasparency = True
        Me.pnFiltro.Size = New System.Drawing.Size(240, 45)
        Me.pnFiltro.TabIndex = 15
        Me.pnFiltro.Text = "Movimento"
        Me.pnFiltro.Visible = False
        '
        'cbFiltro
        '
        Me.cbFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFiltro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFiltro.DataSource = Nothing
        Me.cbFiltro.DisplayMember = ""
        Me.cbFiltro.Location = New System.Drawing.Point(64, 9)
        Me.cbFiltro.Name = "cbFiltro"
        Me.cbFiltro.NTSDbField = ""
        Me.cbFiltro.Properties.AutoHeight = False
        Me.cbFiltro.Properties.DropDownRows = 30
        Me.cbFiltro.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbFiltro.SelectedValue = ""
        Me.cbFiltro.Size = New System.Drawing.Size(171, 26)
        Me.cbFiltro.TabIndex = 11
        Me.cbFiltro.ValueMember = ""
        '
        'cmdIndFiltro
        '
        Me.cmdIndFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndFiltro.Appearance.Options.UseTextOptions = True
        Me.cmdIndFiltro.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndFiltro.Image = CType(resources.GetObject("cmdIndFiltro.Image"), System.Drawing.Image)
        Me.cmdIndFiltro.ImageText = ""
        Me.cmdIndFiltro.Location = New System.Drawing.Point(3, 2)
        Me.cmdIndFiltro.Name = "cmdIndFiltro"
        Me.cmdIndFiltro.NTSContextMenu = Nothing
        Me.cmdIndFiltro.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndFiltro.TabIndex = 10
        '
        'pnUbic
        '
        Me.pnUbic.AllowDrop = True
        Me.pnUbic.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnUbic.Appearance.Options.UseBackColor = True
        Me.pnUbic.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnUbic.Controls.Add(Me.edUbic)
        Me.pnUbic.Controls.Add(Me.cmdIndUbic)
        Me.pnUbic.Controls.Add(Me.lbUbic)
        Me.pnUbic.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnUbic.Location = New System.Drawing.Point(491, 675)
        Me.pnUbic.Name = "pnUbic"
        Me.pnUbic.NTSActiveTrasparency = True
        Me.pnUbic.Size = New System.Drawing.Size(240, 34)
        Me.pnUbic.TabIndex = 22
        Me.pnUbic.Text = "Data scadenza"
        Me.pnUbic.Visible = False
        '
        'edUbic
        '
        Me.edUbic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edUbic.Cursor = System.Windows.Forms.Cursors.Default
        Me.edUbic.Location = New System.Drawing.Point(107, 4)
        Me.edUbic.Name = "edUbic"
        Me.edUbic.NTSDbField = ""
        Me.edUbic.NTSForzaVisZoom = False
        Me.edUbic.NTSOldValue = ""
        Me.edUbic.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edUbic.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edUbic.Properties.AutoHeight = False
        Me.edUbic.Properties.MaxLength = 65536
        Me.edUbic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edUbic.Size = New System.Drawing.Size(130, 26)
        Me.edUbic.TabIndex = 20
        '
        'cmdIndUbic
        '
        Me.cmdIndUbic.Image = CType(resources.GetObject("cmdIndUbic.Image"), System.Drawing.Image)
        Me.cmdIndUbic.ImageText = ""
        Me.cmdIndUbic.Location = New System.Drawing.Point(1, 1)
        Me.cmdIndUbic.Name = "cmdIndUbic"
        Me.cmdIndUbic.NTSContextMenu = Nothing
        Me.cmdIndUbic.Size = New System.Drawing.Size(49, 32)
        Me.cmdIndUbic.TabIndex = 20
        '
        'lbUbic
        '
        Me.lbUbic.BackColor = System.Drawing.Color.Transparent
        Me.lbUbic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUbic.Location = New System.Drawing.Point(0, 0)
        Me.lbUbic.Name = "lbUbic"
        Me.lbUbic.NTSDbField = ""
        Me.lbUbic.Size = New System.Drawing.Size(241, 34)
        Me.lbUbic.TabIndex = 20
        Me.lbUbic.Text = "                Ubicazione"
        Me.lbUbic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbUbic.Tooltip = ""
        Me.lbUbic.UseMnemonic = False
        '
        'pnUdCGen
        '
        Me.pnUdCGen.AllowDrop = True
        Me.pnUdCGen.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnUdCGen.Appearance.Options.UseBackColor = True
        Me.pnUdCGen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnUdCGen.Controls.Add(Me.edUdCGen)
        Me.pnUdCGen.Controls.Add(Me.cmdUdCGen)
        Me.pnUdCGen.Controls.Add(Me.lbUdCGen)
        Me.pnUdCGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnUdCGen.Location = New System.Drawing.Point(490, 638)
        Me.pnUdCGen.Name = "pnUdCGen"
        Me.pnUdCGen.NTSActiveTrasparency = True
        Me.pnUdCGen.Size = New System.Drawing.Size(240, 34)
        Me.pnUdCGen.TabIndex = 23
        Me.pnUdCGen.Text = "Data scadenza"
        Me.pnUdCGen.Visible = False
        '
        'edUdCGen
        '
        Me.edUdCGen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edUdCGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.edUdCGen.Location = New System.Drawing.Point(108, 5)
        Me.edUdCGen.Name = "edUdCGen"
        Me.edUdCGen.NTSDbField = ""
        Me.edUdCGen.NTSForzaVisZoom = False
        Me.edUdCGen.NTSOldValue = ""
        Me.edUdCGen.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edUdCGen.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edUdCGen.Properties.AutoHeight = False
        Me.edUdCGen.Properties.MaxLength = 65536
        Me.edUdCGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edUdCGen.Size = New System.Drawing.Size(130, 26)
        Me.edUdCGen.TabIndex = 21
        '
        'cmdUdCGen
        '
        Me.cmdUdCGen.Image = CType(resources.GetObject("cmdUdCGen.Image"), System.Drawing.Image)
        Me.cmdUdCGen.ImageText = ""
        Me.cmdUdCGen.Location = New System.Drawing.Point(1, 1)
        Me.cmdUdCGen.Name = "cmdUdCGen"
        Me.cmdUdCGen.NTSContextMenu = Nothing
        Me.cmdUdCGen.Size = New System.Drawing.Size(49, 32)
        Me.cmdUdCGen.TabIndex = 20
    End Sub

End Class
