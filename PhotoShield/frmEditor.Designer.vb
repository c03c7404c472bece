<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripRestore = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboFiles = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboZoom = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripAdjust = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripRedEye = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripCrop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuBright = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuContrast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuSaturation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuGamma = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuAutoBright = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuAutoContrast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHistoContrast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuGrayscale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuInvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuColorRes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuGrayScale2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuColoredGray = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRemapIntensity = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuRemapHue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuViewHistogram = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripEffects = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuRotate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuFlip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuShear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuSharpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuUnsharpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuGaussBlur = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMotionBlur = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuAverageBlur = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuAntiAlias = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuAddNoise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMedian = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuSolarize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuPosterize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuMosaic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuOilify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuEdgeDetect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMag = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripCancel = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AxLEAD1 = New AxLEADLib.AxLEAD()
        Me.AxLEAD2 = New AxLEADLib.AxLEAD()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AxLEAD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxLEAD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripRestore, Me.ToolStripSeparator1, Me.ToolStripComboFiles, Me.ToolStripComboZoom, Me.ToolStripSeparator2, Me.ToolStripAdjust, Me.ToolStripRedEye, Me.ToolStripCrop, Me.ToolStripColor, Me.ToolStripEffects, Me.ToolStripSeparator3, Me.ToolStripPan, Me.ToolStripMag, Me.ToolStripOK, Me.ToolStripCancel})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(712, 51)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 11
        '
        'ToolStripSave
        '
        Me.ToolStripSave.AutoSize = False
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Margin = New System.Windows.Forms.Padding(1, 1, 0, 1)
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripSave.Text = "Save"
        Me.ToolStripSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripRestore
        '
        Me.ToolStripRestore.AutoSize = False
        Me.ToolStripRestore.Image = CType(resources.GetObject("ToolStripRestore.Image"), System.Drawing.Image)
        Me.ToolStripRestore.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripRestore.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRestore.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripRestore.Name = "ToolStripRestore"
        Me.ToolStripRestore.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripRestore.Text = "Restore"
        Me.ToolStripRestore.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripRestore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 49)
        '
        'ToolStripComboFiles
        '
        Me.ToolStripComboFiles.AutoSize = False
        Me.ToolStripComboFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboFiles.DropDownWidth = 180
        Me.ToolStripComboFiles.Margin = New System.Windows.Forms.Padding(2, 15, 2, 2)
        Me.ToolStripComboFiles.MaxDropDownItems = 20
        Me.ToolStripComboFiles.Name = "ToolStripComboFiles"
        Me.ToolStripComboFiles.Size = New System.Drawing.Size(180, 21)
        '
        'ToolStripComboZoom
        '
        Me.ToolStripComboZoom.AutoSize = False
        Me.ToolStripComboZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboZoom.DropDownWidth = 55
        Me.ToolStripComboZoom.Items.AddRange(New Object() {"(Fit)", "400%", "200%", "150%", "100%", "75%", "50%", "25%", "10%"})
        Me.ToolStripComboZoom.Margin = New System.Windows.Forms.Padding(2, 15, 2, 2)
        Me.ToolStripComboZoom.MaxDropDownItems = 9
        Me.ToolStripComboZoom.Name = "ToolStripComboZoom"
        Me.ToolStripComboZoom.Size = New System.Drawing.Size(55, 21)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 49)
        '
        'ToolStripAdjust
        '
        Me.ToolStripAdjust.AutoSize = False
        Me.ToolStripAdjust.Image = CType(resources.GetObject("ToolStripAdjust.Image"), System.Drawing.Image)
        Me.ToolStripAdjust.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripAdjust.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdjust.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripAdjust.Name = "ToolStripAdjust"
        Me.ToolStripAdjust.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripAdjust.Text = "Adjust"
        Me.ToolStripAdjust.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripAdjust.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripRedEye
        '
        Me.ToolStripRedEye.AutoSize = False
        Me.ToolStripRedEye.Image = CType(resources.GetObject("ToolStripRedEye.Image"), System.Drawing.Image)
        Me.ToolStripRedEye.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripRedEye.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripRedEye.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRedEye.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripRedEye.Name = "ToolStripRedEye"
        Me.ToolStripRedEye.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripRedEye.Text = "Red Eye"
        Me.ToolStripRedEye.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripRedEye.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripCrop
        '
        Me.ToolStripCrop.AutoSize = False
        Me.ToolStripCrop.Image = CType(resources.GetObject("ToolStripCrop.Image"), System.Drawing.Image)
        Me.ToolStripCrop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripCrop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripCrop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCrop.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripCrop.Name = "ToolStripCrop"
        Me.ToolStripCrop.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripCrop.Text = "Crop"
        Me.ToolStripCrop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripCrop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripColor
        '
        Me.ToolStripColor.AutoSize = False
        Me.ToolStripColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuBright, Me.ToolStripMenuContrast, Me.ToolStripMenuHue, Me.ToolStripMenuSaturation, Me.ToolStripMenuGamma, Me.ToolStripMenuBalance, Me.ToolStripMenuAutoBright, Me.ToolStripMenuAutoContrast, Me.ToolStripMenuHistoContrast, Me.ToolStripSeparator4, Me.ToolStripMenuGrayscale, Me.ToolStripMenuInvert, Me.ToolStripMenuColorRes, Me.ToolStripMenuGrayScale2, Me.ToolStripMenuColoredGray, Me.ToolStripMenuRemapIntensity, Me.ToolStripMenuRemapHue, Me.ToolStripSeparator5, Me.ToolStripMenuViewHistogram})
        Me.ToolStripColor.Image = CType(resources.GetObject("ToolStripColor.Image"), System.Drawing.Image)
        Me.ToolStripColor.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripColor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripColor.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripColor.Name = "ToolStripColor"
        Me.ToolStripColor.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripColor.Text = "Color"
        Me.ToolStripColor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripColor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuBright
        '
        Me.ToolStripMenuBright.Name = "ToolStripMenuBright"
        Me.ToolStripMenuBright.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuBright.Text = "Brightness..."
        '
        'ToolStripMenuContrast
        '
        Me.ToolStripMenuContrast.Name = "ToolStripMenuContrast"
        Me.ToolStripMenuContrast.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuContrast.Text = "Contrast..."
        '
        'ToolStripMenuHue
        '
        Me.ToolStripMenuHue.Name = "ToolStripMenuHue"
        Me.ToolStripMenuHue.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuHue.Text = "Hue..."
        '
        'ToolStripMenuSaturation
        '
        Me.ToolStripMenuSaturation.Name = "ToolStripMenuSaturation"
        Me.ToolStripMenuSaturation.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuSaturation.Text = "Saturation..."
        '
        'ToolStripMenuGamma
        '
        Me.ToolStripMenuGamma.Name = "ToolStripMenuGamma"
        Me.ToolStripMenuGamma.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuGamma.Text = "Gamma..."
        '
        'ToolStripMenuBalance
        '
        Me.ToolStripMenuBalance.Name = "ToolStripMenuBalance"
        Me.ToolStripMenuBalance.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuBalance.Text = "Balance Colors..."
        '
        'ToolStripMenuAutoBright
        '
        Me.ToolStripMenuAutoBright.Name = "ToolStripMenuAutoBright"
        Me.ToolStripMenuAutoBright.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuAutoBright.Text = "Auto Brightness"
        '
        'ToolStripMenuAutoContrast
        '
        Me.ToolStripMenuAutoContrast.Name = "ToolStripMenuAutoContrast"
        Me.ToolStripMenuAutoContrast.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuAutoContrast.Text = "Auto Contrast"
        '
        'ToolStripMenuHistoContrast
        '
        Me.ToolStripMenuHistoContrast.Name = "ToolStripMenuHistoContrast"
        Me.ToolStripMenuHistoContrast.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuHistoContrast.Text = "Histo-Contrast..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuGrayscale
        '
        Me.ToolStripMenuGrayscale.Name = "ToolStripMenuGrayscale"
        Me.ToolStripMenuGrayscale.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuGrayscale.Text = "Grayscale"
        '
        'ToolStripMenuInvert
        '
        Me.ToolStripMenuInvert.Name = "ToolStripMenuInvert"
        Me.ToolStripMenuInvert.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuInvert.Text = "Invert"
        '
        'ToolStripMenuColorRes
        '
        Me.ToolStripMenuColorRes.Name = "ToolStripMenuColorRes"
        Me.ToolStripMenuColorRes.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuColorRes.Text = "Color Resolution..."
        '
        'ToolStripMenuGrayScale2
        '
        Me.ToolStripMenuGrayScale2.Name = "ToolStripMenuGrayScale2"
        Me.ToolStripMenuGrayScale2.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuGrayScale2.Text = "Gray Scale..."
        '
        'ToolStripMenuColoredGray
        '
        Me.ToolStripMenuColoredGray.Name = "ToolStripMenuColoredGray"
        Me.ToolStripMenuColoredGray.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuColoredGray.Text = "Colored Gray..."
        '
        'ToolStripMenuRemapIntensity
        '
        Me.ToolStripMenuRemapIntensity.Name = "ToolStripMenuRemapIntensity"
        Me.ToolStripMenuRemapIntensity.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuRemapIntensity.Text = "Remap Intensity..."
        '
        'ToolStripMenuRemapHue
        '
        Me.ToolStripMenuRemapHue.Name = "ToolStripMenuRemapHue"
        Me.ToolStripMenuRemapHue.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuRemapHue.Text = "Remap Hue..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuViewHistogram
        '
        Me.ToolStripMenuViewHistogram.Name = "ToolStripMenuViewHistogram"
        Me.ToolStripMenuViewHistogram.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuViewHistogram.Text = "View Histogram..."
        '
        'ToolStripEffects
        '
        Me.ToolStripEffects.AutoSize = False
        Me.ToolStripEffects.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuRotate, Me.ToolStripMenuReverse, Me.ToolStripMenuFlip, Me.ToolStripMenuShear, Me.ToolStripSeparator7, Me.ToolStripMenuSharpen, Me.ToolStripMenuUnsharpen, Me.ToolStripSeparator8, Me.ToolStripMenuGaussBlur, Me.ToolStripMenuMotionBlur, Me.ToolStripMenuAverageBlur, Me.ToolStripMenuAntiAlias, Me.ToolStripSeparator9, Me.ToolStripMenuAddNoise, Me.ToolStripMenuMedian, Me.ToolStripSeparator10, Me.ToolStripMenuSolarize, Me.ToolStripMenuPosterize, Me.ToolStripMenuMosaic, Me.ToolStripMenuOilify, Me.ToolStripMenuEdgeDetect})
        Me.ToolStripEffects.Image = CType(resources.GetObject("ToolStripEffects.Image"), System.Drawing.Image)
        Me.ToolStripEffects.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripEffects.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripEffects.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripEffects.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripEffects.Name = "ToolStripEffects"
        Me.ToolStripEffects.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripEffects.Text = "Effects"
        Me.ToolStripEffects.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripEffects.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuRotate
        '
        Me.ToolStripMenuRotate.Name = "ToolStripMenuRotate"
        Me.ToolStripMenuRotate.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuRotate.Text = "Rotate"
        '
        'ToolStripMenuReverse
        '
        Me.ToolStripMenuReverse.Name = "ToolStripMenuReverse"
        Me.ToolStripMenuReverse.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuReverse.Text = "Reverse"
        '
        'ToolStripMenuFlip
        '
        Me.ToolStripMenuFlip.Name = "ToolStripMenuFlip"
        Me.ToolStripMenuFlip.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuFlip.Text = "Flip"
        '
        'ToolStripMenuShear
        '
        Me.ToolStripMenuShear.Name = "ToolStripMenuShear"
        Me.ToolStripMenuShear.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuShear.Text = "Shear..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuSharpen
        '
        Me.ToolStripMenuSharpen.Name = "ToolStripMenuSharpen"
        Me.ToolStripMenuSharpen.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuSharpen.Text = "Sharpen..."
        '
        'ToolStripMenuUnsharpen
        '
        Me.ToolStripMenuUnsharpen.Name = "ToolStripMenuUnsharpen"
        Me.ToolStripMenuUnsharpen.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuUnsharpen.Text = "Unsharpen Mask..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuGaussBlur
        '
        Me.ToolStripMenuGaussBlur.Name = "ToolStripMenuGaussBlur"
        Me.ToolStripMenuGaussBlur.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuGaussBlur.Text = "Gaussian Blur..."
        '
        'ToolStripMenuMotionBlur
        '
        Me.ToolStripMenuMotionBlur.Name = "ToolStripMenuMotionBlur"
        Me.ToolStripMenuMotionBlur.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuMotionBlur.Text = "Motion Blur..."
        '
        'ToolStripMenuAverageBlur
        '
        Me.ToolStripMenuAverageBlur.Name = "ToolStripMenuAverageBlur"
        Me.ToolStripMenuAverageBlur.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuAverageBlur.Text = "Average Blur..."
        '
        'ToolStripMenuAntiAlias
        '
        Me.ToolStripMenuAntiAlias.Name = "ToolStripMenuAntiAlias"
        Me.ToolStripMenuAntiAlias.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuAntiAlias.Text = "Anti-alias..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuAddNoise
        '
        Me.ToolStripMenuAddNoise.Name = "ToolStripMenuAddNoise"
        Me.ToolStripMenuAddNoise.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuAddNoise.Text = "Add Noise..."
        '
        'ToolStripMenuMedian
        '
        Me.ToolStripMenuMedian.Name = "ToolStripMenuMedian"
        Me.ToolStripMenuMedian.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuMedian.Text = "Median..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuSolarize
        '
        Me.ToolStripMenuSolarize.Name = "ToolStripMenuSolarize"
        Me.ToolStripMenuSolarize.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuSolarize.Text = "Solarize..."
        '
        'ToolStripMenuPosterize
        '
        Me.ToolStripMenuPosterize.Name = "ToolStripMenuPosterize"
        Me.ToolStripMenuPosterize.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuPosterize.Text = "Posterize..."
        '
        'ToolStripMenuMosaic
        '
        Me.ToolStripMenuMosaic.Name = "ToolStripMenuMosaic"
        Me.ToolStripMenuMosaic.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuMosaic.Text = "Mosaic..."
        '
        'ToolStripMenuOilify
        '
        Me.ToolStripMenuOilify.Name = "ToolStripMenuOilify"
        Me.ToolStripMenuOilify.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuOilify.Text = "Oilify..."
        '
        'ToolStripMenuEdgeDetect
        '
        Me.ToolStripMenuEdgeDetect.Name = "ToolStripMenuEdgeDetect"
        Me.ToolStripMenuEdgeDetect.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuEdgeDetect.Text = "Edge Detector..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 49)
        '
        'ToolStripPan
        '
        Me.ToolStripPan.AutoSize = False
        Me.ToolStripPan.CheckOnClick = True
        Me.ToolStripPan.Image = CType(resources.GetObject("ToolStripPan.Image"), System.Drawing.Image)
        Me.ToolStripPan.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripPan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripPan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPan.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripPan.Name = "ToolStripPan"
        Me.ToolStripPan.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripPan.Text = "Pan"
        Me.ToolStripPan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripPan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMag
        '
        Me.ToolStripMag.AutoSize = False
        Me.ToolStripMag.CheckOnClick = True
        Me.ToolStripMag.Image = CType(resources.GetObject("ToolStripMag.Image"), System.Drawing.Image)
        Me.ToolStripMag.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripMag.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMag.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripMag.Name = "ToolStripMag"
        Me.ToolStripMag.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripMag.Text = "Magnify"
        Me.ToolStripMag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripMag.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripOK
        '
        Me.ToolStripOK.AutoSize = False
        Me.ToolStripOK.Image = CType(resources.GetObject("ToolStripOK.Image"), System.Drawing.Image)
        Me.ToolStripOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripOK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripOK.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripOK.Name = "ToolStripOK"
        Me.ToolStripOK.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripOK.Text = "OK"
        Me.ToolStripOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripOK.Visible = False
        '
        'ToolStripCancel
        '
        Me.ToolStripCancel.AutoSize = False
        Me.ToolStripCancel.Image = CType(resources.GetObject("ToolStripCancel.Image"), System.Drawing.Image)
        Me.ToolStripCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripCancel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCancel.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ToolStripCancel.Name = "ToolStripCancel"
        Me.ToolStripCancel.Size = New System.Drawing.Size(49, 49)
        Me.ToolStripCancel.Text = "Cancel"
        Me.ToolStripCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripCancel.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 524)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(712, 22)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Margin = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(4, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(4, 17)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AxLEAD1)
        Me.Panel1.Controls.Add(Me.AxLEAD2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 473)
        Me.Panel1.TabIndex = 14
        '
        'AxLEAD1
        '
        Me.AxLEAD1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxLEAD1.Location = New System.Drawing.Point(4, 4)
        Me.AxLEAD1.Name = "AxLEAD1"
        Me.AxLEAD1.OcxState = CType(resources.GetObject("AxLEAD1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLEAD1.Size = New System.Drawing.Size(704, 465)
        Me.AxLEAD1.TabIndex = 8
        '
        'AxLEAD2
        '
        Me.AxLEAD2.Location = New System.Drawing.Point(2, 2)
        Me.AxLEAD2.Name = "AxLEAD2"
        Me.AxLEAD2.OcxState = CType(resources.GetObject("AxLEAD2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLEAD2.TabIndex = 9
        Me.AxLEAD2.Visible = False
        '
        'frmEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 546)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(720, 580)
        Me.Name = "frmEditor"
        Me.Text = "PhotoShield Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxLEAD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxLEAD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRestore As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboFiles As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripAdjust As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRedEye As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripCrop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripColor As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuBright As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuContrast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuSaturation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuGamma As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAutoBright As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAutoContrast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHistoContrast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuGrayscale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuInvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuColorRes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuGrayScale2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuColoredGray As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRemapIntensity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuRemapHue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuViewHistogram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripEffects As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuRotate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuFlip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuShear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuSharpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuUnsharpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuGaussBlur As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMotionBlur As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAverageBlur As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAntiAlias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuAddNoise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMedian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuSolarize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuPosterize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuMosaic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuOilify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuEdgeDetect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripPan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMag As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AxLEAD1 As AxLEADLib.AxLEAD
    Friend WithEvents AxLEAD2 As AxLEADLib.AxLEAD
End Class
