Partial Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL

    Public Overridable Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        Me.pnInizio = New SytaVan.NTSPanel
        Me.cmdUDC = New SytaVan.NTSButton
        Me.cmdApri = New SytaVan.NTSButton
        Me.cmdNuovo = New SytaVan.NTSButton
        Me.lbTitolo = New SytaVan.NTSLabel
        Me.cmdEsci = New SytaVan.NTSButton
        Me.pnForn = New SytaVan.NTSPanel
        Me.cbForn = New SytaVan.NTSComboBox
        Me.cmdGiu = New SytaVan.NTSButton
        Me.cmdSu = New SytaVan.NTSButton
        Me.grDocu = New SytaVan.NTSGrid
        Me.grvDocu = New SytaVan.NTSGridView
        Me.tm_tipork = New SytaVan.NTSGridColumn
        Me.tm_numdoc = New SytaVan.NTSGridColumn
        Me.tm_serie = New SytaVan.NTSGridColumn
        Me.tm_datdoc = New SytaVan.NTSGridColumn
        Me.tm_anno = New SytaVan.NTSGridColumn
        Me.cmdConferma = New SytaVan.NTSButton
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.cmdZoom = New SytaVan.NTSButton
        Me.edForn = New SytaVan.NTSTextBoxStr
        Me.lbFornitore = New SytaVan.NTSLabel
        Me.pnRicm = New SytaVan.NTSPanel
        Me.cmdGiub = New SytaVan.NTSButton
        Me.cmdSiub = New SytaVan.NTSButton
        Me.grRicm = New SytaVan.NTSGrid
        Me.grvRicm = New SytaVan.NTSGridView
        Me.mp_idpall = New SytaVan.NTSGridColumn
        Me.mp_codart = New SytaVan.NTSGridColumn
        Me.mp_ump = New SytaVan.NTSGridColumn
        Me.mp_quant = New SytaVan.NTSGridColumn
        Me.mp_quantriscr = New SytaVan.NTSGridColumn
        Me.mp_ubicaz = New SytaVan.NTSGridColumn
        Me.xx_ubic = New SytaVan.NTSGridColumn
        Me.xx_ubicst = New SytaVan.NTSGridColumn
        Me.mp_unmis = New SytaVan.NTSGridColumn
        Me.mp_colli = New SytaVan.NTSGridColumn
        Me.mp_colliriscr = New SytaVan.NTSGridColumn
        Me.mp_flcompl = New SytaVan.NTSGridColumn
        Me.mp_tctaglia = New SytaVan.NTSGridColumn
        Me.mp_fase = New SytaVan.NTSGridColumn
        Me.mp_commeca = New SytaVan.NTSGridColumn
        Me.mp_codalflot = New SytaVan.NTSGridColumn
        Me.mp_datscadlot = New SytaVan.NTSGridColumn
        Me.mp_matric = New SytaVan.NTSGridColumn
        Me.mp_note = New SytaVan.NTSGridColumn
        Me.xx_status = New SytaVan.NTSGridColumn
        Me.xx_descr = New SytaVan.NTSGridColumn
        Me.lbFiltro = New SytaVan.NTSLabel
        Me.pnMenu = New SytaVan.NTSPanel
        Me.cmdMov = New SytaVan.NTSButton
        Me.cmdInfo = New SytaVan.NTSButton
        Me.cmdStrum = New SytaVan.NTSButton
        Me.cmdOpzioni = New SytaVan.NTSButton
        Me.pnBC = New SytaVan.NTSPanel
        Me.edBarcode = New SytaVan.NTSTextBoxStr
        Me.lbBCColor = New SytaVan.NTSLabel
        Me.pnMov = New SytaVan.NTSPanel
        Me.cmdIndmov = New SytaVan.NTSButton
        Me.cmdDxricm = New SytaVan.NTSButton
        Me.cmdSuricm = New SytaVan.NTSButton
        Me.cmdGiuricm = New SytaVan.NTSButton
        Me.cmdSxricm = New SytaVan.NTSButton
        Me.pnStrum = New SytaVan.NTSPanel
        Me.cmdSblocca = New SytaVan.NTSButton
        Me.cmdIndstr = New SytaVan.NTSButton
        Me.cmdSpezza = New SytaVan.NTSButton
        Me.cmdVistrattato = New SytaVan.NTSButton
        Me.cmdRistampa = New SytaVan.NTSButton
        Me.pnOpz = New SytaVan.NTSPanel
        Me.ckUbic = New SytaVan.NTSCheckBox
        Me.ckBestfit = New SytaVan.NTSCheckBox
        Me.cmdStampa = New SytaVan.NTSButton
        Me.cmdMembc = New SytaVan.NTSButton
        Me.lbDocu = New SytaVan.NTSLabel
        Me.cmdCompleta = New SytaVan.NTSButton
        Me.cmdSospendi = New SytaVan.NTSButton
        Me.cmdAnnullaricm = New SytaVan.NTSButton
        Me.cmdIndopz = New SytaVan.NTSButton
        Me.pnInfo = New SytaVan.NTSPanel
        Me.cmdDettArtico = New SytaVan.NTSButton
        Me.cmdStampaUdC = New SytaVan.NTSButton
        Me.cmdIndinfo = New SytaVan.NTSButton
        Me.cmdEsistenza = New SytaVan.NTSButton
        Me.cmdBarcode = New SytaVan.NTSButton
        Me.cmdEsisubic = New SytaVan.NTSButton
        Me.pnApri = New SytaVan.NTSPanel
        Me.ckTuttiOp = New SytaVan.NTSCheckBox
        Me.lbTuttiOp = New SytaVan.NTSLabel
        Me.cmdDxApri = New SytaVan.NTSButton
        Me.cmdSxApri = New SytaVan.NTSButton
        Me.cmdGiuApri = New SytaVan.NTSButton
        Me.cmdSuApri = New SytaVan.NTSButton
        Me.grApri = New SytaVan.NTSGrid
        Me.grvApri = New SytaVan.NTSGridView
        Me.an_descr1 = New SytaVan.NTSGridColumn
        Me.tp_mxtipork = New SytaVan.NTSGridColumn
        Me.tp_mxnumdoc = New SytaVan.NTSGridColumn
        Me.tp_mxserie = New SytaVan.NTSGridColumn
        Me.tp_datdoc = New SytaVan.NTSGridColumn
        Me.tp_mxanno = New SytaVan.NTSGridColumn
        Me.tb_opnomest = New SytaVan.NTSGridColumn
        Me.cmdConfApri = New SytaVan.NTSButton
        Me.cmdAnnullaApri = New SytaVan.NTSButton
        Me.pnUdc = New SytaVan.NTSPanel
        Me.cmdXUdC = New SytaVan.NTSButton
        Me.lbEstremiTmp = New SytaVan.NTSLabel
        Me.lbUdc = New SytaVan.NTSLabel
        Me.edBarcodeUdc = New SytaVan.NTSTextBoxStr
        Me.cmdAnnullaUdC = New SytaVan.NTSButton
        Me.cmdConfermaUdC = New SytaVan.NTSButton
        Me.pnInformazioni = New SytaVan.NTSPanel
        Me.lbBarcode = New SytaVan.NTSLabel
        Me.lbUbiart = New SytaVan.NTSLabel
        Me.lbEsiart = New SytaVan.NTSLabel
        Me.lbArticolo = New SytaVan.NTSLabel
        Me.cmdDxInfo = New SytaVan.NTSButton
        Me.cmdSxInfo = New SytaVan.NTSButton
        Me.cmdSuInfo = New SytaVan.NTSButton
        Me.grInfo = New SytaVan.NTSGrid
        Me.grvInfo = New SytaVan.NTSGridView
        Me.xx_maga = New SytaVan.NTSGridColumn
        Me.xx_ubicaz = New SytaVan.NTSGridColumn
        Me.xx_barcode = New SytaVan.NTSGridColumn
        Me.xx_quant = New SytaVan.NTSGridColumn
        Me.cmdGiuInfo = New SytaVan.NTSButton
        Me.cmdAnnullaInfo = New SytaVan.NTSButton
        Me.pnLotto = New SytaVan.NTSPanel
        Me.cmdLotto = New SytaVan.NTSButton
        Me.lbLotto = New SytaVan.NTSLabel
        Me.edLotto = New SytaVan.NTSTextBoxStr
        Me.pnMatri = New SytaVan.NTSPanel
        Me.cmdMatri = New SytaVan.NTSButton
        Me.lbMatri = New SytaVan.NTSLabel
        Me.edMatri = New SytaVan.NTSTextBoxStr
        Me.pnScad = New SytaVan.NTSPanel
        Me.cmdScad = New SytaVan.NTSButton
        Me.edScad = New SytaVan.NTSTextBoxData
        Me.lbScad = New SytaVan.NTSLabel
        Me.pnRisc = New SytaVan.NTSPanel
        Me.cmdGiuTot = New SytaVan.NTSButton
        Me.cmdConfrisc = New SytaVan.NTSButton
        Me.cmdSuTot = New SytaVan.NTSButton
        Me.cmdAnnRisc = New SytaVan.NTSButton
        Me.lbRiscontro = New SytaVan.NTSLabel
        Me.grRisc = New SytaVan.NTSGrid
        Me.grvRisc = New SytaVan.NTSGridView
        Me.xx_codart = New SytaVan.NTSGridColumn
        Me.xx_qta = New SytaVan.NTSGridColumn
        Me.xx_qtarisc = New SytaVan.NTSGridColumn
        Me.xx_fase = New SytaVan.NTSGridColumn
        Me.xx_commeca = New SytaVan.NTSGridColumn
        Me.xx_tctaglia = New SytaVan.NTSGridColumn
        Me.pnFase = New SytaVan.NTSPanel
        Me.cmdFaseok = New SytaVan.NTSButton
        Me.cbFase = New SytaVan.NTSComboBox
        Me.cmdFase = New SytaVan.NTSButton
        Me.lbFase = New SytaVan.NTSLabel
        Me.pnFiltro = New SytaVan.NTSPanel
        Me.cbFiltro = New SytaVan.NTSComboBox
        Me.cmdIndFiltro = New SytaVan.NTSButton
        Me.pnUbic = New SytaVan.NTSPanel
        Me.edUbic = New SytaVan.NTSTextBoxStr
        Me.cmdIndUbic = New SytaVan.NTSButton
        Me.lbUbic = New SytaVan.NTSLabel
        Me.pnUdCGen = New SytaVan.NTSPanel
        Me.edUdCGen = New SytaVan.NTSTextBoxStr
        Me.cmdUdCGen = New SytaVan.NTSButton
        Me.lbUdCGen = New SytaVan.NTSLabel
        Me.pnQta = New SytaVan.NTSPanel
        Me.edQta = New SytaVan.NTSTextBoxNum
        Me.cmdQta = New SytaVan.NTSButton
        Me.lbQta = New SytaVan.NTSLabel
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnInizio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInizio.SuspendLayout()
        CType(Me.pnForn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnForn.SuspendLayout()
        CType(Me.cbForn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grDocu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDocu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edForn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnRicm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnRicm.SuspendLayout()
        CType(Me.grRicm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvRicm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMenu.SuspendLayout()
        CType(Me.pnBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBC.SuspendLayout()
        CType(Me.edBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMov.SuspendLayout()
        CType(Me.pnStrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStrum.SuspendLayout()
        CType(Me.pnOpz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnOpz.SuspendLayout()
        CType(Me.ckUbic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckBestfit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInfo.SuspendLayout()
        CType(Me.pnApri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnApri.SuspendLayout()
        CType(Me.ckTuttiOp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grApri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvApri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnUdc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnUdc.SuspendLayout()
        CType(Me.edBarcodeUdc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnInformazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInformazioni.SuspendLayout()
        CType(Me.grInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnLotto.SuspendLayout()
        CType(Me.edLotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMatri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMatri.SuspendLayout()
        CType(Me.edMatri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnScad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnScad.SuspendLayout()
        CType(Me.edScad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnRisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnRisc.SuspendLayout()
        CType(Me.grRisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvRisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnFase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFase.SuspendLayout()
        CType(Me.cbFase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFiltro.SuspendLayout()
        CType(Me.cbFiltro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnUbic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnUbic.SuspendLayout()
        CType(Me.edUbic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnUdCGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnUdCGen.SuspendLayout()
        CType(Me.edUdCGen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnQta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnQta.SuspendLayout()
        CType(Me.edQta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmPopup
        '
        Me.frmPopup.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmPopup.Appearance.Options.UseBackColor = True
        Me.frmPopup.Appearance.Options.UseImage = True
        '
        'frmAuto
        '
        Me.frmAuto.Appearance.BackColor = System.Drawing.Color.Black
        Me.frmAuto.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmAuto.Appearance.Options.UseBackColor = True
        Me.frmAuto.Appearance.Options.UseImage = True
        '
        'pnInizio
        '
        Me.pnInizio.AllowDrop = True
        Me.pnInizio.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnInizio.Appearance.Options.UseBackColor = True
        Me.pnInizio.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnInizio.Controls.Add(Me.cmdUDC)
        Me.pnInizio.Controls.Add(Me.cmdApri)
        Me.pnInizio.Controls.Add(Me.cmdNuovo)
        Me.pnInizio.Controls.Add(Me.lbTitolo)
        Me.pnInizio.Controls.Add(Me.cmdEsci)
        Me.pnInizio.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnInizio.Location = New System.Drawing.Point(0, 0)
        Me.pnInizio.Name = "pnInizio"
        Me.pnInizio.NTSActiveTrasparency = True
        Me.pnInizio.Size = New System.Drawing.Size(240, 270)
        Me.pnInizio.TabIndex = 0
        Me.pnInizio.Text = "NTSPanel1"
        '
        'cmdUDC
        '
        Me.cmdUDC.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdUDC.Image = CType(resources.GetObject("cmdUDC.Image"), System.Drawing.Image)
        Me.cmdUDC.ImageText = ""
        Me.cmdUDC.Location = New System.Drawing.Point(25, 149)
        Me.cmdUDC.Name = "cmdUDC"
        Me.cmdUDC.NTSContextMenu = Nothing
        Me.cmdUDC.Size = New System.Drawing.Size(187, 40)
        Me.cmdUDC.TabIndex = 2
        Me.cmdUDC.Text = "Nuovo/Apri da unità di carico"
        '
        'cmdApri
        '
        Me.cmdApri.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdApri.Image = CType(resources.GetObject("cmdApri.Image"), System.Drawing.Image)
        Me.cmdApri.ImageText = ""
        Me.cmdApri.Location = New System.Drawing.Point(132, 90)
        Me.cmdApri.Name = "cmdApri"
        Me.cmdApri.NTSContextMenu = Nothing
        Me.cmdApri.Size = New System.Drawing.Size(80, 40)
        Me.cmdApri.TabIndex = 1
        Me.cmdApri.Text = "Apri"
        '
        'cmdNuovo
        '
        Me.cmdNuovo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdNuovo.Image = CType(resources.GetObject("cmdNuovo.Image"), System.Drawing.Image)
        Me.cmdNuovo.ImageText = ""
        Me.cmdNuovo.Location = New System.Drawing.Point(25, 90)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.NTSContextMenu = Nothing
        Me.cmdNuovo.Size = New System.Drawing.Size(80, 40)
        Me.cmdNuovo.TabIndex = 0
        Me.cmdNuovo.Text = "Nuovo"
        '
        'lbTitolo
        '
        Me.lbTitolo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lbTitolo.AutoSize = True
        Me.lbTitolo.BackColor = System.Drawing.Color.Transparent
        Me.lbTitolo.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitolo.Location = New System.Drawing.Point(18, 36)
        Me.lbTitolo.Name = "lbTitolo"
        Me.lbTitolo.NTSDbField = ""
        Me.lbTitolo.Size = New System.Drawing.Size(205, 25)
        Me.lbTitolo.TabIndex = 5
        Me.lbTitolo.Text = "Ricevimento merci"
        Me.lbTitolo.Tooltip = ""
        Me.lbTitolo.UseMnemonic = False
        '
        'cmdEsci
        '
        Me.cmdEsci.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageText = ""
        Me.cmdEsci.Location = New System.Drawing.Point(80, 227)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.NTSContextMenu = Nothing
        Me.cmdEsci.Size = New System.Drawing.Size(80, 40)
        Me.cmdEsci.TabIndex = 4
        Me.cmdEsci.Text = "Esci"
        '
        'pnForn
        '
        Me.pnForn.AllowDrop = True
        Me.pnForn.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnForn.Appearance.Options.UseBackColor = True
        Me.pnForn.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnForn.Controls.Add(Me.cbForn)
        Me.pnForn.Controls.Add(Me.cmdGiu)
        Me.pnForn.Controls.Add(Me.cmdSu)
        Me.pnForn.Controls.Add(Me.grDocu)
        Me.pnForn.Controls.Add(Me.cmdConferma)
        Me.pnForn.Controls.Add(Me.cmdAnnulla)
        Me.pnForn.Controls.Add(Me.cmdZoom)
        Me.pnForn.Controls.Add(Me.edForn)
        Me.pnForn.Controls.Add(Me.lbFornitore)
        Me.pnForn.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnForn.Location = New System.Drawing.Point(246, 0)
        Me.pnForn.Name = "pnForn"
        Me.pnForn.NTSActiveTrasparency = True
        Me.pnForn.Size = New System.Drawing.Size(240, 270)
        Me.pnForn.TabIndex = 1
        Me.pnForn.Text = "NTSPanel1"
        '
        'cbForn
        '
        Me.cbForn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbForn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbForn.DataSource = Nothing
        Me.cbForn.DisplayMember = ""
        Me.cbForn.Location = New System.Drawing.Point(3, 17)
        Me.cbForn.Name = "cbForn"
        Me.cbForn.NTSDbField = ""
        Me.cbForn.Properties.AutoHeight = False
        Me.cbForn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbForn.Properties.DropDownRows = 30
        Me.cbForn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbForn.SelectedValue = ""
        Me.cbForn.Size = New System.Drawing.Size(158, 26)
        Me.cbForn.TabIndex = 10
        Me.cbForn.ValueMember = ""
        '
        'cmdGiu
        '
        Me.cmdGiu.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdGiu.Image = CType(resources.GetObject("cmdGiu.Image"), System.Drawing.Image)
        Me.cmdGiu.ImageText = ""
        Me.cmdGiu.Location = New System.Drawing.Point(121, 227)
        Me.cmdGiu.Name = "cmdGiu"
        Me.cmdGiu.NTSContextMenu = Nothing
        Me.cmdGiu.Size = New System.Drawing.Size(40, 40)
        Me.cmdGiu.TabIndex = 9
        '
        'cmdSu
        '
        Me.cmdSu.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSu.Image = CType(resources.GetObject("cmdSu.Image"), System.Drawing.Image)
        Me.cmdSu.ImageText = ""
        Me.cmdSu.Location = New System.Drawing.Point(79, 227)
        Me.cmdSu.Name = "cmdSu"
        Me.cmdSu.NTSContextMenu = Nothing
        Me.cmdSu.Size = New System.Drawing.Size(40, 40)
        Me.cmdSu.TabIndex = 8
        '
        'grDocu
        '
        Me.grDocu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grDocu.EmbeddedNavigator.Name = ""
        Me.grDocu.Location = New System.Drawing.Point(3, 49)
        Me.grDocu.MainView = Me.grvDocu
        Me.grDocu.Name = "grDocu"
        Me.grDocu.Size = New System.Drawing.Size(234, 175)
        Me.grDocu.TabIndex = 7
        Me.grDocu.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDocu})
        '
        'grvDocu
        '
        Me.grvDocu.ActiveFilterEnabled = False
        Me.grvDocu.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.tm_tipork, Me.tm_numdoc, Me.tm_serie, Me.tm_datdoc, Me.tm_anno})
        Me.grvDocu.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvDocu.Enabled = False
        Me.grvDocu.GridControl = Me.grDocu
        Me.grvDocu.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvDocu.MinRowHeight = 14
        Me.grvDocu.Name = "grvDocu"
        Me.grvDocu.NTSAllowDelete = True
        Me.grvDocu.NTSAllowInsert = True
        Me.grvDocu.NTSAllowUpdate = True
        Me.grvDocu.NTSMenuContext = Nothing
        Me.grvDocu.OptionsBehavior.Editable = False
        Me.grvDocu.OptionsCustomization.AllowRowSizing = True
        Me.grvDocu.OptionsFilter.AllowFilterEditor = False
        Me.grvDocu.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvDocu.OptionsNavigation.UseTabKey = False
        Me.grvDocu.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvDocu.OptionsView.ColumnAutoWidth = False
        Me.grvDocu.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvDocu.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvDocu.OptionsView.ShowGroupPanel = False
        Me.grvDocu.OptionsView.ShowIndicator = False
        Me.grvDocu.RowHeight = 14
        '
        'tm_tipork
        '
        Me.tm_tipork.AppearanceCell.Options.UseBackColor = True
        Me.tm_tipork.AppearanceCell.Options.UseTextOptions = True
        Me.tm_tipork.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tm_tipork.Caption = "Tipo"
        Me.tm_tipork.Enabled = True
        Me.tm_tipork.FieldName = "tm_tipork"
        Me.tm_tipork.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_tipork.Name = "tm_tipork"
        Me.tm_tipork.NTSRepositoryComboBox = Nothing
        Me.tm_tipork.NTSRepositoryItemCheck = Nothing
        Me.tm_tipork.NTSRepositoryItemMemo = Nothing
        Me.tm_tipork.NTSRepositoryItemText = Nothing
        Me.tm_tipork.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_tipork.OptionsFilter.AllowFilter = False
        Me.tm_tipork.Visible = True
        Me.tm_tipork.VisibleIndex = 0
        Me.tm_tipork.Width = 60
        '
        'tm_numdoc
        '
        Me.tm_numdoc.AppearanceCell.Options.UseBackColor = True
        Me.tm_numdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tm_numdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tm_numdoc.Caption = "Num."
        Me.tm_numdoc.Enabled = True
        Me.tm_numdoc.FieldName = "tm_numdoc"
        Me.tm_numdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_numdoc.Name = "tm_numdoc"
        Me.tm_numdoc.NTSRepositoryComboBox = Nothing
        Me.tm_numdoc.NTSRepositoryItemCheck = Nothing
        Me.tm_numdoc.NTSRepositoryItemMemo = Nothing
        Me.tm_numdoc.NTSRepositoryItemText = Nothing
        Me.tm_numdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_numdoc.OptionsFilter.AllowFilter = False
        Me.tm_numdoc.Visible = True
        Me.tm_numdoc.VisibleIndex = 1
        Me.tm_numdoc.Width = 47
        '
        'tm_serie
        '
        Me.tm_serie.AppearanceCell.Options.UseBackColor = True
        Me.tm_serie.AppearanceCell.Options.UseTextOptions = True
        Me.tm_serie.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tm_serie.Caption = "Serie"
        Me.tm_serie.Enabled = True
        Me.tm_serie.FieldName = "tm_serie"
        Me.tm_serie.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_serie.Name = "tm_serie"
        Me.tm_serie.NTSRepositoryComboBox = Nothing
        Me.tm_serie.NTSRepositoryItemCheck = Nothing
        Me.tm_serie.NTSRepositoryItemMemo = Nothing
        Me.tm_serie.NTSRepositoryItemText = Nothing
        Me.tm_serie.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_serie.OptionsFilter.AllowFilter = False
        Me.tm_serie.Visible = True
        Me.tm_serie.VisibleIndex = 2
        Me.tm_serie.Width = 35
        '
        'tm_datdoc
        '
        Me.tm_datdoc.AppearanceCell.Options.UseBackColor = True
        Me.tm_datdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tm_datdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tm_datdoc.Caption = "Data"
        Me.tm_datdoc.Enabled = True
        Me.tm_datdoc.FieldName = "tm_datdoc"
        Me.tm_datdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_datdoc.Name = "tm_datdoc"
        Me.tm_datdoc.NTSRepositoryComboBox = Nothing
        Me.tm_datdoc.NTSRepositoryItemCheck = Nothing
        Me.tm_datdoc.NTSRepositoryItemMemo = Nothing
        Me.tm_datdoc.NTSRepositoryItemText = Nothing
        Me.tm_datdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_datdoc.OptionsFilter.AllowFilter = False
        Me.tm_datdoc.Visible = True
        Me.tm_datdoc.VisibleIndex = 3
        Me.tm_datdoc.Width = 60
        '
        'tm_anno
        '
        Me.tm_anno.AppearanceCell.Options.UseBackColor = True
        Me.tm_anno.AppearanceCell.Options.UseTextOptions = True
        Me.tm_anno.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.tm_anno.Caption = "Anno"
        Me.tm_anno.Enabled = True
        Me.tm_anno.FieldName = "tm_anno"
        Me.tm_anno.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_anno.Name = "tm_anno"
        Me.tm_anno.NTSRepositoryComboBox = Nothing
        Me.tm_anno.NTSRepositoryItemCheck = Nothing
        Me.tm_anno.NTSRepositoryItemMemo = Nothing
        Me.tm_anno.NTSRepositoryItemText = Nothing
        Me.tm_anno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_anno.OptionsFilter.AllowFilter = False
        Me.tm_anno.Width = 60
        '
        'cmdConferma
        '
        Me.cmdConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdConferma.Image = CType(resources.GetObject("cmdConferma.Image"), System.Drawing.Image)
        Me.cmdConferma.ImageText = ""
        Me.cmdConferma.Location = New System.Drawing.Point(167, 227)
        Me.cmdConferma.Name = "cmdConferma"
        Me.cmdConferma.NTSContextMenu = Nothing
        Me.cmdConferma.Size = New System.Drawing.Size(70, 40)
        Me.cmdConferma.TabIndex = 5
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAnnulla.Image = CType(resources.GetObject("cmdAnnulla.Image"), System.Drawing.Image)
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(3, 227)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.Size = New System.Drawing.Size(70, 40)
        Me.cmdAnnulla.TabIndex = 4
        '
        'cmdZoom
        '
        Me.cmdZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdZoom.Appearance.Options.UseTextOptions = True
        Me.cmdZoom.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdZoom.Image = CType(resources.GetObject("cmdZoom.Image"), System.Drawing.Image)
        Me.cmdZoom.ImageText = ""
        Me.cmdZoom.Location = New System.Drawing.Point(167, 3)
        Me.cmdZoom.Name = "cmdZoom"
        Me.cmdZoom.NTSContextMenu = Nothing
        Me.cmdZoom.Size = New System.Drawing.Size(70, 40)
        Me.cmdZoom.TabIndex = 2
        Me.cmdZoom.Text = "Zoom"
        '
        'edForn
        '
        Me.edForn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edForn.Cursor = System.Windows.Forms.Cursors.Default
        Me.edForn.Location = New System.Drawing.Point(3, 17)
        Me.edForn.Name = "edForn"
        Me.edForn.NTSDbField = ""
        Me.edForn.NTSForzaVisZoom = False
        Me.edForn.NTSOldValue = ""
        Me.edForn.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edForn.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edForn.Properties.AutoHeight = False
        Me.edForn.Properties.MaxLength = 65536
        Me.edForn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edForn.Size = New System.Drawing.Size(158, 20)
        Me.edForn.TabIndex = 1
        '
        'lbFornitore
        '
        Me.lbFornitore.AutoSize = True
        Me.lbFornitore.BackColor = System.Drawing.Color.Transparent
        Me.lbFornitore.Location = New System.Drawing.Point(3, 3)
        Me.lbFornitore.Name = "lbFornitore"
        Me.lbFornitore.NTSDbField = ""
        Me.lbFornitore.Size = New System.Drawing.Size(55, 13)
        Me.lbFornitore.TabIndex = 0
        Me.lbFornitore.Text = "Fornitore:"
        Me.lbFornitore.Tooltip = ""
        Me.lbFornitore.UseMnemonic = False
        '
        'pnRicm
        '
        Me.pnRicm.AllowDrop = True
        Me.pnRicm.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnRicm.Appearance.Options.UseBackColor = True
        Me.pnRicm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnRicm.Controls.Add(Me.cmdGiub)
        Me.pnRicm.Controls.Add(Me.cmdSiub)
        Me.pnRicm.Controls.Add(Me.grRicm)
        Me.pnRicm.Controls.Add(Me.lbFiltro)
        Me.pnRicm.Controls.Add(Me.pnMenu)
        Me.pnRicm.Controls.Add(Me.pnBC)
        Me.pnRicm.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnRicm.Location = New System.Drawing.Point(492, 0)
        Me.pnRicm.Name = "pnRicm"
        Me.pnRicm.NTSActiveTrasparency = True
        Me.pnRicm.Size = New System.Drawing.Size(240, 270)
        Me.pnRicm.TabIndex = 1
        Me.pnRicm.Text = "Riscontro"
        '
        'cmdGiub
        '
        Me.cmdGiub.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGiub.ImageText = ""
        Me.cmdGiub.Location = New System.Drawing.Point(126, 194)
        Me.cmdGiub.Name = "cmdGiub"
        Me.cmdGiub.NTSContextMenu = Nothing
        Me.cmdGiub.Size = New System.Drawing.Size(55, 30)
        Me.cmdGiub.TabIndex = 15
        Me.cmdGiub.Text = "Giacenza"
        Me.cmdGiub.Visible = False
        '
        'cmdSiub
        '
        Me.cmdSiub.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSiub.ImageText = ""
        Me.cmdSiub.Location = New System.Drawing.Point(182, 194)
        Me.cmdSiub.Name = "cmdSiub"
        Me.cmdSiub.NTSContextMenu = Nothing
        Me.cmdSiub.Size = New System.Drawing.Size(55, 30)
        Me.cmdSiub.TabIndex = 14
        Me.cmdSiub.Text = "Situaz."
        Me.cmdSiub.Visible = False
        '
        'grRicm
        '
        Me.grRicm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.grRicm.EmbeddedNavigator.Name = ""
        Me.grRicm.Location = New System.Drawing.Point(3, 36)
        Me.grRicm.MainView = Me.grvRicm
        Me.grRicm.Name = "grRicm"
        Me.grRicm.Size = New System.Drawing.Size(234, 173)
        Me.grRicm.TabIndex = 10
        Me.grRicm.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvRicm})
        '
        'grvRicm
        '
        Me.grvRicm.ActiveFilterEnabled = False
        Me.grvRicm.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.mp_idpall, Me.mp_codart, Me.mp_ump, Me.mp_quant, Me.mp_quantriscr, Me.mp_ubicaz, Me.xx_ubic, Me.xx_ubicst, Me.mp_unmis, Me.mp_colli, Me.mp_colliriscr, Me.mp_flcompl, Me.mp_tctaglia, Me.mp_fase, Me.mp_commeca, Me.mp_codalflot, Me.mp_datscadlot, Me.mp_matric, Me.mp_note, Me.xx_status, Me.xx_descr})
        Me.grvRicm.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvRicm.Enabled = False
        Me.grvRicm.GridControl = Me.grRicm
        Me.grvRicm.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvRicm.MinRowHeight = 14
        Me.grvRicm.Name = "grvRicm"
        Me.grvRicm.NTSAllowDelete = True
        Me.grvRicm.NTSAllowInsert = True
        Me.grvRicm.NTSAllowUpdate = True
        Me.grvRicm.NTSMenuContext = Nothing
        Me.grvRicm.OptionsBehavior.Editable = False
        Me.grvRicm.OptionsCustomization.AllowRowSizing = True
        Me.grvRicm.OptionsFilter.AllowFilterEditor = False
        Me.grvRicm.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvRicm.OptionsNavigation.UseTabKey = False
        Me.grvRicm.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvRicm.OptionsView.ColumnAutoWidth = False
        Me.grvRicm.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvRicm.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvRicm.OptionsView.ShowGroupPanel = False
        Me.grvRicm.OptionsView.ShowIndicator = False
        Me.grvRicm.RowHeight = 14
        '
        'mp_idpall
        '
        Me.mp_idpall.AppearanceCell.Options.UseBackColor = True
        Me.mp_idpall.AppearanceCell.Options.UseTextOptions = True
        Me.mp_idpall.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_idpall.Caption = "UDC"
        Me.mp_idpall.Enabled = False
        Me.mp_idpall.FieldName = "mp_idpall"
        Me.mp_idpall.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_idpall.Name = "mp_idpall"
        Me.mp_idpall.NTSRepositoryComboBox = Nothing
        Me.mp_idpall.NTSRepositoryItemCheck = Nothing
        Me.mp_idpall.NTSRepositoryItemMemo = Nothing
        Me.mp_idpall.NTSRepositoryItemText = Nothing
        Me.mp_idpall.OptionsColumn.AllowEdit = False
        Me.mp_idpall.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_idpall.OptionsColumn.ReadOnly = True
        Me.mp_idpall.OptionsFilter.AllowFilter = False
        Me.mp_idpall.Visible = True
        Me.mp_idpall.VisibleIndex = 16
        Me.mp_idpall.Width = 47
        '
        'mp_codart
        '
        Me.mp_codart.AppearanceCell.Options.UseBackColor = True
        Me.mp_codart.AppearanceCell.Options.UseTextOptions = True
        Me.mp_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_codart.Caption = "Art."
        Me.mp_codart.Enabled = False
        Me.mp_codart.FieldName = "mp_codart"
        Me.mp_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_codart.Name = "mp_codart"
        Me.mp_codart.NTSRepositoryComboBox = Nothing
        Me.mp_codart.NTSRepositoryItemCheck = Nothing
        Me.mp_codart.NTSRepositoryItemMemo = Nothing
        Me.mp_codart.NTSRepositoryItemText = Nothing
        Me.mp_codart.OptionsColumn.AllowEdit = False
        Me.mp_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_codart.OptionsColumn.ReadOnly = True
        Me.mp_codart.OptionsFilter.AllowFilter = False
        Me.mp_codart.Visible = True
        Me.mp_codart.VisibleIndex = 0
        Me.mp_codart.Width = 35
        '
        'mp_ump
        '
        Me.mp_ump.AppearanceCell.Options.UseBackColor = True
        Me.mp_ump.AppearanceCell.Options.UseTextOptions = True
        Me.mp_ump.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_ump.Caption = "UMP"
        Me.mp_ump.Enabled = False
        Me.mp_ump.FieldName = "mp_ump"
        Me.mp_ump.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_ump.Name = "mp_ump"
        Me.mp_ump.NTSRepositoryComboBox = Nothing
        Me.mp_ump.NTSRepositoryItemCheck = Nothing
        Me.mp_ump.NTSRepositoryItemMemo = Nothing
        Me.mp_ump.NTSRepositoryItemText = Nothing
        Me.mp_ump.OptionsColumn.AllowEdit = False
        Me.mp_ump.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_ump.OptionsColumn.ReadOnly = True
        Me.mp_ump.OptionsFilter.AllowFilter = False
        Me.mp_ump.Visible = True
        Me.mp_ump.VisibleIndex = 1
        Me.mp_ump.Width = 60
        '
        'mp_quant
        '
        Me.mp_quant.AppearanceCell.Options.UseBackColor = True
        Me.mp_quant.AppearanceCell.Options.UseTextOptions = True
        Me.mp_quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_quant.Caption = "Qta"
        Me.mp_quant.Enabled = False
        Me.mp_quant.FieldName = "mp_quant"
        Me.mp_quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_quant.Name = "mp_quant"
        Me.mp_quant.NTSRepositoryComboBox = Nothing
        Me.mp_quant.NTSRepositoryItemCheck = Nothing
        Me.mp_quant.NTSRepositoryItemMemo = Nothing
        Me.mp_quant.NTSRepositoryItemText = Nothing
        Me.mp_quant.OptionsColumn.AllowEdit = False
        Me.mp_quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_quant.OptionsColumn.ReadOnly = True
        Me.mp_quant.OptionsFilter.AllowFilter = False
        Me.mp_quant.Visible = True
        Me.mp_quant.VisibleIndex = 2
        Me.mp_quant.Width = 51
        '
        'mp_quantriscr
        '
        Me.mp_quantriscr.AppearanceCell.Options.UseBackColor = True
        Me.mp_quantriscr.AppearanceCell.Options.UseTextOptions = True
        Me.mp_quantriscr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_quantriscr.Caption = "Qta R."
        Me.mp_quantriscr.Enabled = True
        Me.mp_quantriscr.FieldName = "mp_quantriscr"
        Me.mp_quantriscr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.mp_quantriscr.Name = "mp_quantriscr"
        Me.mp_quantriscr.NTSRepositoryComboBox = Nothing
        Me.mp_quantriscr.NTSRepositoryItemCheck = Nothing
        Me.mp_quantriscr.NTSRepositoryItemMemo = Nothing
        Me.mp_quantriscr.NTSRepositoryItemText = Nothing
        Me.mp_quantriscr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.mp_quantriscr.OptionsFilter.AllowFilter = False
        Me.mp_quantriscr.Visible = True
        Me.mp_quantriscr.VisibleIndex = 3
        Me.mp_quantriscr.Width = 60
        '
        'mp_ubicaz
        '
        Me.mp_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.mp_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.mp_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.mp_ubicaz.Caption = "Ubicaz."
        Me.mp_ubicaz.Enabled = True
        Me.mp_ubicaz.FieldName = "mp_ubicaz"
        Me.mp_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
