Imports System.ComponentModel
Imports DevExpress.XtraEditors

Partial Class FRMRMRICM
    Inherits FRM__CHIL
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        Me.mp_ubicaz.Name = "mp_ubicaz"
        Me.mp_ubicaz.NTSRepositoryComboBox = Nothing
        Me.mp_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.mp_ubicaz.NTSRepositoryItemMemo = Nothing
        Me.mp_ubicaz.NTSRepositoryItemText = Nothing
        Me.mp_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_ubicaz.OptionsFilter.AllowFilter = False
        Me.mp_ubicaz.Visible = True
        Me.mp_ubicaz.VisibleIndex = 4
        Me.mp_ubicaz.Width = 60
        Me.xx_ubic.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubic.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubic.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_ubic.Caption = "Picking"
        Me.xx_ubic.Enabled = False
        Me.xx_ubic.FieldName = "xx_ubic"
        Me.xx_ubic.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubic.Name = "xx_ubic"
        Me.xx_ubic.NTSRepositoryComboBox = Nothing
        Me.xx_ubic.NTSRepositoryItemCheck = Nothing
        Me.xx_ubic.NTSRepositoryItemMemo = Nothing
        Me.xx_ubic.NTSRepositoryItemText = Nothing
        Me.xx_ubic.OptionsColumn.AllowEdit = False
        Me.xx_ubic.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubic.OptionsColumn.ReadOnly = True
        Me.xx_ubic.OptionsFilter.AllowFilter = False
        Me.xx_ubic.Visible = True
        Me.xx_ubic.VisibleIndex = 5
        Me.xx_ubic.Width = 60
        Me.xx_ubicst.AppearanceCell.Options.UseBackColor = True
        Me.xx_ubicst.AppearanceCell.Options.UseTextOptions = True
        Me.xx_ubicst.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_ubicst.Caption = "Stock"
        Me.xx_ubicst.Enabled = False
        Me.xx_ubicst.FieldName = "xx_ubicst"
        Me.xx_ubicst.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_ubicst.Name = "xx_ubicst"
        Me.xx_ubicst.NTSRepositoryComboBox = Nothing
        Me.xx_ubicst.NTSRepositoryItemCheck = Nothing
        Me.xx_ubicst.NTSRepositoryItemMemo = Nothing
        Me.xx_ubicst.NTSRepositoryItemText = Nothing
        Me.xx_ubicst.OptionsColumn.AllowEdit = False
        Me.xx_ubicst.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_ubicst.OptionsColumn.ReadOnly = True
        Me.xx_ubicst.OptionsFilter.AllowFilter = False
        Me.xx_ubicst.Visible = True
        Me.xx_ubicst.VisibleIndex = 6
        Me.xx_ubicst.Width = 60
        Me.mp_unmis.AppearanceCell.Options.UseBackColor = True
        Me.mp_unmis.AppearanceCell.Options.UseTextOptions = True
        Me.mp_unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_unmis.Caption = "UM"
        Me.mp_unmis.Enabled = False
        Me.mp_unmis.FieldName = "mp_unmis"
        Me.mp_unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_unmis.Name = "mp_unmis"
        Me.mp_unmis.NTSRepositoryComboBox = Nothing
        Me.mp_unmis.NTSRepositoryItemCheck = Nothing
        Me.mp_unmis.NTSRepositoryItemMemo = Nothing
        Me.mp_unmis.NTSRepositoryItemText = Nothing
        Me.mp_unmis.OptionsColumn.AllowEdit = False
        Me.mp_unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_unmis.OptionsColumn.ReadOnly = True
        Me.mp_unmis.OptionsFilter.AllowFilter = False
        Me.mp_unmis.Visible = True
        Me.mp_unmis.VisibleIndex = 7
        Me.mp_unmis.Width = 34
        Me.mp_colli.AppearanceCell.Options.UseBackColor = True
        Me.mp_colli.AppearanceCell.Options.UseTextOptions = True
        Me.mp_colli.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_colli.Caption = "Colli"
        Me.mp_colli.Enabled = False
        Me.mp_colli.FieldName = "mp_colli"
        Me.mp_colli.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_colli.Name = "mp_colli"
        Me.mp_colli.NTSRepositoryComboBox = Nothing
        Me.mp_colli.NTSRepositoryItemCheck = Nothing
        Me.mp_colli.NTSRepositoryItemMemo = Nothing
        Me.mp_colli.NTSRepositoryItemText = Nothing
        Me.mp_colli.OptionsColumn.AllowEdit = False
        Me.mp_colli.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_colli.OptionsColumn.ReadOnly = True
        Me.mp_colli.OptionsFilter.AllowFilter = False
        Me.mp_colli.Visible = True
        Me.mp_colli.VisibleIndex = 8
        Me.mp_colli.Width = 60
        Me.mp_colliriscr.AppearanceCell.Options.UseBackColor = True
        Me.mp_colliriscr.AppearanceCell.Options.UseTextOptions = True
        Me.mp_colliriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_colliriscr.Caption = "Colli R."
        Me.mp_colliriscr.Enabled = True
        Me.mp_colliriscr.FieldName = "mp_colliriscr"
        Me.mp_colliriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_colliriscr.Name = "mp_colliriscr"
        Me.mp_colliriscr.NTSRepositoryComboBox = Nothing
        Me.mp_colliriscr.NTSRepositoryItemCheck = Nothing
        Me.mp_colliriscr.NTSRepositoryItemMemo = Nothing
        Me.mp_colliriscr.NTSRepositoryItemText = Nothing
        Me.mp_colliriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_colliriscr.OptionsFilter.AllowFilter = False
        Me.mp_colliriscr.Visible = True
        Me.mp_colliriscr.VisibleIndex = 9
        Me.mp_colliriscr.Width = 60
        Me.mp_flcompl.AppearanceCell.Options.UseBackColor = True
        Me.mp_flcompl.AppearanceCell.Options.UseTextOptions = True
        Me.mp_flcompl.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_flcompl.Caption = "Risc."
        Me.mp_flcompl.Enabled = True
        Me.mp_flcompl.FieldName = "mp_flcompl"
        Me.mp_flcompl.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_flcompl.Name = "mp_flcompl"
        Me.mp_flcompl.NTSRepositoryComboBox = Nothing
        Me.mp_flcompl.NTSRepositoryItemCheck = Nothing
        Me.mp_flcompl.NTSRepositoryItemMemo = Nothing
        Me.mp_flcompl.NTSRepositoryItemText = Nothing
        Me.mp_flcompl.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_flcompl.OptionsFilter.AllowFilter = False
        Me.mp_flcompl.Visible = True
        Me.mp_flcompl.VisibleIndex = 10
        Me.mp_flcompl.Width = 60
        Me.mp_tctaglia.AppearanceCell.Options.UseBackColor = True
        Me.mp_tctaglia.AppearanceCell.Options.UseTextOptions = True
        Me.mp_tctaglia.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_tctaglia.Caption = "Taglia"
        Me.mp_tctaglia.Enabled = False
        Me.mp_tctaglia.FieldName = "mp_tctaglia"
        Me.mp_tctaglia.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_tctaglia.Name = "mp_tctaglia"
        Me.mp_tctaglia.NTSRepositoryComboBox = Nothing
        Me.mp_tctaglia.NTSRepositoryItemCheck = Nothing
        Me.mp_tctaglia.NTSRepositoryItemMemo = Nothing
        Me.mp_tctaglia.NTSRepositoryItemText = Nothing
        Me.mp_tctaglia.OptionsColumn.AllowEdit = False
        Me.mp_tctaglia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_tctaglia.OptionsColumn.ReadOnly = True
        Me.mp_tctaglia.OptionsFilter.AllowFilter = False
        Me.mp_tctaglia.Visible = True
        Me.mp_tctaglia.VisibleIndex = 11
        Me.mp_fase.AppearanceCell.Options.UseBackColor = True
        Me.mp_fase.AppearanceCell.Options.UseTextOptions = True
        Me.mp_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_fase.Caption = "Fase"
        Me.mp_fase.Enabled = False
        Me.mp_fase.FieldName = "mp_fase"
        Me.mp_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_fase.Name = "mp_fase"
        Me.mp_fase.NTSRepositoryComboBox = Nothing
        Me.mp_fase.NTSRepositoryItemCheck = Nothing
        Me.mp_fase.NTSRepositoryItemMemo = Nothing
        Me.mp_fase.NTSRepositoryItemText = Nothing
        Me.mp_fase.OptionsColumn.AllowEdit = False
        Me.mp_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_fase.OptionsColumn.ReadOnly = True
        Me.mp_fase.OptionsFilter.AllowFilter = False
        Me.mp_fase.Visible = True
        Me.mp_fase.VisibleIndex = 12
        Me.mp_fase.Width = 60
        Me.mp_commeca.AppearanceCell.Options.UseBackColor = True
        Me.mp_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.mp_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_commeca.Caption = "Comm."
        Me.mp_commeca.Enabled = True
        Me.mp_commeca.FieldName = "mp_commeca"
        Me.mp_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_commeca.Name = "mp_commeca"
        Me.mp_commeca.NTSRepositoryComboBox = Nothing
        Me.mp_commeca.NTSRepositoryItemCheck = Nothing
        Me.mp_commeca.NTSRepositoryItemMemo = Nothing
        Me.mp_commeca.NTSRepositoryItemText = Nothing
        Me.mp_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_commeca.OptionsFilter.AllowFilter = False
        Me.mp_commeca.Visible = True
        Me.mp_commeca.VisibleIndex = 13
        Me.mp_commeca.Width = 60
        Me.mp_codalflot.AppearanceCell.Options.UseBackColor = True
        Me.mp_codalflot.AppearanceCell.Options.UseTextOptions = True
        Me.mp_codalflot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_codalflot.Caption = "Lotto"
        Me.mp_codalflot.Enabled = True
        Me.mp_codalflot.FieldName = "mp_codalflot"
        Me.mp_codalflot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_codalflot.Name = "mp_codalflot"
        Me.mp_codalflot.NTSRepositoryComboBox = Nothing
        Me.mp_codalflot.NTSRepositoryItemCheck = Nothing
        Me.mp_codalflot.NTSRepositoryItemMemo = Nothing
        Me.mp_codalflot.NTSRepositoryItemText = Nothing
        Me.mp_codalflot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_codalflot.OptionsFilter.AllowFilter = False
        Me.mp_codalflot.Visible = True
        Me.mp_codalflot.VisibleIndex = 14
        Me.mp_codalflot.Width = 60
        Me.mp_datscadlot.AppearanceCell.Options.UseBackColor = True
        Me.mp_datscadlot.AppearanceCell.Options.UseTextOptions = True
        Me.mp_datscadlot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_datscadlot.Caption = "Data Scad."
        Me.mp_datscadlot.Enabled = True
        Me.mp_datscadlot.FieldName = "mp_datscadlot"
        Me.mp_datscadlot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_datscadlot.Name = "mp_datscadlot"
        Me.mp_datscadlot.NTSRepositoryComboBox = Nothing
        Me.mp_datscadlot.NTSRepositoryItemCheck = Nothing
        Me.mp_datscadlot.NTSRepositoryItemMemo = Nothing
        Me.mp_datscadlot.NTSRepositoryItemText = Nothing
        Me.mp_datscadlot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_datscadlot.OptionsFilter.AllowFilter = False
        Me.mp_datscadlot.Visible = True
        Me.mp_datscadlot.VisibleIndex = 17
        Me.mp_datscadlot.Width = 60
        Me.mp_matric.AppearanceCell.Options.UseBackColor = True
        Me.mp_matric.AppearanceCell.Options.UseTextOptions = True
        Me.mp_matric.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_matric.Caption = "Matric."
        Me.mp_matric.Enabled = True
        Me.mp_matric.FieldName = "mp_matric"
        Me.mp_matric.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_matric.Name = "mp_matric"
        Me.mp_matric.NTSRepositoryComboBox = Nothing
        Me.mp_matric.NTSRepositoryItemCheck = Nothing
        Me.mp_matric.NTSRepositoryItemMemo = Nothing
        Me.mp_matric.NTSRepositoryItemText = Nothing
        Me.mp_matric.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_matric.OptionsFilter.AllowFilter = False
        Me.mp_matric.Visible = True
        Me.mp_matric.VisibleIndex = 15
        Me.mp_matric.Width = 60
        Me.mp_note.AppearanceCell.Options.UseBackColor = True
        Me.mp_note.AppearanceCell.Options.UseTextOptions = True
        Me.mp_note.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_note.Caption = "Note"
        Me.mp_note.Enabled = True
        Me.mp_note.FieldName = "mp_note"
        Me.mp_note.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_note.Name = "mp_note"
        Me.mp_note.NTSRepositoryComboBox = Nothing
        Me.mp_note.NTSRepositoryItemCheck = Nothing
        Me.mp_note.NTSRepositoryItemMemo = Nothing
        Me.mp_note.NTSRepositoryItemText = Nothing
        Me.mp_note.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_note.OptionsFilter.AllowFilter = False
        Me.mp_note.Visible = True
        Me.mp_note.VisibleIndex = 18
        Me.mp_note.Width = 60
        Me.xx_status.AppearanceCell.Options.UseBackColor = True
        Me.xx_status.AppearanceCell.Options.UseTextOptions = True
        Me.xx_status.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_status.Caption = "Colore"
        Me.xx_status.Enabled = False
        Me.xx_status.FieldName = "xx_status"
        Me.xx_status.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_status.Name = "xx_status"
        Me.xx_status.NTSRepositoryComboBox = Nothing
        Me.xx_status.NTSRepositoryItemCheck = Nothing
        Me.xx_status.NTSRepositoryItemMemo = Nothing
        Me.xx_status.NTSRepositoryItemText = Nothing
        Me.xx_status.OptionsColumn.AllowEdit = False
        Me.xx_status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_status.OptionsColumn.ReadOnly = True
        Me.xx_status.OptionsFilter.AllowFilter = False
        Me.xx_status.Width = 60
        Me.xx_descr.AppearanceCell.Options.UseBackColor = True
        Me.xx_descr.AppearanceCell.Options.UseTextOptions = True
        Me.xx_descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_descr.Caption = "Descr."
        Me.xx_descr.Enabled = True
        Me.xx_descr.FieldName = "xx_descr"
        Me.xx_descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_descr.Name = "xx_descr"
        Me.xx_descr.NTSRepositoryComboBox = Nothing
        Me.xx_descr.NTSRepositoryItemCheck = Nothing
        Me.xx_descr.NTSRepositoryItemMemo = Nothing
        Me.xx_descr.NTSRepositoryItemText = Nothing
        Me.xx_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_descr.OptionsFilter.AllowFilter = False
        Me.xx_descr.Visible = True
        Me.xx_descr.VisibleIndex = 19
        ' 
        ' lbFiltro
        ' 
        Me.lbFiltro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbFiltro.AutoSize = True
        Me.lbFiltro.BackColor = System.Drawing.Color.Transparent
        Me.lbFiltro.Location = New System.Drawing.Point(3, 210)
        Me.lbFiltro.Name = "lbFiltro"
        Me.lbFiltro.NTSDbField = ""
        Me.lbFiltro.Size = New System.Drawing.Size(31, 13)
        Me.lbFiltro.TabIndex = 16
        Me.lbFiltro.Text = "Filtro"
        Me.lbFiltro.Tooltip = ""
        Me.lbFiltro.UseMnemonic = False
        ' 
        ' pnMenu
        ' 
        Me.pnMenu.AllowDrop = True
        Me.pnMenu.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMenu.Appearance.Options.UseBackColor = True
        Me.pnMenu.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMenu.Controls.Add(Me.cmdMov)
        Me.pnMenu.Controls.Add(Me.cmdInfo)
        Me.pnMenu.Controls.Add(Me.cmdStrum)
        Me.pnMenu.Controls.Add(Me.cmdOpzioni)
        Me.pnMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMenu.Location = New System.Drawing.Point(0, 224)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.NTSActiveTrasparency = True
        Me.pnMenu.Size = New System.Drawing.Size(240, 46)
        Me.pnMenu.TabIndex = 15
        Me.pnMenu.Text = "Menu"
        ' 
        ' cmdMov
        ' 
        Me.cmdMov.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMov.Appearance.Options.UseTextOptions = True
        Me.cmdMov.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdMov.ImageText = ""
        Me.cmdMov.Location = New System.Drawing.Point(3, 3)
        Me.cmdMov.Name = "cmdMov"
        Me.cmdMov.NTSContextMenu = Nothing
        Me.cmdMov.Size = New System.Drawing.Size(55, 40)
        Me.cmdMov.TabIndex = 13
        Me.cmdMov.Text = "Cursore griglia"
        ' 
        ' cmdInfo
        ' 
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.ImageText = ""
        Me.cmdInfo.Location = New System.Drawing.Point(126, 3)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.NTSContextMenu = Nothing
        Me.cmdInfo.Size = New System.Drawing.Size(55, 40)
        Me.cmdInfo.TabIndex = 12
        Me.cmdInfo.Text = "Info."
        ' 
        ' cmdStrum
        ' 
        Me.cmdStrum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStrum.ImageText = ""
        Me.cmdStrum.Location = New System.Drawing.Point(59, 3)
        Me.cmdStrum.Name = "cmdStrum"
        Me.cmdStrum.NTSContextMenu = Nothing
        Me.cmdStrum.Size = New System.Drawing.Size(55, 40)
        Me.cmdStrum.TabIndex = 11
        Me.cmdStrum.Text = "Strum."
        ' 
        ' cmdOpzioni
        ' 
        Me.cmdOpzioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpzioni.Image = CType(resources.GetObject("cmdOpzioni.Image"), System.Drawing.Image)
        Me.cmdOpzioni.ImageText = ""
        Me.cmdOpzioni.Location = New System.Drawing.Point(182, 3)
        Me.cmdOpzioni.Name = "cmdOpzioni"
        Me.cmdOpzioni.NTSContextMenu = Nothing
        Me.cmdOpzioni.Size = New System.Drawing.Size(55, 40)
        Me.cmdOpzioni.TabIndex = 10
        ' 
        ' pnBC
        ' 
        Me.pnBC.AllowDrop = True
        Me.pnBC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBC.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnBC.Appearance.Options.UseBackColor = True
        Me.pnBC.Appearance.Options.UseBorderColor = True
        Me.pnBC.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnBC.Controls.Add(Me.edBarcode)
        Me.pnBC.Controls.Add(Me.lbBCColor)
        Me.pnBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnBC.Location = New System.Drawing.Point(0, 0)
        Me.pnBC.Name = "pnBC"
        Me.pnBC.NTSActiveTrasparency = True
        Me.pnBC.Size = New System.Drawing.Size(240, 34)
        Me.pnBC.TabIndex = 15
        Me.pnBC.Text = "BC"
        ' 
        ' edBarcode
        ' 
        Me.edBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edBarcode.Cursor = System.Windows.Forms.Cursors.Default
        Me.edBarcode.Location = New System.Drawing.Point(3, 3)
        Me.edBarcode.Name = "edBarcode"
        Me.edBarcode.NTSDbField = ""
        Me.edBarcode.NTSForzaVisZoom = False
        Me.edBarcode.NTSOldValue = ""
        Me.edBarcode.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edBarcode.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edBarcode.Properties.AutoHeight = False
        Me.edBarcode.Properties.MaxLength = 65536
        Me.edBarcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edBarcode.Size = New System.Drawing.Size(234, 26)
        Me.edBarcode.TabIndex = 11
        ' 
        ' lbBCColor
        ' 
        Me.lbBCColor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBCColor.BackColor = System.Drawing.Color.Transparent
        Me.lbBCColor.Location = New System.Drawing.Point(0, 0)
        Me.lbBCColor.Name = "lbBCColor"
        Me.lbBCColor.NTSDbField = ""
        Me.lbBCColor.Size = New System.Drawing.Size(240, 34)
        Me.lbBCColor.TabIndex = 0
        Me.lbBCColor.Tooltip = ""
        Me.lbBCColor.UseMnemonic = False
        ' 
        ' pnMov
        ' 
        Me.pnMov.AllowDrop = True
        Me.pnMov.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMov.Appearance.Options.UseBackColor = True
        Me.pnMov.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMov.Controls.Add(Me.cmdIndmov)
        Me.pnMov.Controls.Add(Me.cmdDxricm)
        Me.pnMov.Controls.Add(Me.cmdSuricm)
        Me.pnMov.Controls.Add(Me.cmdGiuricm)
        Me.pnMov.Controls.Add(Me.cmdSxricm)
        Me.pnMov.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMov.Location = New System.Drawing.Point(0, 660)
        Me.pnMov.Name = "pnMov"
        Me.pnMov.NTSActiveTrasparency = True
        Me.pnMov.Size = New System.Drawing.Size(240, 45)
        Me.pnMov.TabIndex = 1
        Me.pnMov.Text = "Movimento"
        Me.pnMov.Visible = False
        ' 
        ' cmdIndmov
        ' 
        Me.cmdIndmov.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndmov.Appearance.Options.UseTextOptions = True
        Me.cmdIndmov.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdIndmov.Image = CType(resources.GetObject("cmdIndmov.Image"), System.Drawing.Image)
        Me.cmdIndmov.ImageText = ""
        Me.cmdIndmov.Location = New System.Drawing.Point(3, 2)
        Me.cmdIndmov.Name = "cmdIndmov"
        Me.cmdIndmov.NTSContextMenu = Nothing
        Me.cmdIndmov.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndmov.TabIndex = 10
        ' 
        ' cmdDxricm
        ' 
        Me.cmdDxricm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDxricm.Image = CType(resources.GetObject("cmdDxricm.Image"), System.Drawing.Image)
        Me.cmdDxricm.ImageText = ""
        Me.cmdDxricm.Location = New System.Drawing.Point(197, 2)
        Me.cmdDxricm.Name = "cmdDxricm"
        Me.cmdDxricm.NTSContextMenu = Nothing
        Me.cmdDxricm.Size = New System.Drawing.Size(40, 40)
        Me.cmdDxricm.TabIndex = 14
        ' 
        ' cmdSuricm
        ' 
        Me.cmdSuricm.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSuricm.Image = CType(resources.GetObject("cmdSuricm.Image"), System.Drawing.Image)
        Me.cmdSuricm.ImageText = ""
        Me.cmdSuricm.Location = New System.Drawing.Point(67, 2)
        Me.cmdSuricm.Name = "cmdSuricm"
        Me.cmdSuricm.NTSContextMenu = Nothing
        Me.cmdSuricm.Size = New System.Drawing.Size(40, 40)
        Me.cmdSuricm.TabIndex = 12
        ' 
        ' cmdGiuricm
        ' 
        Me.cmdGiuricm.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiuricm.Image = CType(resources.GetObject("cmdGiuricm.Image"), System.Drawing.Image)
        Me.cmdGiuricm.ImageText = ""
        Me.cmdGiuricm.Location = New System.Drawing.Point(108, 2)
        Me.cmdGiuricm.Name = "cmdGiuricm"
        Me.cmdGiuricm.NTSContextMenu = Nothing
        Me.cmdGiuricm.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiuricm.TabIndex = 13
        ' 
        ' cmdSxricm
        ' 
        Me.cmdSxricm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSxricm.Image = CType(resources.GetObject("cmdSxricm.Image"), System.Drawing.Image)
        Me.cmdSxricm.ImageText = ""
        Me.cmdSxricm.Location = New System.Drawing.Point(156, 2)
        Me.cmdSxricm.Name = "cmdSxricm"
        Me.cmdSxricm.NTSContextMenu = Nothing
        Me.cmdSxricm.Size = New System.Drawing.Size(40, 40)
        Me.cmdSxricm.TabIndex = 11
        ' 
        ' pnStrum
        ' 
        Me.pnStrum.AllowDrop = True
        Me.pnStrum.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStrum.Appearance.Options.UseBackColor = True
        Me.pnStrum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStrum.Controls.Add(Me.cmdSblocca)
        Me.pnStrum.Controls.Add(Me.cmdIndstr)
        Me.pnStrum.Controls.Add(Me.cmdSpezza)
        Me.pnStrum.Controls.Add(Me.cmdVistrattato)
        Me.pnStrum.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStrum.Location = New System.Drawing.Point(0, 606)
        Me.pnStrum.Name = "pnStrum"
        Me.pnStrum.NTSActiveTrasparency = True
        Me.pnStrum.Size = New System.Drawing.Size(240, 46)
        Me.pnStrum.TabIndex = 15
        Me.pnStrum.Text = "Strumenti"
        Me.pnStrum.Visible = False
        ' 
        ' cmdSblocca
        ' 
        Me.cmdSblocca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSblocca.Appearance.Options.UseTextOptions = True
        Me.cmdSblocca.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSblocca.ImageText = ""
        Me.cmdSblocca.Location = New System.Drawing.Point(68, 2)
        Me.cmdSblocca.Name = "cmdSblocca"
        Me.cmdSblocca.NTSContextMenu = Nothing
        Me.cmdSblocca.Size = New System.Drawing.Size(55, 40)
        Me.cmdSblocca.TabIndex = 13
        Me.cmdSblocca.Text = "Sblocca griglia"
        ' 
        ' cmdIndstr
        ' 
        Me.cmdIndstr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndstr.Appearance.Options.UseTextOptions = True
        Me.cmdIndstr.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdIndstr.Image = CType(resources.GetObject("cmdIndstr.Image"), System.Drawing.Image)
        Me.cmdIndstr.ImageText = ""
        Me.cmdIndstr.Location = New System.Drawing.Point(3, 2)
        Me.cmdIndstr.Name = "cmdIndstr"
        Me.cmdIndstr.NTSContextMenu = Nothing
        Me.cmdIndstr.Size = New System.Drawing.Size(57, 40)
        Me.cmdIndstr.TabIndex = 10
        ' 
        ' cmdSpezza
        ' 
        Me.cmdSpezza.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpezza.ImageText = ""
        Me.cmdSpezza.Location = New System.Drawing.Point(125, 2)
        Me.cmdSpezza.Name = "cmdSpezza"
        Me.cmdSpezza.NTSContextMenu = Nothing
        Me.cmdSpezza.Size = New System.Drawing.Size(55, 40)
        Me.cmdSpezza.TabIndex = 12
        Me.cmdSpezza.Text = "Spezza"
        ' 
        ' cmdVistrattato
        ' 
        Me.cmdVistrattato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVistrattato.Appearance.Options.UseTextOptions = True
        Me.cmdVistrattato.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdVistrattato.ImageText = ""
        Me.cmdVistrattato.Location = New System.Drawing.Point(182, 2)
        Me.cmdVistrattato.Name = "cmdVistrattato"
        Me.cmdVistrattato.NTSContextMenu = Nothing
        Me.cmdVistrattato.Size = New System.Drawing.Size(55, 40)
        Me.cmdVistrattato.TabIndex = 11
        Me.cmdVistrattato.Text = "Filtro righe"
        ' 
        ' cmdRistampa
        ' 
        Me.cmdRistampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRistampa.Appearance.Options.UseTextOptions = True
        Me.cmdRistampa.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdRistampa.ImageText = ""
        Me.cmdRistampa.Location = New System.Drawing.Point(125, 2)
        Me.cmdRistampa.Name = "cmdRistampa"
        Me.cmdRistampa.NTSContextMenu = Nothing
        Me.cmdRistampa.Size = New System.Drawing.Size(55, 40)
        Me.cmdRistampa.TabIndex = 13
        Me.cmdRistampa.Text = "Stampa etichetta"
        ' 
        ' pnOpz
        ' 
        Me.pnOpz.AllowDrop = True
        Me.pnOpz.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnOpz.Appearance.Options.UseBackColor = True
        Me.pnOpz.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnOpz.Controls.Add(Me.ckUbic)
        Me.pnOpz.Controls.Add(Me.ckBestfit)
        Me.pnOpz.Controls.Add(Me.cmdStampa)
        Me.pnOpz.Controls.Add(Me.cmdMembc)
        Me.pnOpz.Controls.Add(Me.lbDocu)
        Me.pnOpz.Controls.Add(Me.cmdCompleta)
        Me.pnOpz.Controls.Add(Me.cmdSospendi)
        Me.pnOpz.Controls.Add(Me.cmdAnnullaricm)
        Me.pnOpz.Controls.Add(Me.cmdIndopz)
        Me.pnOpz.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnOpz.Location = New System.Drawing.Point(0, 276)
        Me.pnOpz.Name = "pnOpz"
        Me.pnOpz.NTSActiveTrasparency = True
        Me.pnOpz.Size = New System.Drawing.Size(240, 270)
        Me.pnOpz.TabIndex = 15
        Me.pnOpz.Text = "Movimento"
        Me.pnOpz.Visible = False
        ' 
        ' ckUbic
        ' 
        Me.ckUbic.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckUbic.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckUbic.Location = New System.Drawing.Point(3, 167)
        Me.ckUbic.Name = "ckUbic"
        Me.ckUbic.NTSCheckValue = "S"
        Me.ckUbic.NTSUnCheckValue = "N"
        Me.ckUbic.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckUbic.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckUbic.Properties.Appearance.Options.UseBackColor = True
        Me.ckUbic.Properties.Appearance.Options.UseFont = True
        Me.ckUbic.Properties.AutoHeight = False
        Me.ckUbic.Properties.Caption = "Richiedi ubicazione"
        Me.ckUbic.Size = New System.Drawing.Size(234, 24)
        Me.ckUbic.TabIndex = 20
        ' 
        ' ckBestfit
        ' 
        Me.ckBestfit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ckBestfit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckBestfit.EditValue = True
        Me.ckBestfit.Location = New System.Drawing.Point(3, 197)
        Me.ckBestfit.Name = "ckBestfit"
        Me.ckBestfit.NTSCheckValue = "S"
        Me.ckBestfit.NTSUnCheckValue = "N"
        Me.ckBestfit.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckBestfit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBestfit.Properties.Appearance.Options.UseBackColor = True
        Me.ckBestfit.Properties.Appearance.Options.UseFont = True
        Me.ckBestfit.Properties.AutoHeight = False
        Me.ckBestfit.Properties.Caption = "Dimensione automatica col."
        Me.ckBestfit.Size = New System.Drawing.Size(234, 24)
        Me.ckBestfit.TabIndex = 19
        ' 
        ' cmdStampa
        ' 
        Me.cmdStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampa.Appearance.Options.UseTextOptions = True
        Me.cmdStampa.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdStampa.ImageText = ""
        Me.cmdStampa.Location = New System.Drawing.Point(167, 227)
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.NTSContextMenu = Nothing
        Me.cmdStampa.Size = New System.Drawing.Size(70, 40)
        Me.cmdStampa.TabIndex = 18
        Me.cmdStampa.Text = "Stampa riscontro"
        ' 
        ' cmdMembc
        ' 
        Me.cmdMembc.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdMembc.Appearance.Options.UseTextOptions = True
        Me.cmdMembc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdMembc.ImageText = ""
        Me.cmdMembc.Location = New System.Drawing.Point(85, 227)
        Me.cmdMembc.Name = "cmdMembc"
        Me.cmdMembc.NTSContextMenu = Nothing
        Me.cmdMembc.Size = New System.Drawing.Size(70, 40)
        Me.cmdMembc.TabIndex = 17
        Me.cmdMembc.Text = "Memorizza Barcode"
        ' 
        ' lbDocu
        ' 
        Me.lbDocu.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbDocu.AutoSize = True
        Me.lbDocu.BackColor = System.Drawing.Color.Transparent
        Me.lbDocu.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDocu.Location = New System.Drawing.Point(4, 50)
        Me.lbDocu.Name = "lbDocu"
        Me.lbDocu.NTSDbField = ""
        Me.lbDocu.Size = New System.Drawing.Size(144, 19)
        Me.lbDocu.TabIndex = 16
        Me.lbDocu.Text = "Estremi documento"
        Me.lbDocu.Tooltip = ""
        Me.lbDocu.UseMnemonic = False
        ' 
        ' cmdCompleta
        ' 
        Me.cmdCompleta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCompleta.ImageText = ""
        Me.cmdCompleta.Location = New System.Drawing.Point(167, 3)
        Me.cmdCompleta.Name = "cmdCompleta"
        Me.cmdCompleta.NTSContextMenu = Nothing
        Me.cmdCompleta.Size = New System.Drawing.Size(70, 40)
        Me.cmdCompleta.TabIndex = 15
        Me.cmdCompleta.Text = "Completa"
        ' 
        ' cmdSospendi
        ' 
        Me.cmdSospendi.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdSospendi.ImageText = ""
        Me.cmdSospendi.Location = New System.Drawing.Point(85, 3)
        Me.cmdSospendi.Name = "cmdSospendi"
        Me.cmdSospendi.NTSContextMenu = Nothing
        Me.cmdSospendi.Size = New System.Drawing.Size(70, 40)
        Me.cmdSospendi.TabIndex = 14
        Me.cmdSospendi.Text = "Sospendi"
        ' 
        ' cmdAnnullaricm
        ' 
        Me.cmdAnnullaricm.ImageText = ""
        Me.cmdAnnullaricm.Location = New System.Drawing.Point(3, 3)
        Me.cmdAnnullaricm.Name = "cmdAnnullaricm"
        Me.cmdAnnullaricm.NTSContextMenu = Nothing
        Me.cmdAnnullaricm.Size = New System.Drawing.Size(70, 40)
        Me.cmdAnnullaricm.TabIndex = 13
        Me.cmdAnnullaricm.Text = "Cancella"
        ' 
        ' cmdIndopz
        ' 
        Me.cmdIndopz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdIndopz.Appearance.Options.UseTextOptions = True
        Me.cmdIndopz.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdIndopz.Image = CType(resources.GetObject("cmdIndopz.Image"), System.Drawing.Image)
        Me.cmdIndopz.ImageText = ""
        Me.cmdIndopz.Location = New System.Drawing.Point(3, 227)
        Me.cmdIndopz.Name = "cmdIndopz"
        Me.cmdIndopz.NTSContextMenu = Nothing
        Me.cmdIndopz.Size = New System.Drawing.Size(70, 40)
        Me.cmdIndopz.TabIndex = 10
        ' 
        ' pnInfo
        ' 
        Me.pnInfo.AllowDrop = True
        Me.pnInfo.Appearance.BackColor = System.Drawing.Color.Transparent

    End Sub
End Class
