Imports SytaVan.CLN__STD
Imports System.ComponentModel
Imports SytaVan.CLN_RM
Partial Public Class FRMRMRICM
    Inherits FRM__CHIL

    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        Me.pnInfo.Appearance.Options.UseBackColor = True
        Me.pnInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInfo.Controls.Add(Me.cmdDettArtico)
        Me.pnInfo.Controls.Add(Me.cmdStampaUdC)
        Me.pnInfo.Controls.Add(Me.cmdIndinfo)
        Me.pnInfo.Controls.Add(Me.cmdRistampa)
        Me.pnInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInfo.Location = New System.Drawing.Point(0, 554)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.NTSActiveTrasparency = True
        Me.pnInfo.Size = New System.Drawing.Size(240, 45)
        Me.pnInfo.TabIndex = 16
        Me.pnInfo.Text = "Informazioni"
        Me.pnInfo.Visible = False
        '
        'cmdDettArtico
        '
        Me.cmdDettArtico.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDettArtico.Appearance.Options.UseTextOptions = True
        Me.cmdDettArtico.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDettArtico.ImageText = ""
        Me.cmdDettArtico.Location = New System.Drawing.Point(68, 2)
        Me.cmdDettArtico.Name = "cmdDettArtico"
        Me.cmdDettArtico.NTSContextMenu = Nothing
        Me.cmdDettArtico.Size = New System.Drawing.Size(55, 40)
        Me.cmdDettArtico.TabIndex = 15
        Me.cmdDettArtico.Text = "Dettaglio articolo"
        '
        'cmdStampaUdC
        '
        Me.cmdStampaUdC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampaUdC.Appearance.Options.UseTextOptions = True
        Me.cmdStampaUdC.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdStampaUdC.ImageText = ""
        Me.cmdStampaUdC.Location = New System.Drawing.Point(182, 2)
        Me.cmdStampaUdC.Name = "cmdStampaUdC"
        Me.cmdStampaUdC.NTSContextMenu = Nothing
        Me.cmdStampaUdC.Size = New System.Drawing.Size(55, 40)
        Me.cmdStampaUdC.TabIndex = 14
        Me.cmdStampaUdC.Text = "Stampa UdC"
        '
        'cmdIndinfo
        '
        Me.cmdIndinfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndinfo.Appearance.Options.UseTextOptions = True
        Me.cmdIndinfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdIndinfo.Image = CType(resources.GetObject("cmdIndinfo.Image"), System.Drawing.Image)
        Me.cmdIndinfo.ImageText = ""
        Me.cmdIndinfo.Location = New System.Drawing.Point(3, 2)
        Me.cmdIndinfo.Name = "cmdIndinfo"
        Me.cmdIndinfo.NTSContextMenu = Nothing
        Me.cmdIndinfo.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndinfo.TabIndex = 10
        '
        'cmdEsistenza
        '
        Me.cmdEsistenza.Appearance.Options.UseTextOptions = True
        Me.cmdEsistenza.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEsistenza.ImageText = ""
        Me.cmdEsistenza.Location = New System.Drawing.Point(3, 3)
        Me.cmdEsistenza.Name = "cmdEsistenza"
        Me.cmdEsistenza.NTSContextMenu = Nothing
        Me.cmdEsistenza.Size = New System.Drawing.Size(70, 40)
        Me.cmdEsistenza.TabIndex = 12
        Me.cmdEsistenza.Text = "Esisten. articolo"
        '
        'cmdBarcode
        '
        Me.cmdBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBarcode.Appearance.Options.UseTextOptions = True
        Me.cmdBarcode.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdBarcode.ImageText = ""
        Me.cmdBarcode.Location = New System.Drawing.Point(167, 3)
        Me.cmdBarcode.Name = "cmdBarcode"
        Me.cmdBarcode.NTSContextMenu = Nothing
        Me.cmdBarcode.Size = New System.Drawing.Size(70, 40)
        Me.cmdBarcode.TabIndex = 13
        Me.cmdBarcode.Text = "Visualiz. Barcode"
        '
        'cmdEsisubic
        '
        Me.cmdEsisubic.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdEsisubic.Appearance.Options.UseTextOptions = True
        Me.cmdEsisubic.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdEsisubic.ImageText = ""
        Me.cmdEsisubic.Location = New System.Drawing.Point(85, 3)
        Me.cmdEsisubic.Name = "cmdEsisubic"
        Me.cmdEsisubic.NTSContextMenu = Nothing
        Me.cmdEsisubic.Size = New System.Drawing.Size(70, 40)
        Me.cmdEsisubic.TabIndex = 11
        Me.cmdEsisubic.Text = "Esisten. x ubicaz."
        '
        'pnApri
        '
        Me.pnApri.AllowDrop = True
        Me.pnApri.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnApri.Appearance.Options.UseBackColor = True
        Me.pnApri.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnApri.Controls.Add(Me.ckTuttiOp)
        Me.pnApri.Controls.Add(Me.lbTuttiOp)
        Me.pnApri.Controls.Add(Me.cmdDxApri)
        Me.pnApri.Controls.Add(Me.cmdSxApri)
        Me.pnApri.Controls.Add(Me.cmdGiuApri)
        Me.pnApri.Controls.Add(Me.cmdSuApri)
        Me.pnApri.Controls.Add(Me.grApri)
        Me.pnApri.Controls.Add(Me.cmdConfApri)
        Me.pnApri.Controls.Add(Me.cmdAnnullaApri)
        Me.pnApri.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnApri.Location = New System.Drawing.Point(246, 276)
        Me.pnApri.Name = "pnApri"
        Me.pnApri.NTSActiveTrasparency = True
        Me.pnApri.Size = New System.Drawing.Size(240, 270)
        Me.pnApri.TabIndex = 10
        Me.pnApri.Text = "Apri"
        '
        'ckTuttiOp
        '
        Me.ckTuttiOp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckTuttiOp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTuttiOp.Location = New System.Drawing.Point(78, 231)
        Me.ckTuttiOp.Name = "ckTuttiOp"
        Me.ckTuttiOp.NTSCheckValue = "S"
        Me.ckTuttiOp.NTSUnCheckValue = "N"
        Me.ckTuttiOp.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTuttiOp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTuttiOp.Properties.Appearance.Options.UseBackColor = True
        Me.ckTuttiOp.Properties.Appearance.Options.UseFont = True
        Me.ckTuttiOp.Properties.AutoHeight = False
        Me.ckTuttiOp.Properties.Caption = "Mostra tutti"
        Me.ckTuttiOp.Size = New System.Drawing.Size(83, 19)
        Me.ckTuttiOp.TabIndex = 16
        '
        'lbTuttiOp
        '
        Me.lbTuttiOp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbTuttiOp.AutoSize = True
        Me.lbTuttiOp.BackColor = System.Drawing.Color.Transparent
        Me.lbTuttiOp.Location = New System.Drawing.Point(94, 248)
        Me.lbTuttiOp.Name = "lbTuttiOp"
        Me.lbTuttiOp.NTSDbField = ""
        Me.lbTuttiOp.Size = New System.Drawing.Size(64, 13)
        Me.lbTuttiOp.TabIndex = 17
        Me.lbTuttiOp.Text = "gli operatori"
        Me.lbTuttiOp.Tooltip = ""
        Me.lbTuttiOp.UseMnemonic = False
        '
        'cmdDxApri
        '
        Me.cmdDxApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxApri.Image = CType(resources.GetObject("cmdDxApri.Image"), System.Drawing.Image)
        Me.cmdDxApri.ImageText = ""
        Me.cmdDxApri.Location = New System.Drawing.Point(197, 185)
        Me.cmdDxApri.Name = "cmdDxApri"
        Me.cmdDxApri.NTSContextMenu = Nothing
        Me.cmdDxApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxApri.TabIndex = 15
        '
        'cmdSxApri
        '
        Me.cmdSxApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxApri.Image = CType(resources.GetObject("cmdSxApri.Image"), System.Drawing.Image)
        Me.cmdSxApri.ImageText = ""
        Me.cmdSxApri.Location = New System.Drawing.Point(155, 185)
        Me.cmdSxApri.Name = "cmdSxApri"
        Me.cmdSxApri.NTSContextMenu = Nothing
        Me.cmdSxApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxApri.TabIndex = 15
        '
        'cmdGiuApri
        '
        Me.cmdGiuApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGiuApri.Image = CType(resources.GetObject("cmdGiuApri.Image"), System.Drawing.Image)
        Me.cmdGiuApri.ImageText = ""
        Me.cmdGiuApri.Location = New System.Drawing.Point(45, 185)
        Me.cmdGiuApri.Name = "cmdGiuApri"
        Me.cmdGiuApri.NTSContextMenu = Nothing
        Me.cmdGiuApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuApri.TabIndex = 9
        '
        'cmdSuApri
        '
        Me.cmdSuApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSuApri.Image = CType(resources.GetObject("cmdSuApri.Image"), System.Drawing.Image)
        Me.cmdSuApri.ImageText = ""
        Me.cmdSuApri.Location = New System.Drawing.Point(3, 185)
        Me.cmdSuApri.Name = "cmdSuApri"
        Me.cmdSuApri.NTSContextMenu = Nothing
        Me.cmdSuApri.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuApri.TabIndex = 8
        '
        'grApri
        '
        Me.grApri.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grApri.EmbeddedNavigator.Name = ""
        Me.grApri.Location = New System.Drawing.Point(3, 3)
        Me.grApri.MainView = Me.grvApri
        Me.grApri.Name = "grApri"
        Me.grApri.Size = New System.Drawing.Size(234, 180)
        Me.grApri.TabIndex = 7
        Me.grApri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvApri})
        '
        'grvApri
        '
        Me.grvApri.ActiveFilterEnabled = False
        Me.grvApri.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.an_descr1, Me.tp_mxtipork, Me.tp_mxnumdoc, Me.tp_mxserie, Me.tp_datdoc, Me.tp_mxanno, Me.tb_opnomest})
        Me.grvApri.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvApri.Enabled = False
        Me.grvApri.GridControl = Me.grApri
        Me.grvApri.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.grvApri.MinRowHeight = 14
        Me.grvApri.Name = "grvApri"
        Me.grvApri.NTSAllowDelete = True
        Me.grvApri.NTSAllowInsert = True
        Me.grvApri.NTSAllowUpdate = True
        Me.grvApri.NTSMenuContext = Nothing
        Me.grvApri.OptionsBehavior.Editable = False
        Me.grvApri.OptionsCustomization.AllowRowSizing = True
        Me.grvApri.OptionsFilter.AllowFilterEditor = False
        Me.grvApri.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvApri.OptionsNavigation.UseTabKey = False
        Me.grvApri.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvApri.OptionsView.ColumnAutoWidth = False
        Me.grvApri.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvApri.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvApri.OptionsView.ShowGroupPanel = False
        Me.grvApri.OptionsView.ShowIndicator = False
        Me.grvApri.RowHeight = 14
        '
        'an_descr1
        '
        Me.an_descr1.AppearanceCell.Options.UseBackColor = True
        Me.an_descr1.AppearanceCell.Options.UseTextOptions = True
        Me.an_descr1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.an_descr1.Caption = "Conto"
        Me.an_descr1.Enabled = True
        Me.an_descr1.FieldName = "an_descr1"
        Me.an_descr1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.an_descr1.Name = "an_descr1"
        Me.an_descr1.NTSRepositoryComboBox = Nothing
        Me.an_descr1.NTSRepositoryItemCheck = Nothing
        Me.an_descr1.NTSRepositoryItemMemo = Nothing
        Me.an_descr1.NTSRepositoryItemText = Nothing
        Me.an_descr1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.an_descr1.OptionsFilter.AllowFilter = False
        Me.an_descr1.Visible = True
        Me.an_descr1.VisibleIndex = 0
        Me.an_descr1.Width = 54
        '
        'tp_mxtipork
        '
        Me.tp_mxtipork.AppearanceCell.Options.UseBackColor = True
        Me.tp_mxtipork.AppearanceCell.Options.UseTextOptions = True
        Me.tp_mxtipork.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_mxtipork.Caption = "Tipo"
        Me.tp_mxtipork.Enabled = True
        Me.tp_mxtipork.FieldName = "tp_mxtipork"
        Me.tp_mxtipork.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_mxtipork.Name = "tp_mxtipork"
        Me.tp_mxtipork.NTSRepositoryComboBox = Nothing
        Me.tp_mxtipork.NTSRepositoryItemCheck = Nothing
        Me.tp_mxtipork.NTSRepositoryItemMemo = Nothing
        Me.tp_mxtipork.NTSRepositoryItemText = Nothing
        Me.tp_mxtipork.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_mxtipork.OptionsFilter.AllowFilter = False
        Me.tp_mxtipork.Visible = True
        Me.tp_mxtipork.VisibleIndex = 1
        Me.tp_mxtipork.Width = 30
        '
        'tp_mxnumdoc
        '
        Me.tp_mxnumdoc.AppearanceCell.Options.UseBackColor = True
        Me.tp_mxnumdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tp_mxnumdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_mxnumdoc.Caption = "Numero"
        Me.tp_mxnumdoc.Enabled = True
        Me.tp_mxnumdoc.FieldName = "tp_mxnumdoc"
        Me.tp_mxnumdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_mxnumdoc.Name = "tp_mxnumdoc"
        Me.tp_mxnumdoc.NTSRepositoryComboBox = Nothing
        Me.tp_mxnumdoc.NTSRepositoryItemCheck = Nothing
        Me.tp_mxnumdoc.NTSRepositoryItemMemo = Nothing
        Me.tp_mxnumdoc.NTSRepositoryItemText = Nothing
        Me.tp_mxnumdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_mxnumdoc.OptionsFilter.AllowFilter = False
        Me.tp_mxnumdoc.Visible = True
        Me.tp_mxnumdoc.VisibleIndex = 2
        Me.tp_mxnumdoc.Width = 47
        '
        'tp_mxserie
        '
        Me.tp_mxserie.AppearanceCell.Options.UseBackColor = True
        Me.tp_mxserie.AppearanceCell.Options.UseTextOptions = True
        Me.tp_mxserie.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_mxserie.Caption = "Serie"
        Me.tp_mxserie.Enabled = True
        Me.tp_mxserie.FieldName = "tp_mxserie"
        Me.tp_mxserie.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_mxserie.Name = "tp_mxserie"
        Me.tp_mxserie.NTSRepositoryComboBox = Nothing
        Me.tp_mxserie.NTSRepositoryItemCheck = Nothing
        Me.tp_mxserie.NTSRepositoryItemMemo = Nothing
        Me.tp_mxserie.NTSRepositoryItemText = Nothing
        Me.tp_mxserie.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_mxserie.OptionsFilter.AllowFilter = False
        Me.tp_mxserie.Visible = True
        Me.tp_mxserie.VisibleIndex = 3
        Me.tp_mxserie.Width = 34
        '
        'tp_datdoc
        '
        Me.tp_datdoc.AppearanceCell.Options.UseBackColor = True
        Me.tp_datdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tp_datdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_datdoc.Caption = "Data"
        Me.tp_datdoc.Enabled = True
        Me.tp_datdoc.FieldName = "tp_datdoc"
        Me.tp_datdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_datdoc.Name = "tp_datdoc"
        Me.tp_datdoc.NTSRepositoryComboBox = Nothing
        Me.tp_datdoc.NTSRepositoryItemCheck = Nothing
        Me.tp_datdoc.NTSRepositoryItemMemo = Nothing
        Me.tp_datdoc.NTSRepositoryItemText = Nothing
        Me.tp_datdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_datdoc.OptionsFilter.AllowFilter = False
        Me.tp_datdoc.Visible = True
        Me.tp_datdoc.VisibleIndex = 4
        Me.tp_datdoc.Width = 60
        '
        'tp_mxanno
        '
        Me.tp_mxanno.AppearanceCell.Options.UseBackColor = True
        Me.tp_mxanno.AppearanceCell.Options.UseTextOptions = True
        Me.tp_mxanno.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tp_mxanno.Caption = "Anno"
        Me.tp_mxanno.Enabled = True
        Me.tp_mxanno.FieldName = "tp_mxanno"
        Me.tp_mxanno.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tp_mxanno.Name = "tp_mxanno"
        Me.tp_mxanno.NTSRepositoryComboBox = Nothing
        Me.tp_mxanno.NTSRepositoryItemCheck = Nothing
        Me.tp_mxanno.NTSRepositoryItemMemo = Nothing
        Me.tp_mxanno.NTSRepositoryItemText = Nothing
        Me.tp_mxanno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tp_mxanno.OptionsFilter.AllowFilter = False
        Me.tp_mxanno.Width = 60
        '
        'tb_opnomest
        '
        Me.tb_opnomest.AppearanceCell.Options.UseBackColor = True
        Me.tb_opnomest.AppearanceCell.Options.UseTextOptions = True
        Me.tb_opnomest.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tb_opnomest.Caption = "Oper."
        Me.tb_opnomest.Enabled = True
        Me.tb_opnomest.FieldName = "tb_opnomest"
        Me.tb_opnomest.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tb_opnomest.Name = "tb_opnomest"
        Me.tb_opnomest.NTSRepositoryComboBox = Nothing
        Me.tb_opnomest.NTSRepositoryItemCheck = Nothing
        Me.tb_opnomest.NTSRepositoryItemMemo = Nothing
        Me.tb_opnomest.NTSRepositoryItemText = Nothing
        Me.tb_opnomest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tb_opnomest.OptionsFilter.AllowFilter = False
        Me.tb_opnomest.Visible = True
        Me.tb_opnomest.VisibleIndex = 5
        Me.tb_opnomest.Width = 60
        '
        'cmdConfApri
        '
        Me.cmdConfApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfApri.Image = CType(resources.GetObject("cmdConfApri.Image"), System.Drawing.Image)
        Me.cmdConfApri.ImageText = ""
        Me.cmdConfApri.Location = New System.Drawing.Point(162, 227)
        Me.cmdConfApri.Name = "cmdConfApri"
        Me.cmdConfApri.NTSContextMenu = Nothing
        Me.cmdConfApri.Size = New System.Drawing.Size(75, 40)
        Me.cmdConfApri.TabIndex = 5
        '
        'cmdAnnullaApri
        '
        Me.cmdAnnullaApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaApri.Image = CType(resources.GetObject("cmdAnnullaApri.Image"), System.Drawing.Image)
        Me.cmdAnnullaApri.ImageText = ""
        Me.cmdAnnullaApri.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaApri.Name = "cmdAnnullaApri"
        Me.cmdAnnullaApri.NTSContextMenu = Nothing
        Me.cmdAnnullaApri.Size = New System.Drawing.Size(75, 40)
        Me.cmdAnnullaApri.TabIndex = 4
        '
        'pnUdc
        '
        Me.pnUdc.AllowDrop = True
        Me.pnUdc.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnUdc.Appearance.Options.UseBackColor = True
        Me.pnUdc.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnUdc.Controls.Add(Me.cmdXUdC)
        Me.pnUdc.Controls.Add(Me.lbEstremiTmp)
        Me.pnUdc.Controls.Add(Me.lbUdc)
        Me.pnUdc.Controls.Add(Me.edBarcodeUdc)
        Me.pnUdc.Controls.Add(Me.cmdAnnullaUdC)
        Me.pnUdc.Controls.Add(Me.cmdConfermaUdC)
        Me.pnUdc.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnUdc.Location = New System.Drawing.Point(492, 276)
        Me.pnUdc.Name = "pnUdc"
        Me.pnUdc.NTSActiveTrasparency = True
        Me.pnUdc.Size = New System.Drawing.Size(240, 270)
        Me.pnUdc.TabIndex = 6
        Me.pnUdc.Text = "Nuovo/Apri da UdC"
        '
        'cmdXUdC
        '
        Me.cmdXUdC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdXUdC.Image = CType(resources.GetObject("cmdXUdC.Image"), System.Drawing.Image)
        Me.cmdXUdC.ImageText = ""
        Me.cmdXUdC.Location = New System.Drawing.Point(207, 17)
        Me.cmdXUdC.Name = "cmdXUdC"
        Me.cmdXUdC.NTSContextMenu = Nothing
        Me.cmdXUdC.Size = New System.Drawing.Size(30, 30)
        Me.cmdXUdC.TabIndex = 21
        Me.cmdXUdC.Text = "x"
        '
        'lbEstremiTmp
        '
        Me.lbEstremiTmp.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbEstremiTmp.AutoSize = True
        Me.lbEstremiTmp.BackColor = System.Drawing.Color.Transparent
        Me.lbEstremiTmp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEstremiTmp.Location = New System.Drawing.Point(3, 50)
        Me.lbEstremiTmp.Name = "lbEstremiTmp"
        Me.lbEstremiTmp.NTSDbField = ""
        Me.lbEstremiTmp.Size = New System.Drawing.Size(226, 19)
        Me.lbEstremiTmp.TabIndex = 17
        Me.lbEstremiTmp.Text = "Nessun documento selezionato"
        Me.lbEstremiTmp.Tooltip = ""
        Me.lbEstremiTmp.UseMnemonic = False
        '
        'lbUdc
        '
        Me.lbUdc.AutoSize = True
        Me.lbUdc.BackColor = System.Drawing.Color.Transparent
        Me.lbUdc.Location = New System.Drawing.Point(3, 3)
        Me.lbUdc.Name = "lbUdc"
        Me.lbUdc.NTSDbField = ""
        Me.lbUdc.Size = New System.Drawing.Size(122, 13)
        Me.lbUdc.TabIndex = 10
        Me.lbUdc.Text = "Barcode Unità di Carico:"
        Me.lbUdc.Tooltip = ""
        Me.lbUdc.UseMnemonic = False
        '
        'edBarcodeUdc
        '
        Me.edBarcodeUdc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edBarcodeUdc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edBarcodeUdc.Location = New System.Drawing.Point(3, 19)
        Me.edBarcodeUdc.Name = "edBarcodeUdc"
        Me.edBarcodeUdc.NTSDbField = ""
        Me.edBarcodeUdc.NTSForzaVisZoom = False
        Me.edBarcodeUdc.NTSOldValue = ""
        Me.edBarcodeUdc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edBarcodeUdc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edBarcodeUdc.Properties.AutoHeight = False
        Me.edBarcodeUdc.Properties.MaxLength = 65536
        Me.edBarcodeUdc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edBarcodeUdc.Size = New System.Drawing.Size(199, 26)
        Me.edBarcodeUdc.TabIndex = 16
        '
        'cmdAnnullaUdC
        '
        Me.cmdAnnullaUdC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaUdC.Image = CType(resources.GetObject("cmdAnnullaUdC.Image"), System.Drawing.Image)
        Me.cmdAnnullaUdC.ImageText = ""
        Me.cmdAnnullaUdC.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaUdC.Name = "cmdAnnullaUdC"
        Me.cmdAnnullaUdC.NTSContextMenu = Nothing
        Me.cmdAnnullaUdC.Size = New System.Drawing.Size(75, 40)
        Me.cmdAnnullaUdC.TabIndex = 16
        '
        'cmdConfermaUdC
        '
        Me.cmdConfermaUdC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConfermaUdC.Image = CType(resources.GetObject("cmdConfermaUdC.Image"), System.Drawing.Image)
        Me.cmdConfermaUdC.ImageText = ""
        Me.cmdConfermaUdC.Location = New System.Drawing.Point(162, 227)
        Me.cmdConfermaUdC.Name = "cmdConfermaUdC"
        Me.cmdConfermaUdC.NTSContextMenu = Nothing
        Me.cmdConfermaUdC.Size = New System.Drawing.Size(75, 40)
        Me.cmdConfermaUdC.TabIndex = 2
        '
        'pnInformazioni
        '
        Me.pnInformazioni.AllowDrop = True
        Me.pnInformazioni.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnInformazioni.Appearance.Options.UseBackColor = True
        Me.pnInformazioni.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInformazioni.Controls.Add(Me.cmdBarcode)
        Me.pnInformazioni.Controls.Add(Me.cmdEsisubic)
        Me.pnInformazioni.Controls.Add(Me.cmdEsistenza)
        Me.pnInformazioni.Controls.Add(Me.lbBarcode)
        Me.pnInformazioni.Controls.Add(Me.lbUbiart)
        Me.pnInformazioni.Controls.Add(Me.lbEsiart)
        Me.pnInformazioni.Controls.Add(Me.lbArticolo)
        Me.pnInformazioni.Controls.Add(Me.cmdDxInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdSxInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdSuInfo)
        Me.pnInformazioni.Controls.Add(Me.grInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdGiuInfo)
        Me.pnInformazioni.Controls.Add(Me.cmdAnnullaInfo)
        Me.pnInformazioni.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInformazioni.Enabled = False
        Me.pnInformazioni.Location = New System.Drawing.Point(738, 276)
        Me.pnInformazioni.Name = "pnInformazioni"
        Me.pnInformazioni.NTSActiveTrasparency = True
        Me.pnInformazioni.Size = New System.Drawing.Size(240, 270)
        Me.pnInformazioni.TabIndex = 16
        Me.pnInformazioni.Text = "Informazioni"
        Me.pnInformazioni.Visible = False
        '
        'lbBarcode
        '
        Me.lbBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBarcode.BackColor = System.Drawing.Color.Transparent
        Me.lbBarcode.Location = New System.Drawing.Point(166, 2)
        Me.lbBarcode.Name = "lbBarcode"
        Me.lbBarcode.NTSDbField = ""
        Me.lbBarcode.Size = New System.Drawing.Size(72, 42)
        Me.lbBarcode.TabIndex = 21
        Me.lbBarcode.Tooltip = ""
        Me.lbBarcode.UseMnemonic = False
        '
        'lbUbiart
        '
        Me.lbUbiart.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbUbiart.BackColor = System.Drawing.Color.Transparent
        Me.lbUbiart.Location = New System.Drawing.Point(84, 2)
        Me.lbUbiart.Name = "lbUbiart"
        Me.lbUbiart.NTSDbField = ""
        Me.lbUbiart.Size = New System.Drawing.Size(72, 42)
        Me.lbUbiart.TabIndex = 20
        Me.lbUbiart.Tooltip = ""
        Me.lbUbiart.UseMnemonic = False
        '
        'lbEsiart
        '
        Me.lbEsiart.BackColor = System.Drawing.Color.Transparent
        Me.lbEsiart.Location = New System.Drawing.Point(2, 2)
        Me.lbEsiart.Name = "lbEsiart"
        Me.lbEsiart.NTSDbField = ""
        Me.lbEsiart.Size = New System.Drawing.Size(72, 42)
        Me.lbEsiart.TabIndex = 19
        Me.lbEsiart.Tooltip = ""
        Me.lbEsiart.UseMnemonic = False
        '
        'lbArticolo
        '
        Me.lbArticolo.AutoSize = True
        Me.lbArticolo.BackColor = System.Drawing.Color.Transparent
        Me.lbArticolo.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArticolo.Location = New System.Drawing.Point(3, 45)
        Me.lbArticolo.Name = "lbArticolo"
        Me.lbArticolo.NTSDbField = ""
        Me.lbArticolo.Size = New System.Drawing.Size(56, 18)
        Me.lbArticolo.TabIndex = 18
        Me.lbArticolo.Text = "Articolo"
        Me.lbArticolo.Tooltip = ""
        Me.lbArticolo.UseMnemonic = False
        '
        'cmdDxInfo
        '
        Me.cmdDxInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxInfo.Image = CType(resources.GetObject("cmdDxInfo.Image"), System.Drawing.Image)
        Me.cmdDxInfo.ImageText = ""
        Me.cmdDxInfo.Location = New System.Drawing.Point(197, 227)
        Me.cmdDxInfo.Name = "cmdDxInfo"
        Me.cmdDxInfo.NTSContextMenu = Nothing
        Me.cmdDxInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxInfo.TabIndex = 15
        '
        'cmdSxInfo
        '
        Me.cmdSxInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxInfo.Image = CType(resources.GetObject("cmdSxInfo.Image"), System.Drawing.Image)
        Me.cmdSxInfo.ImageText = ""
        Me.cmdSxInfo.Location = New System.Drawing.Point(157, 227)
        Me.cmdSxInfo.Name = "cmdSxInfo"
        Me.cmdSxInfo.NTSContextMenu = Nothing
        Me.cmdSxInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxInfo.TabIndex = 15
        '
        'cmdSuInfo
        '
        Me.cmdSuInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuInfo.Image = CType(resources.GetObject("cmdSuInfo.Image"), System.Drawing.Image)
        Me.cmdSuInfo.ImageText = ""
        Me.cmdSuInfo.Location = New System.Drawing.Point(73, 227)
        Me.cmdSuInfo.Name = "cmdSuInfo"
        Me.cmdSuInfo.NTSContextMenu = Nothing
        Me.cmdSuInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuInfo.TabIndex = 8
        '
        'grInfo
        '
        Me.grInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grInfo.EmbeddedNavigator.Name = ""
        Me.grInfo.Location = New System.Drawing.Point(3, 67)
        Me.grInfo.MainView = Me.grvInfo
        Me.grInfo.Name = "grInfo"
        Me.grInfo.Size = New System.Drawing.Size(234, 158)
        Me.grInfo.TabIndex = 7
        Me.grInfo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvInfo})
        '
        'grvInfo
        '
        Me.grvInfo.ActiveFilterEnabled = False
        Me.grvInfo.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_maga, Me.xx_ubicaz, Me.xx_barcode, Me.xx_quant})
        Me.grvInfo.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvInfo.Enabled = False
        Me.grvInfo.GridControl = Me.grInfo
        Me.grvInfo.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.grvInfo.MinRowHeight = 14
        Me.grvInfo.Name = "grvInfo"
        Me.grvInfo.NTSAllowDelete = True
        Me.grvInfo.NTSAllowInsert = True
        Me.grvInfo.NTSAllowUpdate = True
        Me.grvInfo.NTSMenuContext = Nothing
        Me.grvInfo.OptionsBehavior.Editable = False
        Me.grvInfo.OptionsCustomization.AllowRowSizing = True
        Me.grvInfo.OptionsFilter.AllowFilterEditor = False
        Me.grvInfo.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvInfo.OptionsNavigation.UseTabKey = False
        Me.grvInfo.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvInfo.OptionsView.ColumnAutoWidth = False
        Me.grvInfo.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvInfo.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvInfo.OptionsView.ShowGroupPanel = False
        Me.grvInfo.OptionsView.ShowIndicator = False
        Me.grvInfo.RowHeight = 14
        '
        'xx_maga
        '
        Me.xx_maga.AppearanceCell.Options.UseBackColor = True
        Me.xx_maga.AppearanceCell.Options.UseTextOptions = True
        Me.xx_maga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_maga.Caption = "Mag."
        Me.xx_maga.Enabled = True
        Me.xx_maga.FieldName = "xx_maga"
        Me.xx_maga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_maga.Name = "xx_maga"
        Me.xx_maga.NTSRepositoryComboBox = Nothing
        Me.xx_maga.NTSRepositoryItemCheck = Nothing
        Me.xx_maga.NTSRepositoryItemMemo = Nothing
        Me.xx_maga.NTSRepositoryItemText = Nothing
        Me.xx_maga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_maga.OptionsFilter.AllowFilter = False
        Me.xx_maga.Visible = True
        Me.xx_maga.VisibleIndex = 0
        Me.xx_maga.Width = 60
        '
        'xx_ubicaz
        '
        Me.xx_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_ubicaz.Caption = "Ubic."
        Me.xx_ubicaz.Enabled = True
        Me.xx_ubicaz.FieldName = "xx_ubicaz"
        Me.xx_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubicaz.Name = "xx_ubicaz"
        Me.xx_ubicaz.NTSRepositoryComboBox = Nothing
        Me.xx_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.xx_ubicaz.NTSRepositoryItemMemo = Nothing
        Me.xx_ubicaz.NTSRepositoryItemText = Nothing
        Me.xx_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubicaz.OptionsFilter.AllowFilter = False
        Me.xx_ubicaz.Visible = True
        Me.xx_ubicaz.VisibleIndex = 1
        Me.xx_ubicaz.Width = 60
        '
        'xx_barcode
        '
        Me.xx_barcode.AppearanceCell.Options.UseBackColor = True
        Me.xx_barcode.AppearanceCell.Options.UseTextOptions = True
        Me.xx_barcode.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_barcode.Caption = "Barcode"
        Me.xx_barcode.Enabled = True
        Me.xx_barcode.FieldName = "xx_barcode"
        Me.xx_barcode.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_barcode.Name = "xx_barcode"
        Me.xx_barcode.NTSRepositoryComboBox = Nothing
        Me.xx_barcode.NTSRepositoryItemCheck = Nothing
        Me.xx_barcode.NTSRepositoryItemMemo = Nothing
        Me.xx_barcode.NTSRepositoryItemText = Nothing
        Me.xx_barcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_barcode.OptionsFilter.AllowFilter = False
        Me.xx_barcode.Visible = True
        Me.xx_barcode.VisibleIndex = 2
        Me.xx_barcode.Width = 60
        '
        'xx_quant
        '
        Me.xx_quant.AppearanceCell.Options.UseBackColor = True
        Me.xx_quant.AppearanceCell.Options.UseTextOptions = True
        Me.xx_quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_quant.Caption = "Qtà"
        Me.xx_quant.Enabled = True
        Me.xx_quant.FieldName = "xx_quant"
        Me.xx_quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_quant.Name = "xx_quant"
        Me.xx_quant.NTSRepositoryComboBox = Nothing
        Me.xx_quant.NTSRepositoryItemCheck = Nothing
        Me.xx_quant.NTSRepositoryItemMemo = Nothing
        Me.xx_quant.NTSRepositoryItemText = Nothing
        Me.xx_quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_quant.OptionsFilter.AllowFilter = False
        Me.xx_quant.Visible = True
        Me.xx_quant.VisibleIndex = 3
        Me.xx_quant.Width = 60
        '
        'cmdGiuInfo
        '
        Me.cmdGiuInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuInfo.Image = CType(resources.GetObject("cmdGiuInfo.Image"), System.Drawing.Image)
        Me.cmdGiuInfo.ImageText = ""
        Me.cmdGiuInfo.Location = New System.Drawing.Point(113, 227)
        Me.cmdGiuInfo.Name = "cmdGiuInfo"
        Me.cmdGiuInfo.NTSContextMenu = Nothing
        Me.cmdGiuInfo.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuInfo.TabIndex = 9
        '
        'cmdAnnullaInfo
        '
        Me.cmdAnnullaInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnullaInfo.Appearance.Options.UseTextOptions = True
        Me.cmdAnnullaInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdAnnullaInfo.Image = CType(resources.GetObject("cmdAnnullaInfo.Image"), System.Drawing.Image)
        Me.cmdAnnullaInfo.ImageText = ""
        Me.cmdAnnullaInfo.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnullaInfo.Name = "cmdAnnullaInfo"
        Me.cmdAnnullaInfo.NTSContextMenu = Nothing
        Me.cmdAnnullaInfo.Size = New System.Drawing.Size(65, 40)
        Me.cmdAnnullaInfo.TabIndex = 4
        '
        'pnLotto
        '
        Me.pnLotto.AllowDrop = True
        Me.pnLotto.Appearance.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
