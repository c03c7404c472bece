Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Logo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SelectedCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Progress = New System.Windows.Forms.ToolStripProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCatalogClear = New System.Windows.Forms.Button()
        Me.btnCatalogRemove = New System.Windows.Forms.Button()
        Me.btnCatalogAssign = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtActualDownloadFolder = New System.Windows.Forms.TextBox()
        Me.lblDownloadFolder = New System.Windows.Forms.Label()
        Me.chkCleanup = New System.Windows.Forms.CheckBox()
        Me.btnBrowseBase = New System.Windows.Forms.Button()
        Me.txtBaseFolder = New System.Windows.Forms.TextBox()
        Me.lblBaseFolder = New System.Windows.Forms.Label()
        Me.btnBrowseDownload = New System.Windows.Forms.Button()
        Me.txtDownloadFolder = New System.Windows.Forms.TextBox()
        Me.lblPhotoLocation = New System.Windows.Forms.Label()
        Me.optTWAIN = New System.Windows.Forms.RadioButton()
        Me.optRemovable = New System.Windows.Forms.RadioButton()
        Me.lblDownloadIntro = New System.Windows.Forms.Label()
        Me.PanelAdvanced1 = New System.Windows.Forms.Panel()
        Me.txtBaseAppend = New System.Windows.Forms.TextBox()
        Me.chkAppendDesc = New System.Windows.Forms.CheckBox()
        Me.txtBaseOther = New System.Windows.Forms.TextBox()
        Me.optBaseOther = New System.Windows.Forms.RadioButton()
        Me.optBaseToday = New System.Windows.Forms.RadioButton()
        Me.optBaseLatest = New System.Windows.Forms.RadioButton()
        Me.lblBaseOption = New System.Windows.Forms.Label()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnGettingStarted = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.picHelpDebugIcon = New System.Windows.Forms.PictureBox()
        Me.btnWWW = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblHelpPatent = New System.Windows.Forms.Label()
        Me.lblHelpTrademark = New System.Windows.Forms.Label()
        Me.lblHelpCopyright = New System.Windows.Forms.Label()
        Me.lblHelpSerialNumber = New System.Windows.Forms.Label()
        Me.lblHelpVersion = New System.Windows.Forms.Label()
        Me.lblHelpSerialNumberLabel = New System.Windows.Forms.Label()
        Me.lblHelpVersionLabel = New System.Windows.Forms.Label()
        Me.lblHelpIntro = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSetupWizard = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnUpgrade = New System.Windows.Forms.Button()
        Me.btnAutoStart = New System.Windows.Forms.Button()
        Me.lblEval = New System.Windows.Forms.Label()
        Me.lblEvalNotice = New System.Windows.Forms.Label()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.picLogoBig = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPictureCount = New System.Windows.Forms.Label()
        Me.lblPgCnt = New System.Windows.Forms.Label()
        Me.lblPicCnt = New System.Windows.Forms.Label()
        Me.btnThumbnail = New System.Windows.Forms.Button()
        Me.PanelAdvanced3 = New System.Windows.Forms.Panel()
        Me.chkThumbPrintPreview = New System.Windows.Forms.CheckBox()
        Me.grpThumbHeader = New System.Windows.Forms.GroupBox()
        Me.txtThumbFooter = New System.Windows.Forms.TextBox()
        Me.txtThumbHeader = New System.Windows.Forms.TextBox()
        Me.lblThumbFooter = New System.Windows.Forms.Label()
        Me.lblThumbHeader = New System.Windows.Forms.Label()
        Me.grpThumbFonts = New System.Windows.Forms.GroupBox()
        Me.btnThumbFontFooter = New System.Windows.Forms.Button()
        Me.btnThumbFontHeader = New System.Windows.Forms.Button()
        Me.btnThumbFontLabel = New System.Windows.Forms.Button()
        Me.grpMargins = New System.Windows.Forms.GroupBox()
        Me.lblMarginIn4 = New System.Windows.Forms.Label()
        Me.lblMarginIn3 = New System.Windows.Forms.Label()
        Me.lblMarginIn2 = New System.Windows.Forms.Label()
        Me.lblMarginIn1 = New System.Windows.Forms.Label()
        Me.txtMarginRight = New System.Windows.Forms.TextBox()
        Me.txtMarginLeft = New System.Windows.Forms.TextBox()
        Me.txtMarginBottom = New System.Windows.Forms.TextBox()
        Me.lblMarginRight = New System.Windows.Forms.Label()
        Me.lblMarginLeft = New System.Windows.Forms.Label()
        Me.lblMarginBottom = New System.Windows.Forms.Label()
        Me.txtMarginTop = New System.Windows.Forms.TextBox()
        Me.lblMarginTop = New System.Windows.Forms.Label()
        Me.grpThumbnails = New System.Windows.Forms.GroupBox()
        Me.cmbThumbQuality = New System.Windows.Forms.ComboBox()
        Me.lblThumbQuality = New System.Windows.Forms.Label()
        Me.chkThumbDates = New System.Windows.Forms.CheckBox()
        Me.lblThumbAlign = New System.Windows.Forms.Label()
        Me.cmbThumbAlign = New System.Windows.Forms.ComboBox()
        Me.lblThumbSort = New System.Windows.Forms.Label()
        Me.cmbThumbSort = New System.Windows.Forms.ComboBox()
        Me.lblThumbDown = New System.Windows.Forms.Label()
        Me.cmbThumbDown = New System.Windows.Forms.ComboBox()
        Me.lblThumbAcross = New System.Windows.Forms.Label()
        Me.cmbThumbAcross = New System.Windows.Forms.ComboBox()
        Me.chkSubFolders = New System.Windows.Forms.CheckBox()
        Me.lblThmbPageCount = New System.Windows.Forms.Label()
        Me.lblThumbnailFolder = New System.Windows.Forms.Label()
        Me.btnBrowseThumbnail = New System.Windows.Forms.Button()
        Me.txtThumbnailFolder = New System.Windows.Forms.TextBox()
        Me.lblThumbnailIntro = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.grpGlobalSettings = New System.Windows.Forms.GroupBox()
        Me.lblThumbnailSize = New System.Windows.Forms.Label()
        Me.cmbThumbnailSize = New System.Windows.Forms.ComboBox()
        Me.cmbImageMask = New System.Windows.Forms.ComboBox()
        Me.lblImageMask = New System.Windows.Forms.Label()
        Me.chkAdvanced = New System.Windows.Forms.CheckBox()
        Me.chkShowExif = New System.Windows.Forms.CheckBox()
        Me.chkNotify = New System.Windows.Forms.CheckBox()
        Me.grpPrinter = New System.Windows.Forms.GroupBox()
        Me.chkShowPrintDialog = New System.Windows.Forms.CheckBox()
        Me.chkLowMemMode = New System.Windows.Forms.CheckBox()
        Me.lblSelectPrinter = New System.Windows.Forms.Label()
        Me.cmbSelectPrinter = New System.Windows.Forms.ComboBox()
        Me.lblSelectPrinter2 = New System.Windows.Forms.Label()
        Me.cmbSelectPrinterThumb = New System.Windows.Forms.ComboBox()
        Me.grpAutoStart = New System.Windows.Forms.GroupBox()
        Me.chkAutoPrint = New System.Windows.Forms.CheckBox()
        Me.chkAutoThumbnail = New System.Windows.Forms.CheckBox()
        Me.chkAutoBurn = New System.Windows.Forms.CheckBox()
        Me.chkAutoDownload = New System.Windows.Forms.CheckBox()
        Me.lblAutoStartSteps = New System.Windows.Forms.Label()
        Me.lblConfigIntro = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PanelShareWeb = New System.Windows.Forms.Panel()
        Me.cmbWebAcross = New System.Windows.Forms.ComboBox()
        Me.lblWebAcross = New System.Windows.Forms.Label()
        Me.cmbWebFullSize = New System.Windows.Forms.ComboBox()
        Me.lblWebFullSize = New System.Windows.Forms.Label()
        Me.cmbWebThumbSize = New System.Windows.Forms.ComboBox()
        Me.lblWebThumbSize = New System.Windows.Forms.Label()
        Me.btnWeb = New System.Windows.Forms.Button()
        Me.PanelShareEmail = New System.Windows.Forms.Panel()
        Me.txtEmailSubject = New System.Windows.Forms.TextBox()
        Me.lblEmailSubject = New System.Windows.Forms.Label()
        Me.txtEmailTo = New System.Windows.Forms.TextBox()
        Me.lblEmailTo = New System.Windows.Forms.Label()
        Me.cmbEmailSize = New System.Windows.Forms.ComboBox()
        Me.lblEmailSize = New System.Windows.Forms.Label()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.PreviewPanel3 = New PhotoShield.PreviewPanel()
        Me.btnSelectNoneShare = New System.Windows.Forms.Button()
        Me.btnSelectAllShare = New System.Windows.Forms.Button()
        Me.PanelShareSlideShow = New System.Windows.Forms.Panel()
        Me.btnSlideShow = New System.Windows.Forms.Button()
        Me.optSlideShow = New System.Windows.Forms.RadioButton()
        Me.optWeb = New System.Windows.Forms.RadioButton()
        Me.optEmail = New System.Windows.Forms.RadioButton()
        Me.lblEmailIntro = New System.Windows.Forms.Label()
        Me.btnBrowseShare = New System.Windows.Forms.Button()
        Me.txtShareFolder = New System.Windows.Forms.TextBox()
        Me.lblShareFolder = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkPrintPrintPreview = New System.Windows.Forms.CheckBox()
        Me.PreviewPanel1 = New PhotoShield.PreviewPanel()
        Me.btnSelectNonePrint = New System.Windows.Forms.Button()
        Me.btnSelectAllPrint = New System.Windows.Forms.Button()
        Me.chkPrintDates = New System.Windows.Forms.CheckBox()
        Me.txtPrintBorder = New System.Windows.Forms.TextBox()
        Me.lblPrintBorderIn = New System.Windows.Forms.Label()
        Me.lblPrintBorder = New System.Windows.Forms.Label()
        Me.cmbPrintSize = New System.Windows.Forms.ComboBox()
        Me.lblPrintSize = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblPrintFolder = New System.Windows.Forms.Label()
        Me.btnBrowsePrint = New System.Windows.Forms.Button()
        Me.txtPrintFolder = New System.Windows.Forms.TextBox()
        Me.lblPrintIntro = New System.Windows.Forms.Label()
        Me.txtPageCountPrint = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtCatalogFindDesc = New System.Windows.Forms.TextBox()
        Me.btnSelectNoneCat = New System.Windows.Forms.Button()
        Me.btnSelectAllCat = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PreviewPanel2 = New PhotoShield.PreviewPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelKeywords = New System.Windows.Forms.Panel()
        Me.lblKeywords = New System.Windows.Forms.Label()
        Me.lstKeywords = New System.Windows.Forms.ListBox()
        Me.PanelPeople = New System.Windows.Forms.Panel()
        Me.lstPeople = New System.Windows.Forms.ListBox()
        Me.lblPeople = New System.Windows.Forms.Label()
        Me.PanelPlaces = New System.Windows.Forms.Panel()
        Me.lstPlaces = New System.Windows.Forms.ListBox()
        Me.lblPlaces = New System.Windows.Forms.Label()
        Me.PanelEvents = New System.Windows.Forms.Panel()
        Me.lblEvents = New System.Windows.Forms.Label()
        Me.lstEvents = New System.Windows.Forms.ListBox()
        Me.txtCatalogDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnCatalogSynch = New System.Windows.Forms.Button()
        Me.btnAction = New System.Windows.Forms.Button()
        Me.lblPerform = New System.Windows.Forms.Label()
        Me.cmbAction = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvEvents = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgvPeople = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.dgvPlaces = New System.Windows.Forms.DataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dgvKeywords = New System.Windows.Forms.DataGridView()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.lblCatalogIntro = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.AxMCDBurner2 = New AxMCDBURNERCONLib.AxMCDBurner()
        Me.btnBurn = New System.Windows.Forms.Button()
        Me.PanelAdvanced2 = New System.Windows.Forms.Panel()
        Me.btnFinalizeMedia = New System.Windows.Forms.Button()
        Me.txtMediaInfo = New System.Windows.Forms.TextBox()
        Me.btnMediaInfo = New System.Windows.Forms.Button()
        Me.txtAppendDiskNo = New System.Windows.Forms.TextBox()
        Me.chkAppend = New System.Windows.Forms.CheckBox()
        Me.txtMediaLabel = New System.Windows.Forms.TextBox()
        Me.lblMediaLabel = New System.Windows.Forms.Label()
        Me.cmbBurnerDevice = New System.Windows.Forms.ComboBox()
        Me.lblBurnDevice = New System.Windows.Forms.Label()
        Me.btnBrowseBurn = New System.Windows.Forms.Button()
        Me.txtBurnFolder = New System.Windows.Forms.TextBox()
        Me.lblBurnFolder = New System.Windows.Forms.Label()
        Me.lblBurnIntro = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.AxLEAD1 = New AxLEADLib.AxLEAD()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelAdvanced1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpDebugIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoBig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.PanelAdvanced3.SuspendLayout()
        Me.grpThumbHeader.SuspendLayout()
        Me.grpThumbFonts.SuspendLayout()
        Me.grpMargins.SuspendLayout()
        Me.grpThumbnails.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.grpGlobalSettings.SuspendLayout()
        Me.grpPrinter.SuspendLayout()
        Me.grpAutoStart.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanelShareWeb.SuspendLayout()
        Me.PanelShareEmail.SuspendLayout()
        Me.PanelShareSlideShow.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelKeywords.SuspendLayout()
        Me.PanelPeople.SuspendLayout()
        Me.PanelPlaces.SuspendLayout()
        Me.PanelEvents.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgvPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgvPlaces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgvKeywords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.AxMCDBurner2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdvanced2.SuspendLayout()
        CType(Me.AxLEAD1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(602, 58)
        Me.ToolStrip1.TabIndex = 26
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton1.Text = "Start"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton2.Text = "Download"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton3.Text = "Burn"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoSize = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton4.Text = "Thumbnail"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton5.Text = "Catalog"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton6.Text = "Print/Edit"
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton7.Text = "Share"
        Me.ToolStripButton7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton8.Text = "Config"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(65, 49)
        Me.ToolStripButton9.Text = "Help"
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Logo, Me.SelectedCount, Me.ProgressText, Me.Progress})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 396)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(602, 23)
        Me.StatusStrip1.TabIndex = 27
        '
        'Logo
        '
        Me.Logo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Logo.Image = CType(resources.GetObject("Logo.Image"), System.Drawing.Image)
        Me.Logo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Logo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.Logo.Margin = New System.Windows.Forms.Padding(2)
        Me.Logo.Name = "Logo"
        Me.Logo.Padding = New System.Windows.Forms.Padding(2)
        Me.Logo.Size = New System.Drawing.Size(111, 19)
        '
        'SelectedCount
        '
        Me.SelectedCount.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.SelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SelectedCount.Margin = New System.Windows.Forms.Padding(2)
        Me.SelectedCount.Name = "SelectedCount"
        Me.SelectedCount.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.SelectedCount.Size = New System.Drawing.Size(121, 20)
        Me.SelectedCount.Text = "Selected Count: 0 of 0"
        Me.SelectedCount.Visible = False
        '
        'ProgressText
        '
        Me.ProgressText.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProgressText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ProgressText.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressText.Name = "ProgressText"
        Me.ProgressText.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.ProgressText.Size = New System.Drawing.Size(159, 20)
        Me.ProgressText.Text = "Printing..."
        Me.ProgressText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ProgressText.Visible = False
        '
        'Progress
        '
        Me.Progress.Margin = New System.Windows.Forms.Padding(2)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(100, 20)
        Me.Progress.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'btnCatalogClear
        '
        Me.btnCatalogClear.Image = CType(resources.GetObject("btnCatalogClear.Image"), System.Drawing.Image)
        Me.btnCatalogClear.Location = New System.Drawing.Point(145, 2)
        Me.btnCatalogClear.Name = "btnCatalogClear"
        Me.btnCatalogClear.Size = New System.Drawing.Size(54, 48)
        Me.btnCatalogClear.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnCatalogClear, "Clear items below")
        Me.btnCatalogClear.UseVisualStyleBackColor = True
        '
        'btnCatalogRemove
        '
        Me.btnCatalogRemove.Image = CType(resources.GetObject("btnCatalogRemove.Image"), System.Drawing.Image)
        Me.btnCatalogRemove.Location = New System.Drawing.Point(60, 2)
        Me.btnCatalogRemove.Name = "btnCatalogRemove"
        Me.btnCatalogRemove.Size = New System.Drawing.Size(54, 48)
        Me.btnCatalogRemove.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnCatalogRemove, "Remove all photo properties from the selected photos")
        Me.btnCatalogRemove.UseVisualStyleBackColor = True
        '
        'btnCatalogAssign
        '
        Me.btnCatalogAssign.Image = CType(resources.GetObject("btnCatalogAssign.Image"), System.Drawing.Image)
        Me.btnCatalogAssign.Location = New System.Drawing.Point(3, 2)
        Me.btnCatalogAssign.Name = "btnCatalogAssign"
        Me.btnCatalogAssign.Size = New System.Drawing.Size(54, 48)
        Me.btnCatalogAssign.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.btnCatalogAssign, "Assign photo properties to the selected photos")
        Me.btnCatalogAssign.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.txtActualDownloadFolder)
        Me.Panel2.Controls.Add(Me.lblDownloadFolder)
        Me.Panel2.Controls.Add(Me.chkCleanup)
        Me.Panel2.Controls.Add(Me.btnBrowseBase)
        Me.Panel2.Controls.Add(Me.txtBaseFolder)
        Me.Panel2.Controls.Add(Me.lblBaseFolder)
        Me.Panel2.Controls.Add(Me.btnBrowseDownload)
        Me.Panel2.Controls.Add(Me.txtDownloadFolder)
        Me.Panel2.Controls.Add(Me.lblPhotoLocation)
        Me.Panel2.Controls.Add(Me.optTWAIN)
        Me.Panel2.Controls.Add(Me.optRemovable)
        Me.Panel2.Controls.Add(Me.lblDownloadIntro)
        Me.Panel2.Controls.Add(Me.PanelAdvanced1)
        Me.Panel2.Controls.Add(Me.btnDownload)
        Me.Panel2.Location = New System.Drawing.Point(1, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 328)
        Me.Panel2.TabIndex = 29
        '
        'txtActualDownloadFolder
        '
        Me.txtActualDownloadFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtActualDownloadFolder.Location = New System.Drawing.Point(112, 104)
        Me.txtActualDownloadFolder.Name = "txtActualDownloadFolder"
        Me.txtActualDownloadFolder.ReadOnly = True
        Me.txtActualDownloadFolder.Size = New System.Drawing.Size(440, 20)
        Me.txtActualDownloadFolder.TabIndex = 24
        '
        'lblDownloadFolder
        '
        Me.lblDownloadFolder.AutoSize = True
        Me.lblDownloadFolder.Location = New System.Drawing.Point(8, 104)
        Me.lblDownloadFolder.Name = "lblDownloadFolder"
        Me.lblDownloadFolder.Size = New System.Drawing.Size(90, 13)
        Me.lblDownloadFolder.TabIndex = 23
        Me.lblDownloadFolder.Text = "Download Folder:"
        '
        'chkCleanup
        '
        Me.chkCleanup.AutoSize = True
        Me.chkCleanup.Location = New System.Drawing.Point(112, 128)
        Me.chkCleanup.Name = "chkCleanup"
        Me.chkCleanup.Size = New System.Drawing.Size(317, 17)
        Me.chkCleanup.TabIndex = 22
        Me.chkCleanup.Text = "Remove photos from camera media when download complete"
        '
        'btnBrowseBase
        '
        Me.btnBrowseBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseBase.Location = New System.Drawing.Point(560, 80)
        Me.btnBrowseBase.Name = "btnBrowseBase"
        Me.btnBrowseBase.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowseBase.TabIndex = 21
        Me.btnBrowseBase.Text = "..."
        '
        'txtBaseFolder
        '
        Me.txtBaseFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseFolder.Location = New System.Drawing.Point(112, 80)
        Me.txtBaseFolder.Name = "txtBaseFolder"
        Me.txtBaseFolder.ReadOnly = True
        Me.txtBaseFolder.Size = New System.Drawing.Size(440, 20)
        Me.txtBaseFolder.TabIndex = 20
        '
        'lblBaseFolder
        '
        Me.lblBaseFolder.AutoSize = True
        Me.lblBaseFolder.Location = New System.Drawing.Point(8, 80)
        Me.lblBaseFolder.Name = "lblBaseFolder"
        Me.lblBaseFolder.Size = New System.Drawing.Size(97, 13)
        Me.lblBaseFolder.TabIndex = 19
        Me.lblBaseFolder.Text = "Base Photo Folder:"
        '
        'btnBrowseDownload
        '
        Me.btnBrowseDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseDownload.Location = New System.Drawing.Point(560, 56)
        Me.btnBrowseDownload.Name = "btnBrowseDownload"
        Me.btnBrowseDownload.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowseDownload.TabIndex = 18
        Me.btnBrowseDownload.Text = "..."
        '
        'txtDownloadFolder
        '
        Me.txtDownloadFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDownloadFolder.Location = New System.Drawing.Point(112, 56)
        Me.txtDownloadFolder.Name = "txtDownloadFolder"
        Me.txtDownloadFolder.ReadOnly = True
        Me.txtDownloadFolder.Size = New System.Drawing.Size(440, 20)
        Me.txtDownloadFolder.TabIndex = 17
        '
        'lblPhotoLocation
        '
        Me.lblPhotoLocation.AutoSize = True
        Me.lblPhotoLocation.Location = New System.Drawing.Point(8, 56)
        Me.lblPhotoLocation.Name = "lblPhotoLocation"
        Me.lblPhotoLocation.Size = New System.Drawing.Size(75, 13)
        Me.lblPhotoLocation.TabIndex = 16
        Me.lblPhotoLocation.Text = "Photo Source:"
        '
        'optTWAIN
        '
        Me.optTWAIN.AutoSize = True
        Me.optTWAIN.Location = New System.Drawing.Point(240, 32)
        Me.optTWAIN.Name = "optTWAIN"
        Me.optTWAIN.Size = New System.Drawing.Size(205, 17)
        Me.optTWAIN.TabIndex = 15
        Me.optTWAIN.Text = "Download From TWAIN (WIA) Device"
        '
        'optRemovable
        '
        Me.optRemovable.AutoSize = True
        Me.optRemovable.Location = New System.Drawing.Point(8, 32)
        Me.optRemovable.Name = "optRemovable"
        Me.optRemovable.Size = New System.Drawing.Size(193, 17)
        Me.optRemovable.TabIndex = 14
        Me.optRemovable.Text = "Download From Removable Device"
        '
        'lblDownloadIntro
        '
        Me.lblDownloadIntro.AutoSize = True
        Me.lblDownloadIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblDownloadIntro.Name = "lblDownloadIntro"
        Me.lblDownloadIntro.Size = New System.Drawing.Size(399, 13)
        Me.lblDownloadIntro.TabIndex = 13
        Me.lblDownloadIntro.Text = "The Download screen is used to transfer your digital photographs to your disk dri" & _
            "ve."
        '
        'PanelAdvanced1
        '
        Me.PanelAdvanced1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAdvanced1.Controls.Add(Me.txtBaseAppend)
        Me.PanelAdvanced1.Controls.Add(Me.chkAppendDesc)
        Me.PanelAdvanced1.Controls.Add(Me.txtBaseOther)
        Me.PanelAdvanced1.Controls.Add(Me.optBaseOther)
        Me.PanelAdvanced1.Controls.Add(Me.optBaseToday)
        Me.PanelAdvanced1.Controls.Add(Me.optBaseLatest)
        Me.PanelAdvanced1.Controls.Add(Me.lblBaseOption)
        Me.PanelAdvanced1.Location = New System.Drawing.Point(0, 152)
        Me.PanelAdvanced1.Name = "PanelAdvanced1"
        Me.PanelAdvanced1.Size = New System.Drawing.Size(592, 116)
        Me.PanelAdvanced1.TabIndex = 11
        Me.PanelAdvanced1.Visible = False
        '
        'txtBaseAppend
        '
        Me.txtBaseAppend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseAppend.Location = New System.Drawing.Point(248, 69)
        Me.txtBaseAppend.Name = "txtBaseAppend"
        Me.txtBaseAppend.ReadOnly = True
        Me.txtBaseAppend.Size = New System.Drawing.Size(304, 20)
        Me.txtBaseAppend.TabIndex = 26
        '
        'chkAppendDesc
        '
        Me.chkAppendDesc.AutoSize = True
        Me.chkAppendDesc.Location = New System.Drawing.Point(112, 69)
        Me.chkAppendDesc.Name = "chkAppendDesc"
        Me.chkAppendDesc.Size = New System.Drawing.Size(122, 17)
        Me.chkAppendDesc.TabIndex = 25
        Me.chkAppendDesc.Text = "Append Description:"
        '
        'txtBaseOther
        '
        Me.txtBaseOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaseOther.Location = New System.Drawing.Point(176, 43)
        Me.txtBaseOther.Name = "txtBaseOther"
        Me.txtBaseOther.ReadOnly = True
        Me.txtBaseOther.Size = New System.Drawing.Size(376, 20)
        Me.txtBaseOther.TabIndex = 24
        '
        'optBaseOther
        '
        Me.optBaseOther.AutoSize = True
        Me.optBaseOther.Location = New System.Drawing.Point(112, 42)
        Me.optBaseOther.Name = "optBaseOther"
        Me.optBaseOther.Size = New System.Drawing.Size(54, 17)
        Me.optBaseOther.TabIndex = 23
        Me.optBaseOther.Text = "Other:"
        '
        'optBaseToday
        '
        Me.optBaseToday.AutoSize = True
        Me.optBaseToday.Location = New System.Drawing.Point(112, 21)
        Me.optBaseToday.Name = "optBaseToday"
        Me.optBaseToday.Size = New System.Drawing.Size(88, 17)
        Me.optBaseToday.TabIndex = 22
        Me.optBaseToday.Text = "Today's Date"
        '
        'optBaseLatest
        '
        Me.optBaseLatest.AutoSize = True
        Me.optBaseLatest.Location = New System.Drawing.Point(112, 0)
        Me.optBaseLatest.Name = "optBaseLatest"
        Me.optBaseLatest.Size = New System.Drawing.Size(174, 17)
        Me.optBaseLatest.TabIndex = 21
        Me.optBaseLatest.Text = "Latest Downloaded Photo Date"
        '
        'lblBaseOption
        '
        Me.lblBaseOption.Location = New System.Drawing.Point(8, 0)
        Me.lblBaseOption.Name = "lblBaseOption"
        Me.lblBaseOption.Size = New System.Drawing.Size(104, 48)
        Me.lblBaseOption.TabIndex = 20
        Me.lblBaseOption.Text = "Base Photo Folder Name Options:"
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.Location = New System.Drawing.Point(8, 288)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(96, 32)
        Me.btnDownload.TabIndex = 12
        Me.btnDownload.Text = "Download"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel9.Controls.Add(Me.btnGettingStarted)
        Me.Panel9.Controls.Add(Me.PictureBox3)
        Me.Panel9.Controls.Add(Me.PictureBox4)
        Me.Panel9.Controls.Add(Me.picHelpDebugIcon)
        Me.Panel9.Controls.Add(Me.btnWWW)
        Me.Panel9.Controls.Add(Me.btnHelp)
        Me.Panel9.Controls.Add(Me.lblHelpPatent)
        Me.Panel9.Controls.Add(Me.lblHelpTrademark)
        Me.Panel9.Controls.Add(Me.lblHelpCopyright)
        Me.Panel9.Controls.Add(Me.lblHelpSerialNumber)
        Me.Panel9.Controls.Add(Me.lblHelpVersion)
        Me.Panel9.Controls.Add(Me.lblHelpSerialNumberLabel)
        Me.Panel9.Controls.Add(Me.lblHelpVersionLabel)
        Me.Panel9.Controls.Add(Me.lblHelpIntro)
        Me.Panel9.Location = New System.Drawing.Point(1, 60)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(600, 328)
        Me.Panel9.TabIndex = 36
        '
        'btnGettingStarted
        '
        Me.btnGettingStarted.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGettingStarted.Location = New System.Drawing.Point(110, 288)
        Me.btnGettingStarted.Name = "btnGettingStarted"
        Me.btnGettingStarted.Size = New System.Drawing.Size(96, 32)
        Me.btnGettingStarted.TabIndex = 17
        Me.btnGettingStarted.Text = "Getting Started"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 54)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(173, 26)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(91, 117)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(234, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        '
        'picHelpDebugIcon
        '
        Me.picHelpDebugIcon.Image = My.Resources.Resources.PhotoShield_only
        Me.picHelpDebugIcon.Location = New System.Drawing.Point(8, 87)
        Me.picHelpDebugIcon.Name = "picHelpDebugIcon"
        Me.picHelpDebugIcon.Size = New System.Drawing.Size(73, 62)
        Me.picHelpDebugIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelpDebugIcon.TabIndex = 14
        Me.picHelpDebugIcon.TabStop = False
        '
        'btnWWW
        '
        Me.btnWWW.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnWWW.Location = New System.Drawing.Point(212, 288)
        Me.btnWWW.Name = "btnWWW"
        Me.btnWWW.Size = New System.Drawing.Size(152, 32)
        Me.btnWWW.TabIndex = 13
        Me.btnWWW.Text = "www.PribeRoSoft.com"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Location = New System.Drawing.Point(8, 288)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(96, 32)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.Text = "Help"
        '
        'lblHelpPatent
        '
        Me.lblHelpPatent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHelpPatent.Location = New System.Drawing.Point(8, 257)
        Me.lblHelpPatent.Name = "lblHelpPatent"
        Me.lblHelpPatent.Size = New System.Drawing.Size(568, 16)
        Me.lblHelpPatent.TabIndex = 10
        Me.lblHelpPatent.Text = "Patent Pending."
        '
        'lblHelpTrademark
        '
        Me.lblHelpTrademark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHelpTrademark.Location = New System.Drawing.Point(8, 241)
        Me.lblHelpTrademark.Name = "lblHelpTrademark"
        Me.lblHelpTrademark.Size = New System.Drawing.Size(568, 16)
        Me.lblHelpTrademark.TabIndex = 9
        Me.lblHelpTrademark.Text = "Trademark"
        '
        'lblHelpCopyright
        '
        Me.lblHelpCopyright.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHelpCopyright.Location = New System.Drawing.Point(8, 225)
        Me.lblHelpCopyright.Name = "lblHelpCopyright"
        Me.lblHelpCopyright.Size = New System.Drawing.Size(568, 16)
        Me.lblHelpCopyright.TabIndex = 8
        Me.lblHelpCopyright.Text = "Copyright"
        '
        'lblHelpSerialNumber
        '
        Me.lblHelpSerialNumber.Location = New System.Drawing.Point(90, 175)
        Me.lblHelpSerialNumber.Name = "lblHelpSerialNumber"
        Me.lblHelpSerialNumber.Size = New System.Drawing.Size(352, 16)
        Me.lblHelpSerialNumber.TabIndex = 7
        Me.lblHelpSerialNumber.Text = "[Evaluation User]"
        '
        'lblHelpVersion
        '
        Me.lblHelpVersion.Location = New System.Drawing.Point(90, 158)
        Me.lblHelpVersion.Name = "lblHelpVersion"
        Me.lblHelpVersion.Size = New System.Drawing.Size(235, 16)
        Me.lblHelpVersion.TabIndex = 5
        Me.lblHelpVersion.Text = "1.0.0000"
        '
        'lblHelpSerialNumberLabel
        '
        Me.lblHelpSerialNumberLabel.AutoSize = True
        Me.lblHelpSerialNumberLabel.Location = New System.Drawing.Point(8, 175)
        Me.lblHelpSerialNumberLabel.Name = "lblHelpSerialNumberLabel"
        Me.lblHelpSerialNumberLabel.Size = New System.Drawing.Size(76, 13)
        Me.lblHelpSerialNumberLabel.TabIndex = 4
        Me.lblHelpSerialNumberLabel.Text = "Serial Number:"
        '
        'lblHelpVersionLabel
        '
        Me.lblHelpVersionLabel.AutoSize = True
        Me.lblHelpVersionLabel.Location = New System.Drawing.Point(8, 158)
        Me.lblHelpVersionLabel.Name = "lblHelpVersionLabel"
        Me.lblHelpVersionLabel.Size = New System.Drawing.Size(45, 13)
        Me.lblHelpVersionLabel.TabIndex = 2
        Me.lblHelpVersionLabel.Text = "Version:"
        '
        'lblHelpIntro
        '
        Me.lblHelpIntro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelpIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblHelpIntro.Name = "lblHelpIntro"
        Me.lblHelpIntro.Size = New System.Drawing.Size(584, 36)
        Me.lblHelpIntro.TabIndex = 0
        Me.lblHelpIntro.Text = "Click the 'Help' button for the online help, or click the 'www.PribeRoSoft.com' bu" & _
            "tton to go to the PribeRo Software web site, or press F1 for help on the current " & _
            "screen."
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.btnSetupWizard)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.btnUpgrade)
        Me.Panel1.Controls.Add(Me.btnAutoStart)
        Me.Panel1.Controls.Add(Me.lblEval)
        Me.Panel1.Controls.Add(Me.lblEvalNotice)
        Me.Panel1.Controls.Add(Me.lblWelcome)
        Me.Panel1.Controls.Add(Me.picLogoBig)
        Me.Panel1.Location = New System.Drawing.Point(1, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 328)
        Me.Panel1.TabIndex = 28
        '
        'btnSetupWizard
        '
        Me.btnSetupWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSetupWizard.Image = CType(resources.GetObject("btnSetupWizard.Image"), System.Drawing.Image)
        Me.btnSetupWizard.Location = New System.Drawing.Point(110, 235)
        Me.btnSetupWizard.Name = "btnSetupWizard"
        Me.btnSetupWizard.Size = New System.Drawing.Size(96, 85)
        Me.btnSetupWizard.TabIndex = 10
        Me.btnSetupWizard.Text = "Setup Wizard"
        Me.btnSetupWizard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetupWizard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSetupWizard.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 121)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(173, 26)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(87, 184)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(234, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpgrade.Location = New System.Drawing.Point(8, 235)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(96, 40)
        Me.btnUpgrade.TabIndex = 7
        Me.btnUpgrade.Text = "Upgrade to Full Version"
        Me.btnUpgrade.Visible = False
        '
        'btnAutoStart
        '
        Me.btnAutoStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAutoStart.Location = New System.Drawing.Point(8, 288)
        Me.btnAutoStart.Name = "btnAutoStart"
        Me.btnAutoStart.Size = New System.Drawing.Size(96, 32)
        Me.btnAutoStart.TabIndex = 6
        Me.btnAutoStart.Text = "Auto Start"
        '
        'lblEval
        '
        Me.lblEval.Location = New System.Drawing.Point(349, 179)
        Me.lblEval.Name = "lblEval"
        Me.lblEval.Size = New System.Drawing.Size(248, 136)
        Me.lblEval.TabIndex = 3
        Me.lblEval.Text = resources.GetString("lblEval.Text")
        Me.lblEval.Visible = False
        '
        'lblEvalNotice
        '
        Me.lblEvalNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvalNotice.Location = New System.Drawing.Point(349, 160)
        Me.lblEvalNotice.Name = "lblEvalNotice"
        Me.lblEvalNotice.Size = New System.Drawing.Size(248, 16)
        Me.lblEvalNotice.TabIndex = 2
        Me.lblEvalNotice.Text = "Evaluation Software Notice:"
        Me.lblEvalNotice.Visible = False
        '
        'lblWelcome
        '
        Me.lblWelcome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWelcome.Location = New System.Drawing.Point(8, 8)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(582, 100)
        Me.lblWelcome.TabIndex = 1
        Me.lblWelcome.Text = resources.GetString("lblWelcome.Text")
        '
        'picLogoBig
        '
        Me.picLogoBig.Image = My.Resources.Resources.PhotoShield_only
        Me.picLogoBig.Location = New System.Drawing.Point(8, 154)
        Me.picLogoBig.Name = "picLogoBig"
        Me.picLogoBig.Size = New System.Drawing.Size(73, 62)
        Me.picLogoBig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogoBig.TabIndex = 0
        Me.picLogoBig.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.lblPictureCount)
        Me.Panel4.Controls.Add(Me.lblPgCnt)
        Me.Panel4.Controls.Add(Me.lblPicCnt)
        Me.Panel4.Controls.Add(Me.btnThumbnail)
        Me.Panel4.Controls.Add(Me.PanelAdvanced3)
        Me.Panel4.Controls.Add(Me.chkSubFolders)
        Me.Panel4.Controls.Add(Me.lblThmbPageCount)
        Me.Panel4.Controls.Add(Me.lblThumbnailFolder)
        Me.Panel4.Controls.Add(Me.btnBrowseThumbnail)
        Me.Panel4.Controls.Add(Me.txtThumbnailFolder)
        Me.Panel4.Controls.Add(Me.lblThumbnailIntro)
        Me.Panel4.Location = New System.Drawing.Point(1, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(600, 328)
        Me.Panel4.TabIndex = 31
        '
        'lblPictureCount
        '
        Me.lblPictureCount.Location = New System.Drawing.Point(88, 56)
        Me.lblPictureCount.Name = "lblPictureCount"
        Me.lblPictureCount.Size = New System.Drawing.Size(48, 16)
        Me.lblPictureCount.TabIndex = 7
        Me.lblPictureCount.Text = "0"
        '
        'lblPgCnt
        '
        Me.lblPgCnt.AutoSize = True
        Me.lblPgCnt.Location = New System.Drawing.Point(176, 56)
        Me.lblPgCnt.Name = "lblPgCnt"
        Me.lblPgCnt.Size = New System.Drawing.Size(66, 13)
        Me.lblPgCnt.TabIndex = 8
        Me.lblPgCnt.Text = "Page Count:"
        '
        'lblPicCnt
        '
        Me.lblPicCnt.AutoSize = True
        Me.lblPicCnt.Location = New System.Drawing.Point(8, 56)
        Me.lblPicCnt.Name = "lblPicCnt"
        Me.lblPicCnt.Size = New System.Drawing.Size(74, 13)
        Me.lblPicCnt.TabIndex = 6
        Me.lblPicCnt.Text = "Picture Count:"
        '
        'btnThumbnail
        '
        Me.btnThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnThumbnail.Location = New System.Drawing.Point(8, 288)
        Me.btnThumbnail.Name = "btnThumbnail"
        Me.btnThumbnail.Size = New System.Drawing.Size(96, 32)
        Me.btnThumbnail.TabIndex = 13
        Me.btnThumbnail.Text = "Thumbnail"
        '
        'PanelAdvanced3
        '
        Me.PanelAdvanced3.Controls.Add(Me.chkThumbPrintPreview)
        Me.PanelAdvanced3.Controls.Add(Me.grpThumbHeader)
        Me.PanelAdvanced3.Controls.Add(Me.grpThumbFonts)
        Me.PanelAdvanced3.Controls.Add(Me.grpMargins)
        Me.PanelAdvanced3.Controls.Add(Me.grpThumbnails)
        Me.PanelAdvanced3.Location = New System.Drawing.Point(0, 72)
        Me.PanelAdvanced3.Name = "PanelAdvanced3"
        Me.PanelAdvanced3.Size = New System.Drawing.Size(600, 208)
        Me.PanelAdvanced3.TabIndex = 11
        Me.PanelAdvanced3.Visible = False
        '
        'chkThumbPrintPreview
        '
        Me.chkThumbPrintPreview.AutoSize = True
        Me.chkThumbPrintPreview.Location = New System.Drawing.Point(464, 128)
        Me.chkThumbPrintPreview.Name = "chkThumbPrintPreview"
        Me.chkThumbPrintPreview.Size = New System.Drawing.Size(88, 17)
        Me.chkThumbPrintPreview.TabIndex = 4
        Me.chkThumbPrintPreview.Text = "Print Preview"
        '
        'grpThumbHeader
        '
        Me.grpThumbHeader.Controls.Add(Me.txtThumbFooter)
        Me.grpThumbHeader.Controls.Add(Me.txtThumbHeader)
        Me.grpThumbHeader.Controls.Add(Me.lblThumbFooter)
        Me.grpThumbHeader.Controls.Add(Me.lblThumbHeader)
        Me.grpThumbHeader.Location = New System.Drawing.Point(184, 64)
        Me.grpThumbHeader.Name = "grpThumbHeader"
        Me.grpThumbHeader.Size = New System.Drawing.Size(272, 104)
        Me.grpThumbHeader.TabIndex = 3
        Me.grpThumbHeader.TabStop = False
        Me.grpThumbHeader.Text = "Header/Footer"
        '
        'txtThumbFooter
        '
        Me.txtThumbFooter.Location = New System.Drawing.Point(8, 72)
        Me.txtThumbFooter.Name = "txtThumbFooter"
        Me.txtThumbFooter.Size = New System.Drawing.Size(256, 20)
        Me.txtThumbFooter.TabIndex = 8
        '
        'txtThumbHeader
        '
        Me.txtThumbHeader.Location = New System.Drawing.Point(8, 32)
        Me.txtThumbHeader.Name = "txtThumbHeader"
        Me.txtThumbHeader.Size = New System.Drawing.Size(256, 20)
        Me.txtThumbHeader.TabIndex = 7
        '
        'lblThumbFooter
        '
        Me.lblThumbFooter.AutoSize = True
        Me.lblThumbFooter.Location = New System.Drawing.Point(8, 56)
        Me.lblThumbFooter.Name = "lblThumbFooter"
        Me.lblThumbFooter.Size = New System.Drawing.Size(40, 13)
        Me.lblThumbFooter.TabIndex = 6
        Me.lblThumbFooter.Text = "Footer:"
        '
        'lblThumbHeader
        '
        Me.lblThumbHeader.AutoSize = True
        Me.lblThumbHeader.Location = New System.Drawing.Point(8, 16)
        Me.lblThumbHeader.Name = "lblThumbHeader"
        Me.lblThumbHeader.Size = New System.Drawing.Size(45, 13)
        Me.lblThumbHeader.TabIndex = 5
        Me.lblThumbHeader.Text = "Header:"
        '
        'grpThumbFonts
        '
        Me.grpThumbFonts.Controls.Add(Me.btnThumbFontFooter)
        Me.grpThumbFonts.Controls.Add(Me.btnThumbFontHeader)
        Me.grpThumbFonts.Controls.Add(Me.btnThumbFontLabel)
        Me.grpThumbFonts.Location = New System.Drawing.Point(184, 0)
        Me.grpThumbFonts.Name = "grpThumbFonts"
        Me.grpThumbFonts.Size = New System.Drawing.Size(272, 56)
        Me.grpThumbFonts.TabIndex = 2
        Me.grpThumbFonts.TabStop = False
        Me.grpThumbFonts.Text = "Fonts"
        '
        'btnThumbFontFooter
        '
        Me.btnThumbFontFooter.Location = New System.Drawing.Point(184, 16)
        Me.btnThumbFontFooter.Name = "btnThumbFontFooter"
        Me.btnThumbFontFooter.Size = New System.Drawing.Size(80, 32)
        Me.btnThumbFontFooter.TabIndex = 16
        Me.btnThumbFontFooter.Text = "Footer"
        '
        'btnThumbFontHeader
        '
        Me.btnThumbFontHeader.Location = New System.Drawing.Point(96, 16)
        Me.btnThumbFontHeader.Name = "btnThumbFontHeader"
        Me.btnThumbFontHeader.Size = New System.Drawing.Size(80, 32)
        Me.btnThumbFontHeader.TabIndex = 15
        Me.btnThumbFontHeader.Text = "Header"
        '
        'btnThumbFontLabel
        '
        Me.btnThumbFontLabel.Location = New System.Drawing.Point(8, 16)
        Me.btnThumbFontLabel.Name = "btnThumbFontLabel"
        Me.btnThumbFontLabel.Size = New System.Drawing.Size(80, 32)
        Me.btnThumbFontLabel.TabIndex = 14
        Me.btnThumbFontLabel.Text = "Label"
        '
        'grpMargins
        '
        Me.grpMargins.Controls.Add(Me.lblMarginIn4)
        Me.grpMargins.Controls.Add(Me.lblMarginIn3)
        Me.grpMargins.Controls.Add(Me.lblMarginIn2)
        Me.grpMargins.Controls.Add(Me.lblMarginIn1)
        Me.grpMargins.Controls.Add(Me.txtMarginRight)
        Me.grpMargins.Controls.Add(Me.txtMarginLeft)
        Me.grpMargins.Controls.Add(Me.txtMarginBottom)
        Me.grpMargins.Controls.Add(Me.lblMarginRight)
        Me.grpMargins.Controls.Add(Me.lblMarginLeft)
        Me.grpMargins.Controls.Add(Me.lblMarginBottom)
        Me.grpMargins.Controls.Add(Me.txtMarginTop)
        Me.grpMargins.Controls.Add(Me.lblMarginTop)
        Me.grpMargins.Location = New System.Drawing.Point(464, 0)
        Me.grpMargins.Name = "grpMargins"
        Me.grpMargins.Size = New System.Drawing.Size(126, 120)
        Me.grpMargins.TabIndex = 1
        Me.grpMargins.TabStop = False
        Me.grpMargins.Text = "Margins"
        '
        'lblMarginIn4
        '
        Me.lblMarginIn4.AutoSize = True
        Me.lblMarginIn4.Location = New System.Drawing.Point(96, 89)
        Me.lblMarginIn4.Name = "lblMarginIn4"
        Me.lblMarginIn4.Size = New System.Drawing.Size(18, 13)
        Me.lblMarginIn4.TabIndex = 13
        Me.lblMarginIn4.Text = "in."
        '
        'lblMarginIn3
        '
        Me.lblMarginIn3.AutoSize = True
        Me.lblMarginIn3.Location = New System.Drawing.Point(96, 66)
        Me.lblMarginIn3.Name = "lblMarginIn3"
        Me.lblMarginIn3.Size = New System.Drawing.Size(18, 13)
        Me.lblMarginIn3.TabIndex = 12
        Me.lblMarginIn3.Text = "in."
        '
        'lblMarginIn2
        '
        Me.lblMarginIn2.AutoSize = True
        Me.lblMarginIn2.Location = New System.Drawing.Point(96, 43)
        Me.lblMarginIn2.Name = "lblMarginIn2"
        Me.lblMarginIn2.Size = New System.Drawing.Size(18, 13)
        Me.lblMarginIn2.TabIndex = 11
        Me.lblMarginIn2.Text = "in."
        '
        'lblMarginIn1
        '
        Me.lblMarginIn1.AutoSize = True
        Me.lblMarginIn1.Location = New System.Drawing.Point(96, 20)
        Me.lblMarginIn1.Name = "lblMarginIn1"
        Me.lblMarginIn1.Size = New System.Drawing.Size(18, 13)
        Me.lblMarginIn1.TabIndex = 10
        Me.lblMarginIn1.Text = "in."
        '
        'txtMarginRight
        '
        Me.txtMarginRight.Location = New System.Drawing.Point(58, 88)
        Me.txtMarginRight.Name = "txtMarginRight"
        Me.txtMarginRight.Size = New System.Drawing.Size(32, 20)
        Me.txtMarginRight.TabIndex = 9
        '
        'txtMarginLeft
        '
        Me.txtMarginLeft.Location = New System.Drawing.Point(58, 64)
        Me.txtMarginLeft.Name = "txtMarginLeft"
        Me.txtMarginLeft.Size = New System.Drawing.Size(32, 20)
        Me.txtMarginLeft.TabIndex = 8
        '
        'txtMarginBottom
        '
        Me.txtMarginBottom.Location = New System.Drawing.Point(58, 40)
        Me.txtMarginBottom.Name = "txtMarginBottom"
        Me.txtMarginBottom.Size = New System.Drawing.Size(32, 20)
        Me.txtMarginBottom.TabIndex = 7
        '
        'lblMarginRight
        '
        Me.lblMarginRight.AutoSize = True
        Me.lblMarginRight.Location = New System.Drawing.Point(8, 88)
        Me.lblMarginRight.Name = "lblMarginRight"
        Me.lblMarginRight.Size = New System.Drawing.Size(35, 13)
        Me.lblMarginRight.TabIndex = 6
        Me.lblMarginRight.Text = "Right:"
        '
        'lblMarginLeft
        '
        Me.lblMarginLeft.AutoSize = True
        Me.lblMarginLeft.Location = New System.Drawing.Point(8, 64)
        Me.lblMarginLeft.Name = "lblMarginLeft"
        Me.lblMarginLeft.Size = New System.Drawing.Size(28, 13)
        Me.lblMarginLeft.TabIndex = 5
        Me.lblMarginLeft.Text = "Left:"
        '
        'lblMarginBottom
        '
        Me.lblMarginBottom.AutoSize = True
        Me.lblMarginBottom.Location = New System.Drawing.Point(8, 40)
        Me.lblMarginBottom.Name = "lblMarginBottom"
        Me.lblMarginBottom.Size = New System.Drawing.Size(43, 13)
        Me.lblMarginBottom.TabIndex = 4
        Me.lblMarginBottom.Text = "Bottom:"
        '
        'txtMarginTop
        '
        Me.txtMarginTop.Location = New System.Drawing.Point(58, 16)
        Me.txtMarginTop.Name = "txtMarginTop"
        Me.txtMarginTop.Size = New System.Drawing.Size(32, 20)
        Me.txtMarginTop.TabIndex = 3
        '
        'lblMarginTop
        '
        Me.lblMarginTop.AutoSize = True
        Me.lblMarginTop.Location = New System.Drawing.Point(8, 16)
        Me.lblMarginTop.Name = "lblMarginTop"
        Me.lblMarginTop.Size = New System.Drawing.Size(29, 13)
        Me.lblMarginTop.TabIndex = 2
        Me.lblMarginTop.Text = "Top:"
        '
        'grpThumbnails
        '
        Me.grpThumbnails.Controls.Add(Me.cmbThumbQuality)
        Me.grpThumbnails.Controls.Add(Me.lblThumbQuality)
        Me.grpThumbnails.Controls.Add(Me.chkThumbDates)
        Me.grpThumbnails.Controls.Add(Me.lblThumbAlign)
        Me.grpThumbnails.Controls.Add(Me.cmbThumbAlign)
        Me.grpThumbnails.Controls.Add(Me.lblThumbSort)
        Me.grpThumbnails.Controls.Add(Me.cmbThumbSort)
        Me.grpThumbnails.Controls.Add(Me.lblThumbDown)
        Me.grpThumbnails.Controls.Add(Me.cmbThumbDown)
        Me.grpThumbnails.Controls.Add(Me.lblThumbAcross)
        Me.grpThumbnails.Controls.Add(Me.cmbThumbAcross)
        Me.grpThumbnails.Location = New System.Drawing.Point(8, 0)
        Me.grpThumbnails.Name = "grpThumbnails"
        Me.grpThumbnails.Size = New System.Drawing.Size(168, 169)
        Me.grpThumbnails.TabIndex = 0
        Me.grpThumbnails.TabStop = False
        Me.grpThumbnails.Text = "Layout"
        '
        'cmbThumbQuality
        '
        Me.cmbThumbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbQuality.Location = New System.Drawing.Point(88, 18)
        Me.cmbThumbQuality.Name = "cmbThumbQuality"
        Me.cmbThumbQuality.Size = New System.Drawing.Size(72, 21)
        Me.cmbThumbQuality.TabIndex = 28
        '
        'lblThumbQuality
        '
        Me.lblThumbQuality.AutoSize = True
        Me.lblThumbQuality.Location = New System.Drawing.Point(8, 21)
        Me.lblThumbQuality.Name = "lblThumbQuality"
        Me.lblThumbQuality.Size = New System.Drawing.Size(42, 13)
        Me.lblThumbQuality.TabIndex = 27
        Me.lblThumbQuality.Text = "Quality:"
        '
        'chkThumbDates
        '
        Me.chkThumbDates.AutoSize = True
        Me.chkThumbDates.Location = New System.Drawing.Point(11, 138)
        Me.chkThumbDates.Name = "chkThumbDates"
        Me.chkThumbDates.Size = New System.Drawing.Size(78, 17)
        Me.chkThumbDates.TabIndex = 8
        Me.chkThumbDates.Text = "Print Dates"
        '
        'lblThumbAlign
        '
        Me.lblThumbAlign.AutoSize = True
        Me.lblThumbAlign.Location = New System.Drawing.Point(8, 114)
        Me.lblThumbAlign.Name = "lblThumbAlign"
        Me.lblThumbAlign.Size = New System.Drawing.Size(62, 13)
        Me.lblThumbAlign.TabIndex = 7
        Me.lblThumbAlign.Text = "Label Align:"
        '
        'cmbThumbAlign
        '
        Me.cmbThumbAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbAlign.Location = New System.Drawing.Point(88, 114)
        Me.cmbThumbAlign.Name = "cmbThumbAlign"
        Me.cmbThumbAlign.Size = New System.Drawing.Size(72, 21)
        Me.cmbThumbAlign.TabIndex = 6
        '
        'lblThumbSort
        '
        Me.lblThumbSort.AutoSize = True
        Me.lblThumbSort.Location = New System.Drawing.Point(8, 90)
        Me.lblThumbSort.Name = "lblThumbSort"
        Me.lblThumbSort.Size = New System.Drawing.Size(29, 13)
        Me.lblThumbSort.TabIndex = 5
        Me.lblThumbSort.Text = "Sort:"
        '
        'cmbThumbSort
        '
        Me.cmbThumbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbSort.Location = New System.Drawing.Point(88, 90)
        Me.cmbThumbSort.Name = "cmbThumbSort"
        Me.cmbThumbSort.Size = New System.Drawing.Size(72, 21)
        Me.cmbThumbSort.TabIndex = 4
        '
        'lblThumbDown
        '
        Me.lblThumbDown.AutoSize = True
        Me.lblThumbDown.Location = New System.Drawing.Point(8, 66)
        Me.lblThumbDown.Name = "lblThumbDown"
        Me.lblThumbDown.Size = New System.Drawing.Size(38, 13)
        Me.lblThumbDown.TabIndex = 3
        Me.lblThumbDown.Text = "Down:"
        '
        'cmbThumbDown
        '
        Me.cmbThumbDown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbDown.Location = New System.Drawing.Point(88, 66)
        Me.cmbThumbDown.Name = "cmbThumbDown"
        Me.cmbThumbDown.Size = New System.Drawing.Size(72, 21)
        Me.cmbThumbDown.TabIndex = 2
        '
        'lblThumbAcross
        '
        Me.lblThumbAcross.AutoSize = True
        Me.lblThumbAcross.Location = New System.Drawing.Point(8, 42)
        Me.lblThumbAcross.Name = "lblThumbAcross"
        Me.lblThumbAcross.Size = New System.Drawing.Size(42, 13)
        Me.lblThumbAcross.TabIndex = 1
        Me.lblThumbAcross.Text = "Across:"
        '
        'cmbThumbAcross
        '
        Me.cmbThumbAcross.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbAcross.Location = New System.Drawing.Point(88, 42)
        Me.cmbThumbAcross.Name = "cmbThumbAcross"
        Me.cmbThumbAcross.Size = New System.Drawing.Size(72, 21)
        Me.cmbThumbAcross.TabIndex = 0
        '
        'chkSubFolders
        '
        Me.chkSubFolders.AutoSize = True
        Me.chkSubFolders.Location = New System.Drawing.Point(336, 56)
        Me.chkSubFolders.Name = "chkSubFolders"
        Me.chkSubFolders.Size = New System.Drawing.Size(120, 17)
        Me.chkSubFolders.TabIndex = 10
        Me.chkSubFolders.Text = "Include Sub-Folders"
        '
        'lblThmbPageCount
        '
        Me.lblThmbPageCount.Location = New System.Drawing.Point(248, 56)
        Me.lblThmbPageCount.Name = "lblThmbPageCount"
        Me.lblThmbPageCount.Size = New System.Drawing.Size(48, 16)
        Me.lblThmbPageCount.TabIndex = 9
        Me.lblThmbPageCount.Text = "0"
        '
        'lblThumbnailFolder
        '
        Me.lblThumbnailFolder.AutoSize = True
        Me.lblThumbnailFolder.Location = New System.Drawing.Point(8, 32)
        Me.lblThumbnailFolder.Name = "lblThumbnailFolder"
        Me.lblThumbnailFolder.Size = New System.Drawing.Size(91, 13)
        Me.lblThumbnailFolder.TabIndex = 5
        Me.lblThumbnailFolder.Text = "Thumbnail Folder:"
        '
        'btnBrowseThumbnail
        '
        Me.btnBrowseThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseThumbnail.Location = New System.Drawing.Point(560, 32)
        Me.btnBrowseThumbnail.Name = "btnBrowseThumbnail"
        Me.btnBrowseThumbnail.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowseThumbnail.TabIndex = 4
        Me.btnBrowseThumbnail.Text = "..."
        '
        'txtThumbnailFolder
        '
        Me.txtThumbnailFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtThumbnailFolder.Location = New System.Drawing.Point(112, 32)
        Me.txtThumbnailFolder.Name = "txtThumbnailFolder"
        Me.txtThumbnailFolder.ReadOnly = True
        Me.txtThumbnailFolder.Size = New System.Drawing.Size(440, 20)
        Me.txtThumbnailFolder.TabIndex = 3
        '
        'lblThumbnailIntro
        '
        Me.lblThumbnailIntro.AutoSize = True
        Me.lblThumbnailIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblThumbnailIntro.Name = "lblThumbnailIntro"
        Me.lblThumbnailIntro.Size = New System.Drawing.Size(492, 13)
        Me.lblThumbnailIntro.TabIndex = 1
        Me.lblThumbnailIntro.Text = "The Thumbnail screen is used to print a thumbnail proof sheet of all of the photo" & _
            "s that you downloaded."
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel8.Controls.Add(Me.grpGlobalSettings)
        Me.Panel8.Controls.Add(Me.grpPrinter)
        Me.Panel8.Controls.Add(Me.grpAutoStart)
        Me.Panel8.Controls.Add(Me.lblConfigIntro)
        Me.Panel8.Location = New System.Drawing.Point(1, 60)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(600, 328)
        Me.Panel8.TabIndex = 35
        '
        'grpGlobalSettings
        '
        Me.grpGlobalSettings.Controls.Add(Me.lblThumbnailSize)
        Me.grpGlobalSettings.Controls.Add(Me.cmbThumbnailSize)
        Me.grpGlobalSettings.Controls.Add(Me.cmbImageMask)
        Me.grpGlobalSettings.Controls.Add(Me.lblImageMask)
        Me.grpGlobalSettings.Controls.Add(Me.chkAdvanced)
        Me.grpGlobalSettings.Controls.Add(Me.chkShowExif)
        Me.grpGlobalSettings.Controls.Add(Me.chkNotify)
        Me.grpGlobalSettings.Location = New System.Drawing.Point(11, 30)
        Me.grpGlobalSettings.Name = "grpGlobalSettings"
        Me.grpGlobalSettings.Size = New System.Drawing.Size(261, 135)
        Me.grpGlobalSettings.TabIndex = 4
        Me.grpGlobalSettings.TabStop = False
        Me.grpGlobalSettings.Text = "Global Settings"
        '
        'lblThumbnailSize
        '
        Me.lblThumbnailSize.AutoSize = True
        Me.lblThumbnailSize.Location = New System.Drawing.Point(6, 48)
        Me.lblThumbnailSize.Name = "lblThumbnailSize"
        Me.lblThumbnailSize.Size = New System.Drawing.Size(123, 13)
        Me.lblThumbnailSize.TabIndex = 22
        Me.lblThumbnailSize.Text = "Thumbnail Preview Size:"
        '
        'cmbThumbnailSize
        '
        Me.cmbThumbnailSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThumbnailSize.Location = New System.Drawing.Point(135, 45)
        Me.cmbThumbnailSize.Name = "cmbThumbnailSize"
        Me.cmbThumbnailSize.Size = New System.Drawing.Size(110, 21)
        Me.cmbThumbnailSize.TabIndex = 21
        '
        'cmbImageMask
        '
        Me.cmbImageMask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImageMask.Location = New System.Drawing.Point(135, 19)
        Me.cmbImageMask.Name = "cmbImageMask"
        Me.cmbImageMask.Size = New System.Drawing.Size(110, 21)
        Me.cmbImageMask.TabIndex = 18
        '
        'lblImageMask
        '
        Me.lblImageMask.AutoSize = True
        Me.lblImageMask.Location = New System.Drawing.Point(6, 22)
        Me.lblImageMask.Name = "lblImageMask"
        Me.lblImageMask.Size = New System.Drawing.Size(99, 13)
        Me.lblImageMask.TabIndex = 17
        Me.lblImageMask.Text = "Photo Image Mask:"
        '
        'chkAdvanced
        '
        Me.chkAdvanced.AutoSize = True
        Me.chkAdvanced.Location = New System.Drawing.Point(9, 72)
        Me.chkAdvanced.Name = "chkAdvanced"
        Me.chkAdvanced.Size = New System.Drawing.Size(146, 17)
        Me.chkAdvanced.TabIndex = 16
        Me.chkAdvanced.Text = "Show Advanced Settings"
        '
        'chkShowExif
        '
        Me.chkShowExif.AutoSize = True
        Me.chkShowExif.Location = New System.Drawing.Point(9, 107)
        Me.chkShowExif.Name = "chkShowExif"
        Me.chkShowExif.Size = New System.Drawing.Size(151, 17)
        Me.chkShowExif.TabIndex = 12
        Me.chkShowExif.Text = "Show Exif Info in Previews"
        '
        'chkNotify
        '
        Me.chkNotify.AutoSize = True
        Me.chkNotify.Location = New System.Drawing.Point(9, 90)
        Me.chkNotify.Name = "chkNotify"
        Me.chkNotify.Size = New System.Drawing.Size(158, 17)
        Me.chkNotify.TabIndex = 10
        Me.chkNotify.Text = "Notify After Step Completion"
        '
        'grpPrinter
        '
        Me.grpPrinter.Controls.Add(Me.chkShowPrintDialog)
        Me.grpPrinter.Controls.Add(Me.chkLowMemMode)
        Me.grpPrinter.Controls.Add(Me.lblSelectPrinter)
        Me.grpPrinter.Controls.Add(Me.cmbSelectPrinter)
        Me.grpPrinter.Controls.Add(Me.lblSelectPrinter2)
        Me.grpPrinter.Controls.Add(Me.cmbSelectPrinterThumb)
        Me.grpPrinter.Location = New System.Drawing.Point(11, 171)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Size = New System.Drawing.Size(455, 138)
        Me.grpPrinter.TabIndex = 2
        Me.grpPrinter.TabStop = False
        Me.grpPrinter.Text = "Printer Settings"
        '
        'chkShowPrintDialog
        '
        Me.chkShowPrintDialog.AutoSize = True
        Me.chkShowPrintDialog.Location = New System.Drawing.Point(16, 111)
        Me.chkShowPrintDialog.Name = "chkShowPrintDialog"
        Me.chkShowPrintDialog.Size = New System.Drawing.Size(131, 17)
        Me.chkShowPrintDialog.TabIndex = 26
        Me.chkShowPrintDialog.Text = "Show Print Dialog Box"
        '
        'chkLowMemMode
        '
        Me.chkLowMemMode.AutoSize = True
        Me.chkLowMemMode.Location = New System.Drawing.Point(153, 111)
        Me.chkLowMemMode.Name = "chkLowMemMode"
        Me.chkLowMemMode.Size = New System.Drawing.Size(116, 17)
        Me.chkLowMemMode.TabIndex = 25
        Me.chkLowMemMode.Text = "Low Memory Mode"
        Me.chkLowMemMode.Visible = False
        '
        'lblSelectPrinter
        '
        Me.lblSelectPrinter.AutoSize = True
        Me.lblSelectPrinter.Location = New System.Drawing.Point(12, 64)
        Me.lblSelectPrinter.Name = "lblSelectPrinter"
        Me.lblSelectPrinter.Size = New System.Drawing.Size(117, 13)
        Me.lblSelectPrinter.TabIndex = 16
        Me.lblSelectPrinter.Text = "Select Printer for Prints:"
        '
        'cmbSelectPrinter
        '
        Me.cmbSelectPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectPrinter.Location = New System.Drawing.Point(16, 81)
        Me.cmbSelectPrinter.Name = "cmbSelectPrinter"
        Me.cmbSelectPrinter.Size = New System.Drawing.Size(421, 21)
        Me.cmbSelectPrinter.TabIndex = 15
        '
        'lblSelectPrinter2
        '
        Me.lblSelectPrinter2.AutoSize = True
        Me.lblSelectPrinter2.Location = New System.Drawing.Point(13, 19)
        Me.lblSelectPrinter2.Name = "lblSelectPrinter2"
        Me.lblSelectPrinter2.Size = New System.Drawing.Size(145, 13)
        Me.lblSelectPrinter2.TabIndex = 11
        Me.lblSelectPrinter2.Text = "Select Printer for Thumbnails:"
        '
        'cmbSelectPrinterThumb
        '
        Me.cmbSelectPrinterThumb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectPrinterThumb.Location = New System.Drawing.Point(16, 37)
        Me.cmbSelectPrinterThumb.Name = "cmbSelectPrinterThumb"
        Me.cmbSelectPrinterThumb.Size = New System.Drawing.Size(421, 21)
        Me.cmbSelectPrinterThumb.TabIndex = 10
        '
        'grpAutoStart
        '
        Me.grpAutoStart.Controls.Add(Me.chkAutoPrint)
        Me.grpAutoStart.Controls.Add(Me.chkAutoThumbnail)
        Me.grpAutoStart.Controls.Add(Me.chkAutoBurn)
        Me.grpAutoStart.Controls.Add(Me.chkAutoDownload)
        Me.grpAutoStart.Controls.Add(Me.lblAutoStartSteps)
        Me.grpAutoStart.Location = New System.Drawing.Point(280, 30)
        Me.grpAutoStart.Name = "grpAutoStart"
        Me.grpAutoStart.Size = New System.Drawing.Size(186, 135)
        Me.grpAutoStart.TabIndex = 3
        Me.grpAutoStart.TabStop = False
        Me.grpAutoStart.Text = "Auto Start Steps"
        '
        'chkAutoPrint
        '
        Me.chkAutoPrint.AutoSize = True
        Me.chkAutoPrint.Location = New System.Drawing.Point(14, 100)
        Me.chkAutoPrint.Name = "chkAutoPrint"
        Me.chkAutoPrint.Size = New System.Drawing.Size(47, 17)
        Me.chkAutoPrint.TabIndex = 14
        Me.chkAutoPrint.Text = "Print"
        '
        'chkAutoThumbnail
        '
        Me.chkAutoThumbnail.AutoSize = True
        Me.chkAutoThumbnail.Location = New System.Drawing.Point(14, 84)
        Me.chkAutoThumbnail.Name = "chkAutoThumbnail"
        Me.chkAutoThumbnail.Size = New System.Drawing.Size(75, 17)
        Me.chkAutoThumbnail.TabIndex = 12
        Me.chkAutoThumbnail.Text = "Thumbnail"
        '
        'chkAutoBurn
        '
        Me.chkAutoBurn.AutoSize = True
        Me.chkAutoBurn.Location = New System.Drawing.Point(14, 67)
        Me.chkAutoBurn.Name = "chkAutoBurn"
        Me.chkAutoBurn.Size = New System.Drawing.Size(48, 17)
        Me.chkAutoBurn.TabIndex = 10
        Me.chkAutoBurn.Text = "Burn"
        '
        'chkAutoDownload
        '
        Me.chkAutoDownload.AutoSize = True
        Me.chkAutoDownload.Checked = True
        Me.chkAutoDownload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDownload.Enabled = False
        Me.chkAutoDownload.Location = New System.Drawing.Point(14, 51)
        Me.chkAutoDownload.Name = "chkAutoDownload"
        Me.chkAutoDownload.Size = New System.Drawing.Size(74, 17)
        Me.chkAutoDownload.TabIndex = 9
        Me.chkAutoDownload.Text = "Download"
        '
        'lblAutoStartSteps
        '
        Me.lblAutoStartSteps.Location = New System.Drawing.Point(8, 16)
        Me.lblAutoStartSteps.Name = "lblAutoStartSteps"
        Me.lblAutoStartSteps.Size = New System.Drawing.Size(168, 32)
        Me.lblAutoStartSteps.TabIndex = 1
        Me.lblAutoStartSteps.Text = "Select the steps you would like to use with the Auto Start feature:"
        '
        'lblConfigIntro
        '
        Me.lblConfigIntro.AutoSize = True
        Me.lblConfigIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblConfigIntro.Name = "lblConfigIntro"
        Me.lblConfigIntro.Size = New System.Drawing.Size(324, 13)
        Me.lblConfigIntro.TabIndex = 0
        Me.lblConfigIntro.Text = "The Conifg screen is used to configure the settings for PhotoShield."
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel7.Controls.Add(Me.PanelShareWeb)
        Me.Panel7.Controls.Add(Me.PanelShareEmail)
        Me.Panel7.Controls.Add(Me.PreviewPanel3)
        Me.Panel7.Controls.Add(Me.btnSelectNoneShare)
        Me.Panel7.Controls.Add(Me.btnSelectAllShare)
        Me.Panel7.Controls.Add(Me.PanelShareSlideShow)
        Me.Panel7.Controls.Add(Me.optSlideShow)
        Me.Panel7.Controls.Add(Me.optWeb)
        Me.Panel7.Controls.Add(Me.optEmail)
        Me.Panel7.Controls.Add(Me.lblEmailIntro)
        Me.Panel7.Controls.Add(Me.btnBrowseShare)
        Me.Panel7.Controls.Add(Me.txtShareFolder)
        Me.Panel7.Controls.Add(Me.lblShareFolder)
        Me.Panel7.Location = New System.Drawing.Point(1, 60)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(600, 328)
        Me.Panel7.TabIndex = 34
        '
        'PanelShareWeb
        '
        Me.PanelShareWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelShareWeb.Controls.Add(Me.cmbWebAcross)
        Me.PanelShareWeb.Controls.Add(Me.lblWebAcross)
        Me.PanelShareWeb.Controls.Add(Me.cmbWebFullSize)
        Me.PanelShareWeb.Controls.Add(Me.lblWebFullSize)
        Me.PanelShareWeb.Controls.Add(Me.cmbWebThumbSize)
        Me.PanelShareWeb.Controls.Add(Me.lblWebThumbSize)
        Me.PanelShareWeb.Controls.Add(Me.btnWeb)
        Me.PanelShareWeb.Location = New System.Drawing.Point(480, 112)
        Me.PanelShareWeb.Name = "PanelShareWeb"
        Me.PanelShareWeb.Size = New System.Drawing.Size(120, 208)
        Me.PanelShareWeb.TabIndex = 32
        '
        'cmbWebAcross
        '
        Me.cmbWebAcross.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebAcross.Location = New System.Drawing.Point(0, 144)
        Me.cmbWebAcross.Name = "cmbWebAcross"
        Me.cmbWebAcross.Size = New System.Drawing.Size(112, 21)
        Me.cmbWebAcross.TabIndex = 37
        '
        'lblWebAcross
        '
        Me.lblWebAcross.AutoSize = True
        Me.lblWebAcross.Location = New System.Drawing.Point(0, 128)
        Me.lblWebAcross.Name = "lblWebAcross"
        Me.lblWebAcross.Size = New System.Drawing.Size(42, 13)
        Me.lblWebAcross.TabIndex = 36
        Me.lblWebAcross.Text = "Across:"
        '
        'cmbWebFullSize
        '
        Me.cmbWebFullSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebFullSize.Location = New System.Drawing.Point(0, 104)
        Me.cmbWebFullSize.Name = "cmbWebFullSize"
        Me.cmbWebFullSize.Size = New System.Drawing.Size(112, 21)
        Me.cmbWebFullSize.TabIndex = 35
        '
        'lblWebFullSize
        '
        Me.lblWebFullSize.AutoSize = True
        Me.lblWebFullSize.Location = New System.Drawing.Point(0, 88)
        Me.lblWebFullSize.Name = "lblWebFullSize"
        Me.lblWebFullSize.Size = New System.Drawing.Size(49, 13)
        Me.lblWebFullSize.TabIndex = 34
        Me.lblWebFullSize.Text = "Full Size:"
        '
        'cmbWebThumbSize
        '
        Me.cmbWebThumbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWebThumbSize.Location = New System.Drawing.Point(0, 64)
        Me.cmbWebThumbSize.Name = "cmbWebThumbSize"
        Me.cmbWebThumbSize.Size = New System.Drawing.Size(112, 21)
        Me.cmbWebThumbSize.TabIndex = 33
        '
        'lblWebThumbSize
        '
        Me.lblWebThumbSize.AutoSize = True
        Me.lblWebThumbSize.Location = New System.Drawing.Point(0, 48)
        Me.lblWebThumbSize.Name = "lblWebThumbSize"
        Me.lblWebThumbSize.Size = New System.Drawing.Size(82, 13)
        Me.lblWebThumbSize.TabIndex = 32
        Me.lblWebThumbSize.Text = "Thumbnail Size:"
        '
        'btnWeb
        '
        Me.btnWeb.Location = New System.Drawing.Point(0, 8)
        Me.btnWeb.Name = "btnWeb"
        Me.btnWeb.Size = New System.Drawing.Size(96, 32)
        Me.btnWeb.TabIndex = 31
        Me.btnWeb.Text = "Web"
        '
        'PanelShareEmail
        '
        Me.PanelShareEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelShareEmail.Controls.Add(Me.txtEmailSubject)
        Me.PanelShareEmail.Controls.Add(Me.lblEmailSubject)
        Me.PanelShareEmail.Controls.Add(Me.txtEmailTo)
        Me.PanelShareEmail.Controls.Add(Me.lblEmailTo)
        Me.PanelShareEmail.Controls.Add(Me.cmbEmailSize)
        Me.PanelShareEmail.Controls.Add(Me.lblEmailSize)
        Me.PanelShareEmail.Controls.Add(Me.btnEmail)
        Me.PanelShareEmail.Location = New System.Drawing.Point(480, 112)
        Me.PanelShareEmail.Name = "PanelShareEmail"
        Me.PanelShareEmail.Size = New System.Drawing.Size(120, 208)
        Me.PanelShareEmail.TabIndex = 31
        '
        'txtEmailSubject
        '
        Me.txtEmailSubject.Location = New System.Drawing.Point(0, 144)
        Me.txtEmailSubject.Name = "txtEmailSubject"
        Me.txtEmailSubject.Size = New System.Drawing.Size(112, 20)
        Me.txtEmailSubject.TabIndex = 23
        '
        'lblEmailSubject
        '
        Me.lblEmailSubject.Location = New System.Drawing.Point(0, 128)
        Me.lblEmailSubject.Name = "lblEmailSubject"
        Me.lblEmailSubject.Size = New System.Drawing.Size(96, 16)
        Me.lblEmailSubject.TabIndex = 22
        Me.lblEmailSubject.Text = "Email Subject:"
        '
        'txtEmailTo
        '
        Me.txtEmailTo.Location = New System.Drawing.Point(0, 104)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Size = New System.Drawing.Size(112, 20)
        Me.txtEmailTo.TabIndex = 21
        '
        'lblEmailTo
        '
        Me.lblEmailTo.Location = New System.Drawing.Point(0, 88)
        Me.lblEmailTo.Name = "lblEmailTo"
        Me.lblEmailTo.Size = New System.Drawing.Size(96, 16)
        Me.lblEmailTo.TabIndex = 20
        Me.lblEmailTo.Text = "Email To:"
        '
        'cmbEmailSize
        '
        Me.cmbEmailSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmailSize.Location = New System.Drawing.Point(0, 64)
        Me.cmbEmailSize.Name = "cmbEmailSize"
        Me.cmbEmailSize.Size = New System.Drawing.Size(112, 21)
        Me.cmbEmailSize.TabIndex = 19
        '
        'lblEmailSize
        '
        Me.lblEmailSize.Location = New System.Drawing.Point(0, 48)
        Me.lblEmailSize.Name = "lblEmailSize"
        Me.lblEmailSize.Size = New System.Drawing.Size(96, 16)
        Me.lblEmailSize.TabIndex = 18
        Me.lblEmailSize.Text = "Email Size:"
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(0, 8)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(96, 32)
        Me.btnEmail.TabIndex = 17
        Me.btnEmail.Text = "Email"
        '
        'PreviewPanel3
        '
        Me.PreviewPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PreviewPanel3.Location = New System.Drawing.Point(11, 101)
        Me.PreviewPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.PreviewPanel3.Name = "PreviewPanel3"
        Me.PreviewPanel3.Size = New System.Drawing.Size(456, 224)
        Me.PreviewPanel3.TabIndex = 39
        '
        'btnSelectNoneShare
        '
        Me.btnSelectNoneShare.Location = New System.Drawing.Point(113, 64)
        Me.btnSelectNoneShare.Name = "btnSelectNoneShare"
        Me.btnSelectNoneShare.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectNoneShare.TabIndex = 37
        Me.btnSelectNoneShare.Text = "Select None"
        '
        'btnSelectAllShare
        '
        Me.btnSelectAllShare.Location = New System.Drawing.Point(11, 64)
        Me.btnSelectAllShare.Name = "btnSelectAllShare"
        Me.btnSelectAllShare.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectAllShare.TabIndex = 38
        Me.btnSelectAllShare.Text = "Select All"
        '
        'PanelShareSlideShow
        '
        Me.PanelShareSlideShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelShareSlideShow.Controls.Add(Me.btnSlideShow)
        Me.PanelShareSlideShow.Location = New System.Drawing.Point(480, 112)
        Me.PanelShareSlideShow.Name = "PanelShareSlideShow"
        Me.PanelShareSlideShow.Size = New System.Drawing.Size(120, 208)
        Me.PanelShareSlideShow.TabIndex = 33
        '
        'btnSlideShow
        '
        Me.btnSlideShow.Location = New System.Drawing.Point(0, 8)
        Me.btnSlideShow.Name = "btnSlideShow"
        Me.btnSlideShow.Size = New System.Drawing.Size(96, 32)
        Me.btnSlideShow.TabIndex = 31
        Me.btnSlideShow.Text = "Slide Show"
        '
        'optSlideShow
        '
        Me.optSlideShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optSlideShow.AutoSize = True
        Me.optSlideShow.Location = New System.Drawing.Point(480, 90)
        Me.optSlideShow.Name = "optSlideShow"
        Me.optSlideShow.Size = New System.Drawing.Size(78, 17)
        Me.optSlideShow.TabIndex = 36
        Me.optSlideShow.Text = "Slide Show"
        '
        'optWeb
        '
        Me.optWeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optWeb.AutoSize = True
        Me.optWeb.Location = New System.Drawing.Point(480, 72)
        Me.optWeb.Name = "optWeb"
        Me.optWeb.Size = New System.Drawing.Size(48, 17)
        Me.optWeb.TabIndex = 35
        Me.optWeb.Text = "Web"
        '
        'optEmail
        '
        Me.optEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optEmail.AutoSize = True
        Me.optEmail.Location = New System.Drawing.Point(480, 54)
        Me.optEmail.Name = "optEmail"
        Me.optEmail.Size = New System.Drawing.Size(50, 17)
        Me.optEmail.TabIndex = 34
        Me.optEmail.Text = "Email"
        '
        'lblEmailIntro
        '
        Me.lblEmailIntro.AutoSize = True
        Me.lblEmailIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblEmailIntro.Name = "lblEmailIntro"
        Me.lblEmailIntro.Size = New System.Drawing.Size(367, 13)
        Me.lblEmailIntro.TabIndex = 11
        Me.lblEmailIntro.Text = "The Share screen is used to share yuor photos via email, web, or slide show."
        '
        'btnBrowseShare
        '
        Me.btnBrowseShare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseShare.Location = New System.Drawing.Point(560, 32)
        Me.btnBrowseShare.Name = "btnBrowseShare"
        Me.btnBrowseShare.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowseShare.TabIndex = 8
        Me.btnBrowseShare.Text = "..."
        '
        'txtShareFolder
        '
        Me.txtShareFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShareFolder.Location = New System.Drawing.Point(96, 32)
        Me.txtShareFolder.Name = "txtShareFolder"
        Me.txtShareFolder.ReadOnly = True
        Me.txtShareFolder.Size = New System.Drawing.Size(456, 20)
        Me.txtShareFolder.TabIndex = 7
        '
        'lblShareFolder
        '
        Me.lblShareFolder.AutoSize = True
        Me.lblShareFolder.Location = New System.Drawing.Point(8, 32)
        Me.lblShareFolder.Name = "lblShareFolder"
        Me.lblShareFolder.Size = New System.Drawing.Size(70, 13)
        Me.lblShareFolder.TabIndex = 6
        Me.lblShareFolder.Text = "Share Folder:"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel6.Controls.Add(Me.chkPrintPrintPreview)
        Me.Panel6.Controls.Add(Me.PreviewPanel1)
        Me.Panel6.Controls.Add(Me.btnSelectNonePrint)
        Me.Panel6.Controls.Add(Me.btnSelectAllPrint)
        Me.Panel6.Controls.Add(Me.chkPrintDates)
        Me.Panel6.Controls.Add(Me.txtPrintBorder)
        Me.Panel6.Controls.Add(Me.lblPrintBorderIn)
        Me.Panel6.Controls.Add(Me.lblPrintBorder)
        Me.Panel6.Controls.Add(Me.cmbPrintSize)
        Me.Panel6.Controls.Add(Me.lblPrintSize)
        Me.Panel6.Controls.Add(Me.btnEdit)
        Me.Panel6.Controls.Add(Me.btnPrint)
        Me.Panel6.Controls.Add(Me.lblPrintFolder)
        Me.Panel6.Controls.Add(Me.btnBrowsePrint)
        Me.Panel6.Controls.Add(Me.txtPrintFolder)
        Me.Panel6.Controls.Add(Me.lblPrintIntro)
        Me.Panel6.Controls.Add(Me.txtPageCountPrint)
        Me.Panel6.Location = New System.Drawing.Point(1, 60)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(600, 328)
        Me.Panel6.TabIndex = 33
        '
        'chkPrintPrintPreview
        '
        Me.chkPrintPrintPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPrintPrintPreview.AutoSize = True
        Me.chkPrintPrintPreview.Location = New System.Drawing.Point(480, 251)
        Me.chkPrintPrintPreview.Name = "chkPrintPrintPreview"
        Me.chkPrintPrintPreview.Size = New System.Drawing.Size(88, 17)
        Me.chkPrintPrintPreview.TabIndex = 34
        Me.chkPrintPrintPreview.Text = "Print Preview"
        '
        'PreviewPanel1
        '
        Me.PreviewPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PreviewPanel1.Location = New System.Drawing.Point(11, 101)
        Me.PreviewPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.PreviewPanel1.Name = "PreviewPanel1"
        Me.PreviewPanel1.Size = New System.Drawing.Size(456, 224)
        Me.PreviewPanel1.TabIndex = 33
        '
        'btnSelectNonePrint
        '
        Me.btnSelectNonePrint.Location = New System.Drawing.Point(113, 64)
        Me.btnSelectNonePrint.Name = "btnSelectNonePrint"
        Me.btnSelectNonePrint.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectNonePrint.TabIndex = 23
        Me.btnSelectNonePrint.Text = "Select None"
        '
        'btnSelectAllPrint
        '
        Me.btnSelectAllPrint.Location = New System.Drawing.Point(11, 64)
        Me.btnSelectAllPrint.Name = "btnSelectAllPrint"
        Me.btnSelectAllPrint.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectAllPrint.TabIndex = 31
        Me.btnSelectAllPrint.Text = "Select All"
        '
        'chkPrintDates
        '
        Me.chkPrintDates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPrintDates.AutoSize = True
        Me.chkPrintDates.Location = New System.Drawing.Point(480, 230)
        Me.chkPrintDates.Name = "chkPrintDates"
        Me.chkPrintDates.Size = New System.Drawing.Size(78, 17)
        Me.chkPrintDates.TabIndex = 29
        Me.chkPrintDates.Text = "Print Dates"
        '
        'txtPrintBorder
        '
        Me.txtPrintBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrintBorder.Location = New System.Drawing.Point(480, 200)
        Me.txtPrintBorder.MaxLength = 5
        Me.txtPrintBorder.Name = "txtPrintBorder"
        Me.txtPrintBorder.Size = New System.Drawing.Size(56, 20)
        Me.txtPrintBorder.TabIndex = 28
        '
        'lblPrintBorderIn
        '
        Me.lblPrintBorderIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintBorderIn.AutoSize = True
        Me.lblPrintBorderIn.Location = New System.Drawing.Point(536, 200)
        Me.lblPrintBorderIn.Name = "lblPrintBorderIn"
        Me.lblPrintBorderIn.Size = New System.Drawing.Size(18, 13)
        Me.lblPrintBorderIn.TabIndex = 27
        Me.lblPrintBorderIn.Text = "in."
        '
        'lblPrintBorder
        '
        Me.lblPrintBorder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintBorder.AutoSize = True
        Me.lblPrintBorder.Location = New System.Drawing.Point(480, 184)
        Me.lblPrintBorder.Name = "lblPrintBorder"
        Me.lblPrintBorder.Size = New System.Drawing.Size(41, 13)
        Me.lblPrintBorder.TabIndex = 26
        Me.lblPrintBorder.Text = "Border:"
        '
        'cmbPrintSize
        '
        Me.cmbPrintSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPrintSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintSize.Location = New System.Drawing.Point(480, 160)
        Me.cmbPrintSize.Name = "cmbPrintSize"
        Me.cmbPrintSize.Size = New System.Drawing.Size(88, 21)
        Me.cmbPrintSize.TabIndex = 25
        '
        'lblPrintSize
        '
        Me.lblPrintSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintSize.AutoSize = True
        Me.lblPrintSize.Location = New System.Drawing.Point(480, 144)
        Me.lblPrintSize.Name = "lblPrintSize"
        Me.lblPrintSize.Size = New System.Drawing.Size(30, 13)
        Me.lblPrintSize.TabIndex = 24
        Me.lblPrintSize.Text = "Size:"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(480, 104)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(96, 32)
        Me.btnEdit.TabIndex = 22
        Me.btnEdit.Text = "Edit Selected"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(480, 64)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 32)
        Me.btnPrint.TabIndex = 21
        Me.btnPrint.Text = "Print Selected"
        '
        'lblPrintFolder
        '
        Me.lblPrintFolder.AutoSize = True
        Me.lblPrintFolder.Location = New System.Drawing.Point(8, 32)
        Me.lblPrintFolder.Name = "lblPrintFolder"
        Me.lblPrintFolder.Size = New System.Drawing.Size(63, 13)
        Me.lblPrintFolder.TabIndex = 20
        Me.lblPrintFolder.Text = "Print Folder:"
        '
        'btnBrowsePrint
        '
        Me.btnBrowsePrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowsePrint.Location = New System.Drawing.Point(560, 32)
        Me.btnBrowsePrint.Name = "btnBrowsePrint"
        Me.btnBrowsePrint.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowsePrint.TabIndex = 19
        Me.btnBrowsePrint.Text = "..."
        '
        'txtPrintFolder
        '
        Me.txtPrintFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrintFolder.Location = New System.Drawing.Point(96, 32)
        Me.txtPrintFolder.Name = "txtPrintFolder"
        Me.txtPrintFolder.ReadOnly = True
        Me.txtPrintFolder.Size = New System.Drawing.Size(456, 20)
        Me.txtPrintFolder.TabIndex = 1
        '
        'lblPrintIntro
        '
        Me.lblPrintIntro.AutoSize = True
        Me.lblPrintIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblPrintIntro.Name = "lblPrintIntro"
        Me.lblPrintIntro.Size = New System.Drawing.Size(378, 13)
        Me.lblPrintIntro.TabIndex = 0
        Me.lblPrintIntro.Text = "The Print/Edit screen is used to print and perform editing on your digital photos" & _
            "."
        '
        'txtPageCountPrint
        '
        Me.txtPageCountPrint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPageCountPrint.Location = New System.Drawing.Point(222, 83)
        Me.txtPageCountPrint.Name = "txtPageCountPrint"
        Me.txtPageCountPrint.ReadOnly = True
        Me.txtPageCountPrint.Size = New System.Drawing.Size(112, 13)
        Me.txtPageCountPrint.TabIndex = 23
        Me.txtPageCountPrint.Text = "Page Count: 0"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel5.Controls.Add(Me.txtCatalogFindDesc)
        Me.Panel5.Controls.Add(Me.btnSelectNoneCat)
        Me.Panel5.Controls.Add(Me.btnSelectAllCat)
        Me.Panel5.Controls.Add(Me.SplitContainer1)
        Me.Panel5.Controls.Add(Me.btnFind)
        Me.Panel5.Controls.Add(Me.lblCatalogIntro)
        Me.Panel5.Location = New System.Drawing.Point(1, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(600, 328)
        Me.Panel5.TabIndex = 32
        '
        'txtCatalogFindDesc
        '
        Me.txtCatalogFindDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCatalogFindDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCatalogFindDesc.Location = New System.Drawing.Point(362, 27)
        Me.txtCatalogFindDesc.Multiline = True
        Me.txtCatalogFindDesc.Name = "txtCatalogFindDesc"
        Me.txtCatalogFindDesc.ReadOnly = True
        Me.txtCatalogFindDesc.Size = New System.Drawing.Size(228, 35)
        Me.txtCatalogFindDesc.TabIndex = 42
        '
        'btnSelectNoneCat
        '
        Me.btnSelectNoneCat.Location = New System.Drawing.Point(262, 27)
        Me.btnSelectNoneCat.Name = "btnSelectNoneCat"
        Me.btnSelectNoneCat.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectNoneCat.TabIndex = 38
        Me.btnSelectNoneCat.Text = "Select None"
        '
        'btnSelectAllCat
        '
        Me.btnSelectAllCat.Location = New System.Drawing.Point(160, 27)
        Me.btnSelectAllCat.Name = "btnSelectAllCat"
        Me.btnSelectAllCat.Size = New System.Drawing.Size(96, 32)
        Me.btnSelectAllCat.TabIndex = 39
        Me.btnSelectAllCat.Text = "Select All"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(11, 65)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PreviewPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(586, 261)
        Me.SplitContainer1.SplitterDistance = 347
        Me.SplitContainer1.TabIndex = 37
        '
        'PreviewPanel2
        '
        Me.PreviewPanel2.AutoScrollMargin = New System.Drawing.Size(10, 0)
        Me.PreviewPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewPanel2.Location = New System.Drawing.Point(0, 0)
        Me.PreviewPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.PreviewPanel2.Name = "PreviewPanel2"
        Me.PreviewPanel2.Size = New System.Drawing.Size(347, 261)
        Me.PreviewPanel2.TabIndex = 35
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(235, 261)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Controls.Add(Me.btnCatalogClear)
        Me.TabPage1.Controls.Add(Me.btnCatalogRemove)
        Me.TabPage1.Controls.Add(Me.txtCatalogDescription)
        Me.TabPage1.Controls.Add(Me.lblDescription)
        Me.TabPage1.Controls.Add(Me.btnCatalogAssign)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(227, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Assign Properties"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelKeywords, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelPeople, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelPlaces, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelEvents, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 76)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(223, 160)
        Me.TableLayoutPanel1.TabIndex = 37
        '
        'PanelKeywords
        '
        Me.PanelKeywords.Controls.Add(Me.lblKeywords)
        Me.PanelKeywords.Controls.Add(Me.lstKeywords)
        Me.PanelKeywords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelKeywords.Location = New System.Drawing.Point(114, 83)
        Me.PanelKeywords.Name = "PanelKeywords"
        Me.PanelKeywords.Size = New System.Drawing.Size(106, 74)
        Me.PanelKeywords.TabIndex = 37
        '
        'lblKeywords
        '
        Me.lblKeywords.AutoSize = True
        Me.lblKeywords.Location = New System.Drawing.Point(0, 0)
        Me.lblKeywords.Name = "lblKeywords"
        Me.lblKeywords.Size = New System.Drawing.Size(56, 13)
        Me.lblKeywords.TabIndex = 17
        Me.lblKeywords.Text = "Keywords:"
        '
        'lstKeywords
        '
        Me.lstKeywords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstKeywords.HorizontalScrollbar = True
        Me.lstKeywords.Location = New System.Drawing.Point(0, 16)
        Me.lstKeywords.Name = "lstKeywords"
        Me.lstKeywords.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstKeywords.Size = New System.Drawing.Size(105, 56)
        Me.lstKeywords.Sorted = True
        Me.lstKeywords.TabIndex = 16
        '
        'PanelPeople
        '
        Me.PanelPeople.Controls.Add(Me.lstPeople)
        Me.PanelPeople.Controls.Add(Me.lblPeople)
        Me.PanelPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPeople.Location = New System.Drawing.Point(114, 3)
        Me.PanelPeople.Name = "PanelPeople"
        Me.PanelPeople.Size = New System.Drawing.Size(106, 74)
        Me.PanelPeople.TabIndex = 37
        '
        'lstPeople
        '
        Me.lstPeople.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPeople.HorizontalScrollbar = True
        Me.lstPeople.Location = New System.Drawing.Point(0, 16)
        Me.lstPeople.Name = "lstPeople"
        Me.lstPeople.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPeople.Size = New System.Drawing.Size(105, 56)
        Me.lstPeople.Sorted = True
        Me.lstPeople.TabIndex = 13
        '
        'lblPeople
        '
        Me.lblPeople.AutoSize = True
        Me.lblPeople.Location = New System.Drawing.Point(0, 0)
        Me.lblPeople.Name = "lblPeople"
        Me.lblPeople.Size = New System.Drawing.Size(43, 13)
        Me.lblPeople.TabIndex = 12
        Me.lblPeople.Text = "People:"
        '
        'PanelPlaces
        '
        Me.PanelPlaces.Controls.Add(Me.lstPlaces)
        Me.PanelPlaces.Controls.Add(Me.lblPlaces)
        Me.PanelPlaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPlaces.Location = New System.Drawing.Point(3, 83)
        Me.PanelPlaces.Name = "PanelPlaces"
        Me.PanelPlaces.Size = New System.Drawing.Size(105, 74)
        Me.PanelPlaces.TabIndex = 37
        '
        'lstPlaces
        '
        Me.lstPlaces.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPlaces.HorizontalScrollbar = True
        Me.lstPlaces.Location = New System.Drawing.Point(0, 16)
        Me.lstPlaces.Name = "lstPlaces"
        Me.lstPlaces.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPlaces.Size = New System.Drawing.Size(104, 56)
        Me.lstPlaces.Sorted = True
        Me.lstPlaces.TabIndex = 15
        '
        'lblPlaces
        '
        Me.lblPlaces.AutoSize = True
        Me.lblPlaces.Location = New System.Drawing.Point(0, 0)
        Me.lblPlaces.Name = "lblPlaces"
        Me.lblPlaces.Size = New System.Drawing.Size(42, 13)
        Me.lblPlaces.TabIndex = 14
        Me.lblPlaces.Text = "Places:"
        '
        'PanelEvents
        '
        Me.PanelEvents.Controls.Add(Me.lblEvents)
        Me.PanelEvents.Controls.Add(Me.lstEvents)
        Me.PanelEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEvents.Location = New System.Drawing.Point(3, 3)
        Me.PanelEvents.Name = "PanelEvents"
        Me.PanelEvents.Size = New System.Drawing.Size(105, 74)
        Me.PanelEvents.TabIndex = 37
        '
        'lblEvents
        '
        Me.lblEvents.AutoSize = True
        Me.lblEvents.Location = New System.Drawing.Point(0, 0)
        Me.lblEvents.Name = "lblEvents"
        Me.lblEvents.Size = New System.Drawing.Size(43, 13)
        Me.lblEvents.TabIndex = 11
        Me.lblEvents.Text = "Events:"
        '
        'lstEvents
        '
        Me.lstEvents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEvents.HorizontalScrollbar = True
        Me.lstEvents.Location = New System.Drawing.Point(0, 16)
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstEvents.Size = New System.Drawing.Size(104, 56)
        Me.lstEvents.Sorted = True
        Me.lstEvents.TabIndex = 10
        '
        'txtCatalogDescription
        '
        Me.txtCatalogDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCatalogDescription.Location = New System.Drawing.Point(68, 54)
        Me.txtCatalogDescription.MaxLength = 50
        Me.txtCatalogDescription.Name = "txtCatalogDescription"
        Me.txtCatalogDescription.Size = New System.Drawing.Size(152, 20)
        Me.txtCatalogDescription.TabIndex = 7
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(4, 57)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(58, 13)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Decription:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCatalogSynch)
        Me.TabPage2.Controls.Add(Me.btnAction)
        Me.TabPage2.Controls.Add(Me.lblPerform)
        Me.TabPage2.Controls.Add(Me.cmbAction)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(227, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Actions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCatalogSynch
        '
        Me.btnCatalogSynch.Location = New System.Drawing.Point(6, 101)
        Me.btnCatalogSynch.Name = "btnCatalogSynch"
        Me.btnCatalogSynch.Size = New System.Drawing.Size(96, 44)
        Me.btnCatalogSynch.TabIndex = 3
        Me.btnCatalogSynch.Text = "Catalog Rescan/Sync"
        Me.btnCatalogSynch.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Location = New System.Drawing.Point(6, 51)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(96, 32)
        Me.btnAction.TabIndex = 2
        Me.btnAction.Text = "Action"
        Me.btnAction.UseVisualStyleBackColor = True
        '
        'lblPerform
        '
        Me.lblPerform.AutoSize = True
        Me.lblPerform.Location = New System.Drawing.Point(3, 9)
        Me.lblPerform.Name = "lblPerform"
        Me.lblPerform.Size = New System.Drawing.Size(208, 13)
        Me.lblPerform.TabIndex = 1
        Me.lblPerform.Text = "Perform this action on the selected photos:"
        '
        'cmbAction
        '
        Me.cmbAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAction.FormattingEnabled = True
        Me.cmbAction.Location = New System.Drawing.Point(6, 24)
        Me.cmbAction.Name = "cmbAction"
        Me.cmbAction.Size = New System.Drawing.Size(194, 21)
        Me.cmbAction.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(227, 235)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Manage Lists"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(0, 10)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(228, 223)
        Me.TabControl2.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvEvents)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(220, 197)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Events"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvEvents
        '
        Me.dgvEvents.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEvents.Location = New System.Drawing.Point(3, 3)
        Me.dgvEvents.MultiSelect = False
        Me.dgvEvents.Name = "dgvEvents"
        Me.dgvEvents.Size = New System.Drawing.Size(214, 191)
        Me.dgvEvents.TabIndex = 12
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgvPeople)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(220, 197)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "People"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgvPeople
        '
        Me.dgvPeople.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPeople.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPeople.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPeople.Location = New System.Drawing.Point(3, 3)
        Me.dgvPeople.MultiSelect = False
        Me.dgvPeople.Name = "dgvPeople"
        Me.dgvPeople.Size = New System.Drawing.Size(214, 191)
        Me.dgvPeople.TabIndex = 13
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.dgvPlaces)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(220, 197)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Places"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'dgvPlaces
        '
        Me.dgvPlaces.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPlaces.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlaces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPlaces.Location = New System.Drawing.Point(3, 3)
        Me.dgvPlaces.MultiSelect = False
        Me.dgvPlaces.Name = "dgvPlaces"
        Me.dgvPlaces.Size = New System.Drawing.Size(214, 191)
        Me.dgvPlaces.TabIndex = 13
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgvKeywords)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(220, 197)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Keywords"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgvKeywords
        '
        Me.dgvKeywords.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvKeywords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKeywords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKeywords.Location = New System.Drawing.Point(3, 3)
        Me.dgvKeywords.MultiSelect = False
        Me.dgvKeywords.Name = "dgvKeywords"
        Me.dgvKeywords.Size = New System.Drawing.Size(214, 191)
        Me.dgvKeywords.TabIndex = 13
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(11, 27)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(96, 32)
        Me.btnFind.TabIndex = 35
        Me.btnFind.Text = "Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'lblCatalogIntro
        '
        Me.lblCatalogIntro.AutoSize = True
        Me.lblCatalogIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblCatalogIntro.Name = "lblCatalogIntro"
        Me.lblCatalogIntro.Size = New System.Drawing.Size(525, 13)
        Me.lblCatalogIntro.TabIndex = 0
        Me.lblCatalogIntro.Text = "The Catalog screen is used to help you organize your photos, find photos, and per" & _
            "form actions on your photos."
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.AxMCDBurner2)
        Me.Panel3.Controls.Add(Me.btnBurn)
        Me.Panel3.Controls.Add(Me.PanelAdvanced2)
        Me.Panel3.Controls.Add(Me.cmbBurnerDevice)
        Me.Panel3.Controls.Add(Me.lblBurnDevice)
        Me.Panel3.Controls.Add(Me.btnBrowseBurn)
        Me.Panel3.Controls.Add(Me.txtBurnFolder)
        Me.Panel3.Controls.Add(Me.lblBurnFolder)
        Me.Panel3.Controls.Add(Me.lblBurnIntro)
        Me.Panel3.Location = New System.Drawing.Point(1, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(600, 328)
        Me.Panel3.TabIndex = 30
        '
        'AxMCDBurner2
        '
        Me.AxMCDBurner2.Enabled = True
        Me.AxMCDBurner2.Location = New System.Drawing.Point(440, 280)
        Me.AxMCDBurner2.Name = "AxMCDBurner2"
        Me.AxMCDBurner2.OcxState = CType(resources.GetObject("AxMCDBurner2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMCDBurner2.Size = New System.Drawing.Size(32, 32)
        Me.AxMCDBurner2.TabIndex = 10
        '
        'btnBurn
        '
        Me.btnBurn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBurn.Location = New System.Drawing.Point(8, 288)
        Me.btnBurn.Name = "btnBurn"
        Me.btnBurn.Size = New System.Drawing.Size(96, 32)
        Me.btnBurn.TabIndex = 8
        Me.btnBurn.Text = "Burn"
        '
        'PanelAdvanced2
        '
        Me.PanelAdvanced2.Controls.Add(Me.btnFinalizeMedia)
        Me.PanelAdvanced2.Controls.Add(Me.txtMediaInfo)
        Me.PanelAdvanced2.Controls.Add(Me.btnMediaInfo)
        Me.PanelAdvanced2.Controls.Add(Me.txtAppendDiskNo)
        Me.PanelAdvanced2.Controls.Add(Me.chkAppend)
        Me.PanelAdvanced2.Controls.Add(Me.txtMediaLabel)
        Me.PanelAdvanced2.Controls.Add(Me.lblMediaLabel)
        Me.PanelAdvanced2.Location = New System.Drawing.Point(0, 80)
        Me.PanelAdvanced2.Name = "PanelAdvanced2"
        Me.PanelAdvanced2.Size = New System.Drawing.Size(600, 184)
        Me.PanelAdvanced2.TabIndex = 7
        Me.PanelAdvanced2.Visible = False
        '
        'btnFinalizeMedia
        '
        Me.btnFinalizeMedia.Location = New System.Drawing.Point(8, 70)
        Me.btnFinalizeMedia.Name = "btnFinalizeMedia"
        Me.btnFinalizeMedia.Size = New System.Drawing.Size(96, 32)
        Me.btnFinalizeMedia.TabIndex = 11
        Me.btnFinalizeMedia.Text = "Finalize Media"
        '
        'txtMediaInfo
        '
        Me.txtMediaInfo.Location = New System.Drawing.Point(112, 32)
        Me.txtMediaInfo.Multiline = True
        Me.txtMediaInfo.Name = "txtMediaInfo"
        Me.txtMediaInfo.ReadOnly = True
        Me.txtMediaInfo.Size = New System.Drawing.Size(440, 144)
        Me.txtMediaInfo.TabIndex = 10
        '
        'btnMediaInfo
        '
        Me.btnMediaInfo.Location = New System.Drawing.Point(8, 32)
        Me.btnMediaInfo.Name = "btnMediaInfo"
        Me.btnMediaInfo.Size = New System.Drawing.Size(96, 32)
        Me.btnMediaInfo.TabIndex = 9
        Me.btnMediaInfo.Text = "Show Media Info"
        '
        'txtAppendDiskNo
        '
        Me.txtAppendDiskNo.Location = New System.Drawing.Point(480, 0)
        Me.txtAppendDiskNo.Name = "txtAppendDiskNo"
        Me.txtAppendDiskNo.Size = New System.Drawing.Size(72, 20)
        Me.txtAppendDiskNo.TabIndex = 8
        '
        'chkAppend
        '
        Me.chkAppend.AutoSize = True
        Me.chkAppend.Location = New System.Drawing.Point(344, 0)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(130, 17)
        Me.chkAppend.TabIndex = 7
        Me.chkAppend.Text = "Append Disk Number:"
        '
        'txtMediaLabel
        '
        Me.txtMediaLabel.Location = New System.Drawing.Point(96, 0)
        Me.txtMediaLabel.Name = "txtMediaLabel"
        Me.txtMediaLabel.Size = New System.Drawing.Size(232, 20)
        Me.txtMediaLabel.TabIndex = 6
        '
        'lblMediaLabel
        '
        Me.lblMediaLabel.AutoSize = True
        Me.lblMediaLabel.Location = New System.Drawing.Point(8, 0)
        Me.lblMediaLabel.Name = "lblMediaLabel"
        Me.lblMediaLabel.Size = New System.Drawing.Size(68, 13)
        Me.lblMediaLabel.TabIndex = 5
        Me.lblMediaLabel.Text = "Media Label:"
        '
        'cmbBurnerDevice
        '
        Me.cmbBurnerDevice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBurnerDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBurnerDevice.Location = New System.Drawing.Point(96, 56)
        Me.cmbBurnerDevice.Name = "cmbBurnerDevice"
        Me.cmbBurnerDevice.Size = New System.Drawing.Size(456, 21)
        Me.cmbBurnerDevice.TabIndex = 5
        '
        'lblBurnDevice
        '
        Me.lblBurnDevice.AutoSize = True
        Me.lblBurnDevice.Location = New System.Drawing.Point(8, 56)
        Me.lblBurnDevice.Name = "lblBurnDevice"
        Me.lblBurnDevice.Size = New System.Drawing.Size(78, 13)
        Me.lblBurnDevice.TabIndex = 4
        Me.lblBurnDevice.Text = "Burner Device:"
        '
        'btnBrowseBurn
        '
        Me.btnBrowseBurn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseBurn.Location = New System.Drawing.Point(560, 32)
        Me.btnBrowseBurn.Name = "btnBrowseBurn"
        Me.btnBrowseBurn.Size = New System.Drawing.Size(32, 20)
        Me.btnBrowseBurn.TabIndex = 3
        Me.btnBrowseBurn.Text = "..."
        '
        'txtBurnFolder
        '
        Me.txtBurnFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBurnFolder.Location = New System.Drawing.Point(96, 32)
        Me.txtBurnFolder.Name = "txtBurnFolder"
        Me.txtBurnFolder.ReadOnly = True
        Me.txtBurnFolder.Size = New System.Drawing.Size(456, 20)
        Me.txtBurnFolder.TabIndex = 2
        '
        'lblBurnFolder
        '
        Me.lblBurnFolder.AutoSize = True
        Me.lblBurnFolder.Location = New System.Drawing.Point(8, 32)
        Me.lblBurnFolder.Name = "lblBurnFolder"
        Me.lblBurnFolder.Size = New System.Drawing.Size(64, 13)
        Me.lblBurnFolder.TabIndex = 1
        Me.lblBurnFolder.Text = "Burn Folder:"
        '
        'lblBurnIntro
        '
        Me.lblBurnIntro.AutoSize = True
        Me.lblBurnIntro.Location = New System.Drawing.Point(8, 8)
        Me.lblBurnIntro.Name = "lblBurnIntro"
        Me.lblBurnIntro.Size = New System.Drawing.Size(341, 13)
        Me.lblBurnIntro.TabIndex = 0
        Me.lblBurnIntro.Text = "The Burn screen is used to backup your digital photos to a CD or DVD."
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(125, 395)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'AxLEAD1
        '
        Me.AxLEAD1.Location = New System.Drawing.Point(476, 407)
        Me.AxLEAD1.Name = "AxLEAD1"
        Me.AxLEAD1.OcxState = CType(resources.GetObject("AxLEAD1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLEAD1.TabIndex = 38
        Me.AxLEAD1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 419)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.AxLEAD1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(610, 453)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhotoShield"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelAdvanced1.ResumeLayout(False)
        Me.PanelAdvanced1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpDebugIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoBig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelAdvanced3.ResumeLayout(False)
        Me.PanelAdvanced3.PerformLayout()
        Me.grpThumbHeader.ResumeLayout(False)
        Me.grpThumbHeader.PerformLayout()
        Me.grpThumbFonts.ResumeLayout(False)
        Me.grpMargins.ResumeLayout(False)
        Me.grpMargins.PerformLayout()
        Me.grpThumbnails.ResumeLayout(False)
        Me.grpThumbnails.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.grpGlobalSettings.ResumeLayout(False)
        Me.grpGlobalSettings.PerformLayout()
        Me.grpPrinter.ResumeLayout(False)
        Me.grpPrinter.PerformLayout()
        Me.grpAutoStart.ResumeLayout(False)
        Me.grpAutoStart.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PanelShareWeb.ResumeLayout(False)
        Me.PanelShareWeb.PerformLayout()
        Me.PanelShareEmail.ResumeLayout(False)
        Me.PanelShareEmail.PerformLayout()
        Me.PanelShareSlideShow.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelKeywords.ResumeLayout(False)
        Me.PanelKeywords.PerformLayout()
        Me.PanelPeople.ResumeLayout(False)
        Me.PanelPeople.PerformLayout()
        Me.PanelPlaces.ResumeLayout(False)
        Me.PanelPlaces.PerformLayout()
        Me.PanelEvents.ResumeLayout(False)
        Me.PanelEvents.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgvPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.dgvPlaces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.dgvKeywords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.AxMCDBurner2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdvanced2.ResumeLayout(False)
        Me.PanelAdvanced2.PerformLayout()
        CType(Me.AxLEAD1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
