Partial Class FRMRMRICM
    Inherits SytaVan.FRM__CHIL

    Public Overridable Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        Me.pnInizio = New SytaVan.SOLNONEXPanel
        Me.cmdUDC = New SytaVan.SOLNONEXButton
        Me.cmdApri = New SytaVan.SOLNONEXButton
        Me.cmdNuovo = New SytaVan.SOLNONEXButton
        Me.lbTitolo = New SytaVan.SOLNONEXLabel
        Me.cmdEsci = New SytaVan.SOLNONEXButton
        Me.pnForn = New SytaVan.SOLNONEXPanel
        Me.cbForn = New SytaVan.SOLNONEXComboBox
        Me.cmdGiu = New SytaVan.SOLNONEXButton
        Me.cmdSu = New SytaVan.SOLNONEXButton
        Me.grDocu = New SytaVan.SOLNONEXGrid
        Me.grvDocu = New SytaVan.SOLNONEXGridView
        Me.tm_tipork = New SytaVan.SOLNONEXGridColumn
        Me.tm_numdoc = New SytaVan.SOLNONEXGridColumn
        Me.tm_serie = New SytaVan.SOLNONEXGridColumn
        Me.tm_datdoc = New SytaVan.SOLNONEXGridColumn
        Me.tm_anno = New SytaVan.SOLNONEXGridColumn
        Me.cmdConferma = New SytaVan.SOLNONEXButton
        Me.cmdAnnulla = New SytaVan.SOLNONEXButton
        Me.cmdZoom = New SytaVan.SOLNONEXButton
        Me.edForn = New SytaVan.SOLNONEXTextBoxStr
        Me.lbFornitore = New SytaVan.SOLNONEXLabel
        Me.pnRicm = New SytaVan.SOLNONEXPanel
        Me.cmdGiub = New SytaVan.SOLNONEXButton
        Me.cmdSiub = New SytaVan.SOLNONEXButton
        Me.grRicm = New SytaVan.SOLNONEXGrid
        Me.grvRicm = New SytaVan.SOLNONEXGridView
        Me.mp_idpall = New SytaVan.SOLNONEXGridColumn
        Me.mp_codart = New SytaVan.SOLNONEXGridColumn
        Me.mp_ump = New SytaVan.SOLNONEXGridColumn
        Me.mp_quant = New SytaVan.SOLNONEXGridColumn
        Me.mp_quantriscr = New SytaVan.SOLNONEXGridColumn
        Me.mp_ubicaz = New SytaVan.SOLNONEXGridColumn
        Me.xx_ubic = New SytaVan.SOLNONEXGridColumn
        Me.xx_ubicst = New SytaVan.SOLNONEXGridColumn
        Me.mp_unmis = New SytaVan.SOLNONEXGridColumn
        Me.mp_colli = New SytaVan.SOLNONEXGridColumn
        Me.mp_colliriscr = New SytaVan.SOLNONEXGridColumn
        Me.mp_flcompl = New SytaVan.SOLNONEXGridColumn
        Me.mp_tctaglia = New SytaVan.SOLNONEXGridColumn
        Me.mp_fase = New SytaVan.SOLNONEXGridColumn
        Me.mp_commeca = New SytaVan.SOLNONEXGridColumn
        Me.mp_codalflot = New SytaVan.SOLNONEXGridColumn
        Me.mp_datscadlot = New SytaVan.SOLNONEXGridColumn
        Me.mp_matric = New SytaVan.SOLNONEXGridColumn
        Me.mp_note = New SytaVan.SOLNONEXGridColumn
        Me.xx_status = New SytaVan.SOLNONEXGridColumn
        Me.xx_descr = New SytaVan.SOLNONEXGridColumn
        Me.lbFiltro = New SytaVan.SOLNONEXLabel
        Me.pnMenu = New SytaVan.SOLNONEXPanel
        Me.cmdMov = New SytaVan.SOLNONEXButton
        Me.cmdInfo = New SytaVan.SOLNONEXButton
        Me.cmdStrum = New SytaVan.SOLNONEXButton
        Me.cmdOpzioni = New SytaVan.SOLNONEXButton
        Me.pnBC = New SytaVan.SOLNONEXPanel
        Me.edBarcode = New SytaVan.SOLNONEXTextBoxStr
        Me.lbBCColor = New SytaVan.SOLNONEXLabel
        Me.pnMov = New SytaVan.SOLNONEXPanel
        Me.cmdIndmov = New SytaVan.SOLNONEXButton
        Me.cmdDxricm = New SytaVan.SOLNONEXButton
        Me.cmdSuricm = New SytaVan.SOLNONEXButton
        Me.cmdGiuricm = New SytaVan.SOLNONEXButton
        Me.cmdSxricm = New SytaVan.SOLNONEXButton
        Me.pnStrum = New SytaVan.SOLNONEXPanel
        Me.cmdSblocca = New SytaVan.SOLNONEXButton
        Me.cmdIndstr = New SytaVan.SOLNONEXButton
        Me.cmdSpezza = New SytaVan.SOLNONEXButton
        Me.cmdVistrattato = New SytaVan.SOLNONEXButton
        Me.cmdRistampa = New SytaVan.SOLNONEXButton
        Me.pnOpz = New SytaVan.SOLNONEXPanel
        Me.ckUbic = New SytaVan.SOLNONEXCheckBox
        Me.ckBestfit = New SytaVan.SOLNONEXCheckBox
        Me.cmdStampa = New SytaVan.SOLNONEXButton
        Me.cmdMembc = New SytaVan.SOLNONEXButton
        Me.lbDocu = New SytaVan.SOLNONEXLabel
        Me.cmdCompleta = New SytaVan.SOLNONEXButton
        Me.cmdSospendi = New SytaVan.SOLNONEXButton
        Me.cmdAnnullaricm = New SytaVan.SOLNONEXButton
        Me.cmdIndopz = New SytaVan.SOLNONEXButton
        Me.pnInfo = New SytaVan.SOLNONEXPanel
        Me.cmdDettArtico = New SytaVan.SOLNONEXButton
        Me.cmdStampaUdC = New SytaVan.SOLNONEXButton
        Me.cmdIndinfo = New SytaVan.SOLNONEXButton
        Me.cmdEsistenza = New SytaVan.SOLNONEXButton
        Me.cmdBarcode = New SytaVan.SOLNONEXButton
        Me.cmdEsisubic = New SytaVan.SOLNONEXButton
        Me.pnApri = New SytaVan.SOLNONEXPanel
        Me.ckTuttiOp = New SytaVan.SOLNONEXCheckBox
        Me.lbTuttiOp = New SytaVan.SOLNONEXLabel
        Me.cmdDxApri = New SytaVan.SOLNONEXButton
        Me.cmdSxApri = New SytaVan.SOLNONEXButton
        Me.cmdGiuApri = New SytaVan.SOLNONEXButton
        Me.cmdSuApri = New SytaVan.SOLNONEXButton
        Me.grApri = New SytaVan.SOLNONEXGrid
        Me.grvApri = New SytaVan.SOLNONEXGridView
        Me.an_descr1 = New SytaVan.SOLNONEXGridColumn
        Me.tp_mxtipork = New SytaVan.SOLNONEXGridColumn
        Me.tp_mxnumdoc = New SytaVan.SOLNONEXGridColumn
        Me.tp_mxserie = New SytaVan.SOLNONEXGridColumn
        Me.tp_datdoc = New SytaVan.SOLNONEXGridColumn
        Me.tp_mxanno = New SytaVan.SOLNONEXGridColumn
        Me.tb_opnomest = New SytaVan.SOLNONEXGridColumn
        Me.cmdConfApri = New SytaVan.SOLNONEXButton
        Me.cmdAnnullaApri = New SytaVan.SOLNONEXButton
        Me.pnUdc = New SytaVan.SOLNONEXPanel
        Me.cmdXUdC = New SytaVan.SOLNONEXButton
        Me.lbEstremiTmp = New SytaVan.SOLNONEXLabel
        Me.lbUdc = New SytaVan.SOLNONEXLabel
        Me.edBarcodeUdc = New SytaVan.SOLNONEXTextBoxStr
        Me.cmdAnnullaUdC = New SytaVan.SOLNONEXButton
        Me.cmdConfermaUdC = New SytaVan.SOLNONEXButton
        Me.pnInformazioni = New SytaVan.SOLNONEXPanel
        Me.lbBarcode = New SytaVan.SOLNONEXLabel
        Me.lbUbiart = New SytaVan.SOLNONEXLabel
        Me.lbEsiart = New SytaVan.SOLNONEXLabel
        Me.lbArticolo = New SytaVan.SOLNONEXLabel
        Me.cmdDxInfo = New SytaVan.SOLNONEXButton
        Me.cmdSxInfo = New SytaVan.SOLNONEXButton
        Me.cmdSuInfo = New SytaVan.SOLNONEXButton
        Me.grInfo = New SytaVan.SOLNONEXGrid
        Me.grvInfo = New SytaVan.SOLNONEXGridView
        Me.xx_maga = New SytaVan.SOLNONEXGridColumn
        Me.xx_ubicaz = New SytaVan.SOLNONEXGridColumn
        Me.xx_barcode = New SytaVan.SOLNONEXGridColumn
        Me.xx_quant = New SytaVan.SOLNONEXGridColumn
        Me.cmdGiuInfo = New SytaVan.SOLNONEXButton
        Me.cmdAnnullaInfo = New SytaVan.SOLNONEXButton
        Me.pnLotto = New SytaVan.SOLNONEXPanel
        Me.cmdLotto = New SytaVan.SOLNONEXButton
        Me.lbLotto = New SytaVan.SOLNONEXLabel
        Me.edLotto = New SytaVan.SOLNONEXTextBoxStr
        Me.pnMatri = New SytaVan.SOLNONEXPanel
        Me.cmdMatri = New SytaVan.SOLNONEXButton
        Me.lbMatri = New SytaVan.SOLNONEXLabel
        Me.edMatri = New SytaVan.SOLNONEXTextBoxStr
        Me.pnScad = New SytaVan.SOLNONEXPanel
        Me.cmdScad = New SytaVan.SOLNONEXButton
        Me.edScad = New SytaVan.SOLNONEXTextBoxData
        Me.lbScad = New SytaVan.SOLNONEXLabel
        Me.pnRisc = New SytaVan.SOLNONEXPanel
        Me.cmdGiuTot = New SytaVan.SOLNONEXButton
        Me.cmdConfrisc = New SytaVan.SOLNONEXButton
        Me.cmdSuTot = New SytaVan.SOLNONEXButton
        Me.cmdAnnRisc = New SytaVan.SOLNONEXButton
        Me.lbRiscontro = New SytaVan.SOLNONEXLabel
        Me.grRisc = New SytaVan.SOLNONEXGrid
        Me.grvRisc = New SytaVan.SOLNONEXGridView
        Me.xx_codart = New SytaVan.SOLNONEXGridColumn
        Me.xx_qta = New SytaVan.SOLNONEXGridColumn
        Me.xx_qtarisc = New SytaVan.SOLNONEXGridColumn
        Me.xx_fase = New SytaVan.SOLNONEXGridColumn
        Me.xx_commeca = New SytaVan.SOLNONEXGridColumn
        Me.xx_tctaglia = New SytaVan.SOLNONEXGridColumn
        Me.pnFase = New SytaVan.SOLNONEXPanel
        Me.cmdFaseok = New SytaVan.SOLNONEXButton
        Me.cbFase = New SytaVan.SOLNONEXComboBox
        Me.cmdFase = New SytaVan.SOLNONEXButton
        Me.lbFase = New SytaVan.SOLNONEXLabel
        Me.pnFiltro = New SytaVan.SOLNONEXPanel
        Me.cbFiltro = New SytaVan.SOLNONEXComboBox
        Me.cmdIndFiltro = New SytaVan.SOLNONEXButton
        Me.pnUbic = New SytaVan.SOLNONEXPanel
        Me.edUbic = New SytaVan.SOLNONEXTextBoxStr
        Me.cmdIndUbic = New SytaVan.SOLNONEXButton
        Me.lbUbic = New SytaVan.SOLNONEXLabel
        Me.pnUdCGen = New SytaVan.SOLNONEXPanel
        Me.edUdCGen = New SytaVan.SOLNONEXTextBoxStr
        Me.cmdUdCGen = New SytaVan.SOLNONEXButton
        Me.lbUdCGen = New SytaVan.SOLNONEXLabel
        Me.pnQta = New SytaVan.SOLNONEXPanel
        Me.edQta = New SytaVan.SOLNONEXTextBoxNum
        Me.cmdQta = New SytaVan.SOLNONEXButton
        Me.lbQta = New SytaVan.SOLNONEXLabel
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
        Me.pnInizio.SOLNONEXActiveTrasparency = True
        Me.pnInizio.Size = New System.Drawing.Size(240, 270)
        Me.pnInizio.TabIndex = 0
        Me.pnInizio.Text = "SolnonexPanel1"
        '
        'cmdUDC
        '
        Me.cmdUDC.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdUDC.Image = CType(resources.GetObject("cmdUDC.Image"), System.Drawing.Image)
        Me.cmdUDC.ImageText = ""
        Me.cmdUDC.Location = New System.Drawing.Point(25, 149)
        Me.cmdUDC.Name = "cmdUDC"
        Me.cmdUDC.SOLNONEXContextMenu = Nothing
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
        Me.cmdApri.SOLNONEXContextMenu = Nothing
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
        Me.cmdNuovo.SOLNONEXContextMenu = Nothing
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
        Me.lbTitolo.SOLNONEXDbField = ""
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
        Me.cmdEsci.SOLNONEXContextMenu = Nothing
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
        Me.pnForn.SOLNONEXActiveTrasparency = True
        Me.pnForn.Size = New System.Drawing.Size(240, 270)
        Me.pnForn.TabIndex = 1
        Me.pnForn.Text = "SolnonexPanel1"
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
        Me.cbForn.SOLNONEXDbField = ""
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
        Me.cmdGiu.SOLNONEXContextMenu = Nothing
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
        Me.cmdSu.SOLNONEXContextMenu = Nothing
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
        Me.grvDocu.SOLNONEXAllowDelete = True
        Me.grvDocu.SOLNONEXAllowInsert = True
        Me.grvDocu.SOLNONEXAllowUpdate = True
        Me.grvDocu.SOLNONEXMenuContext = Nothing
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
        Me.tm_tipork.SOLNONEXRepositoryComboBox = Nothing
        Me.tm_tipork.SOLNONEXRepositoryItemCheck = Nothing
        Me.tm_tipork.SOLNONEXRepositoryItemMemo = Nothing
        Me.tm_tipork.SOLNONEXRepositoryItemText = Nothing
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
        Me.tm_numdoc.SOLNONEXRepositoryComboBox = Nothing
        Me.tm_numdoc.SOLNONEXRepositoryItemCheck = Nothing
        Me.tm_numdoc.SOLNONEXRepositoryItemMemo = Nothing
        Me.tm_numdoc.SOLNONEXRepositoryItemText = Nothing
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
        Me.tm_serie.SOLNONEXRepositoryComboBox = Nothing
        Me.tm_serie.SOLNONEXRepositoryItemCheck = Nothing
        Me.tm_serie.SOLNONEXRepositoryItemMemo = Nothing
        Me.tm_serie.SOLNONEXRepositoryItemText = Nothing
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
        Me.tm_datdoc.SOLNONEXRepositoryComboBox = Nothing
        Me.tm_datdoc.SOLNONEXRepositoryItemCheck = Nothing
        Me.tm_datdoc.SOLNONEXRepositoryItemMemo = Nothing
        Me.tm_datdoc.SOLNONEXRepositoryItemText = Nothing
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
        Me.tm_anno.SOLNONEXRepositoryComboBox = Nothing
        Me.tm_anno.SOLNONEXRepositoryItemCheck = Nothing
        Me.tm_anno.SOLNONEXRepositoryItemMemo = Nothing
        Me.tm_anno.SOLNONEXRepositoryItemText = Nothing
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
        Me.cmdConferma.SOLNONEXContextMenu = Nothing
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
        Me.cmdAnnulla.SOLNONEXContextMenu = Nothing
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
        Me.cmdZoom.SOLNONEXContextMenu = Nothing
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
        Me.edForn.SOLNONEXDbField = ""
        Me.edForn.SOLNONEXForzaVisZoom = False
        Me.edForn.SOLNONEXOldValue = ""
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
        Me.lbFornitore.SOLNONEXDbField = ""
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
        Me.pnRicm.SOLNONEXActiveTrasparency = True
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
        Me.cmdGiub.SOLNONEXContextMenu = Nothing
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
        Me.cmdSiub.SOLNONEXContextMenu = Nothing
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
        Me.grvRicm.SOLNONEXAllowDelete = True
        Me.grvRicm.SOLNONEXAllowInsert = True
        Me.grvRicm.SOLNONEXAllowUpdate = True
        Me.grvRicm.SOLNONEXMenuContext = Nothing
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
        Me.mp_idpall.SOLNONEXRepositoryComboBox = Nothing
        Me.mp_idpall.SOLNONEXRepositoryItemCheck = Nothing
        Me.mp_idpall.SOLNONEXRepositoryItemMemo = Nothing
        Me.mp_idpall.SOLNONEXRepositoryItemText = Nothing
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
        Me.mp_codart.SOLNONEXRepositoryComboBox = Nothing
        Me.mp_codart.SOLNONEXRepositoryItemCheck = Nothing
        Me.mp_codart.SOLNONEXRepositoryItemMemo = Nothing
        Me.mp_codart.SOLNONEXRepositoryItemText = Nothing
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
        Me.mp_ump.SOLNONEXRepositoryComboBox = Nothing
        Me.mp_ump.SOLNONEXRepositoryItemCheck = Nothing
        Me.mp_ump.SOLNONEXRepositoryItemMemo = Nothing
        Me.mp_ump.SOLNONEXRepositoryItemText = Nothing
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
        Me.mp_quant.SOLNONEXRepositoryComboBox = Nothing
        Me.mp_quant.SOLNONEXRepositoryItemCheck = Nothing
        Me.mp_quant.SOLNONEXRepositoryItemMemo = Nothing
        Me.mp_quant.SOLNONEXRepositoryItemText = Nothing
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
        Me.mp_quantriscr.SOLNONEXRepositoryComboBox = Nothing
        Me.mp_quantriscr.SOLNONEXRepositoryItemCheck = Nothing
        Me.mp_quantriscr.SOLNONEXRepositoryItemMemo = Nothing
        Me.mp_quantriscr.SOLNONEXRepositoryItemText = Nothing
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
