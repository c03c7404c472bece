<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupWizard))
        Me.ButtonNext = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LabelNoBurners = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBoxBurners = New System.Windows.Forms.ComboBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ButtonBrowseBase = New System.Windows.Forms.Button
        Me.TextBoxBase = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonBrowseSource = New System.Windows.Forms.Button
        Me.TextBoxSource = New System.Windows.Forms.TextBox
        Me.LabelSource = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CheckBoxConnected = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadioOther = New System.Windows.Forms.RadioButton
        Me.RadioTWAIN = New System.Windows.Forms.RadioButton
        Me.RadioMedia = New System.Windows.Forms.RadioButton
        Me.RadioCamera = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonPrevious = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonFinish = New System.Windows.Forms.Button
        Me.AxMCDBurner1 = New AxMCDBURNERCONLib.AxMCDBurner
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMCDBurner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonNext
        '
        Me.ButtonNext.Enabled = False
        Me.ButtonNext.Image = CType(resources.GetObject("ButtonNext.Image"), System.Drawing.Image)
        Me.ButtonNext.Location = New System.Drawing.Point(114, 300)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(96, 32)
        Me.ButtonNext.TabIndex = 2
        Me.ButtonNext.Text = "Next"
        Me.ButtonNext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LabelNoBurners)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.ComboBoxBurners)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(465, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Burning Configuration"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LabelNoBurners
        '
        Me.LabelNoBurners.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoBurners.Location = New System.Drawing.Point(30, 161)
        Me.LabelNoBurners.Name = "LabelNoBurners"
        Me.LabelNoBurners.Size = New System.Drawing.Size(401, 44)
        Me.LabelNoBurners.TabIndex = 4
        Me.LabelNoBurners.Text = "NOTE: There are no burner devices installed on this computer so you will not be a" & _
            "ble to backup your photos."
        Me.LabelNoBurners.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(292, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Select the burner device you will use to backup your photos:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(66, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(254, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Where to backup your photos?"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(402, 34)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "This step will configure the burner device that you will use to backup your photo" & _
            "s." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ComboBoxBurners
        '
        Me.ComboBoxBurners.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBurners.FormattingEnabled = True
        Me.ComboBoxBurners.Location = New System.Drawing.Point(33, 124)
        Me.ComboBoxBurners.Name = "ComboBoxBurners"
        Me.ComboBoxBurners.Size = New System.Drawing.Size(414, 21)
        Me.ComboBoxBurners.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ButtonBrowseBase)
        Me.TabPage1.Controls.Add(Me.TextBoxBase)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ButtonBrowseSource)
        Me.TabPage1.Controls.Add(Me.TextBoxSource)
        Me.TabPage1.Controls.Add(Me.LabelSource)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.ImageIndex = 1
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(465, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Downloading Configuration"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ButtonBrowseBase
        '
        Me.ButtonBrowseBase.Location = New System.Drawing.Point(415, 186)
        Me.ButtonBrowseBase.Name = "ButtonBrowseBase"
        Me.ButtonBrowseBase.Size = New System.Drawing.Size(32, 20)
        Me.ButtonBrowseBase.TabIndex = 1
        Me.ButtonBrowseBase.Text = "..."
        Me.ButtonBrowseBase.UseVisualStyleBackColor = True
        '
        'TextBoxBase
        '
        Me.TextBoxBase.Location = New System.Drawing.Point(33, 186)
        Me.TextBoxBase.Name = "TextBoxBase"
        Me.TextBoxBase.ReadOnly = True
        Me.TextBoxBase.Size = New System.Drawing.Size(376, 20)
        Me.TextBoxBase.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(30, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(403, 28)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Click the (...) button to select the folder on your computer where you want to sto" & _
            "re your photos -- select My Photos if you are not sure where to store your photos" & _
            ":"
        '
        'ButtonBrowseSource
        '
        Me.ButtonBrowseSource.Location = New System.Drawing.Point(415, 124)
        Me.ButtonBrowseSource.Name = "ButtonBrowseSource"
        Me.ButtonBrowseSource.Size = New System.Drawing.Size(32, 20)
        Me.ButtonBrowseSource.TabIndex = 0
        Me.ButtonBrowseSource.Text = "..."
        Me.ButtonBrowseSource.UseVisualStyleBackColor = True
        '
        'TextBoxSource
        '
        Me.TextBoxSource.Location = New System.Drawing.Point(33, 124)
        Me.TextBoxSource.Name = "TextBoxSource"
        Me.TextBoxSource.ReadOnly = True
        Me.TextBoxSource.Size = New System.Drawing.Size(376, 20)
        Me.TextBoxSource.TabIndex = 2
        '
        'LabelSource
        '
        Me.LabelSource.AutoSize = True
        Me.LabelSource.Location = New System.Drawing.Point(30, 108)
        Me.LabelSource.Name = "LabelSource"
        Me.LabelSource.Size = New System.Drawing.Size(403, 13)
        Me.LabelSource.TabIndex = 6
        Me.LabelSource.Text = "Click the (...) button to select the folder on your camera where the photos are s" & _
            "tored:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(66, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(265, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Where are your photos located?"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(378, 34)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "This step will configure where your photos are located." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(127, 22)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(473, 282)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.PictureBox8)
        Me.TabPage3.Controls.Add(Me.PictureBox7)
        Me.TabPage3.Controls.Add(Me.PictureBox6)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.PictureBox5)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(465, 252)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Welcome"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(67, 216)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(119, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Backing up your photos"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(63, 186)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Downloading your photos"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(63, 156)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Connecting to your computer"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(33, 210)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 12
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(33, 180)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 11
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(33, 150)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 10
        Me.PictureBox6.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(361, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "The Setup Wizard will help you configure these basic PhotoShield features:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(66, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(354, 20)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Welcome to the PhotoShield Setup Wizard!"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(434, 53)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Welcome to the PhotoShield Setup Wizard. Please follow these steps to configure Ph" & _
            "otoShield. Click the Next button after completing each step. Click the Finish bu" & _
            "tton when you have finished."
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CheckBoxConnected)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.RadioOther)
        Me.TabPage4.Controls.Add(Me.RadioTWAIN)
        Me.TabPage4.Controls.Add(Me.RadioMedia)
        Me.TabPage4.Controls.Add(Me.RadioCamera)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(465, 252)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Camera Connection"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CheckBoxConnected
        '
        Me.CheckBoxConnected.AutoSize = True
        Me.CheckBoxConnected.Location = New System.Drawing.Point(30, 218)
        Me.CheckBoxConnected.Name = "CheckBoxConnected"
        Me.CheckBoxConnected.Size = New System.Drawing.Size(402, 17)
        Me.CheckBoxConnected.TabIndex = 4
        Me.CheckBoxConnected.Text = "Check this box after you have connected your camera or media to the computer"
        Me.CheckBoxConnected.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(66, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(321, 20)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "How do you connect to your computer?"
        '
        'RadioOther
        '
        Me.RadioOther.AutoSize = True
        Me.RadioOther.Location = New System.Drawing.Point(30, 180)
        Me.RadioOther.Name = "RadioOther"
        Me.RadioOther.Size = New System.Drawing.Size(268, 17)
        Me.RadioOther.TabIndex = 3
        Me.RadioOther.Text = "You connect to the computer using another method"
        Me.RadioOther.UseVisualStyleBackColor = True
        '
        'RadioTWAIN
        '
        Me.RadioTWAIN.AutoSize = True
        Me.RadioTWAIN.Location = New System.Drawing.Point(30, 157)
        Me.RadioTWAIN.Name = "RadioTWAIN"
        Me.RadioTWAIN.Size = New System.Drawing.Size(351, 17)
        Me.RadioTWAIN.TabIndex = 2
        Me.RadioTWAIN.Text = "You connect your camera to the computer as a TWAIN (WIA) device"
        Me.RadioTWAIN.UseVisualStyleBackColor = True
        '
        'RadioMedia
        '
        Me.RadioMedia.AutoSize = True
        Me.RadioMedia.Location = New System.Drawing.Point(30, 134)
        Me.RadioMedia.Name = "RadioMedia"
        Me.RadioMedia.Size = New System.Drawing.Size(353, 17)
        Me.RadioMedia.TabIndex = 1
        Me.RadioMedia.Text = "You remove the media from your camera and plug it into a card reader"
        Me.RadioMedia.UseVisualStyleBackColor = True
        '
        'RadioCamera
        '
        Me.RadioCamera.AutoSize = True
        Me.RadioCamera.Checked = True
        Me.RadioCamera.Location = New System.Drawing.Point(30, 111)
        Me.RadioCamera.Name = "RadioCamera"
        Me.RadioCamera.Size = New System.Drawing.Size(405, 17)
        Me.RadioCamera.TabIndex = 0
        Me.RadioCamera.TabStop = True
        Me.RadioCamera.Text = "You connect your camera to the computer, and it shows up as a removable drive"
        Me.RadioCamera.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 34)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "This step will configure the way your camera is connected to your computer. Pleas" & _
            "e select the method that you use to connect to your computer below:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ButtonPrevious
        '
        Me.ButtonPrevious.Enabled = False
        Me.ButtonPrevious.Image = CType(resources.GetObject("ButtonPrevious.Image"), System.Drawing.Image)
        Me.ButtonPrevious.Location = New System.Drawing.Point(12, 300)
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.Size = New System.Drawing.Size(96, 32)
        Me.ButtonPrevious.TabIndex = 1
        Me.ButtonPrevious.Text = "Previous"
        Me.ButtonPrevious.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonPrevious.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(389, 300)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(96, 32)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(69, 108)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton2.TabIndex = 4
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Connect the camera to the computer with with a USB cable"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(364, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "This step will configure the way your camera is connected to your computer."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'ButtonFinish
        '
        Me.ButtonFinish.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonFinish.Enabled = False
        Me.ButtonFinish.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonFinish.Location = New System.Drawing.Point(216, 300)
        Me.ButtonFinish.Name = "ButtonFinish"
        Me.ButtonFinish.Size = New System.Drawing.Size(96, 32)
        Me.ButtonFinish.TabIndex = 3
        Me.ButtonFinish.Text = "Finish"
        Me.ButtonFinish.UseVisualStyleBackColor = True
        '
        'AxMCDBurner1
        '
        Me.AxMCDBurner1.Enabled = True
        Me.AxMCDBurner1.Location = New System.Drawing.Point(319, 301)
        Me.AxMCDBurner1.Name = "AxMCDBurner1"
        Me.AxMCDBurner1.OcxState = CType(resources.GetObject("AxMCDBurner1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMCDBurner1.Size = New System.Drawing.Size(32, 32)
        Me.AxMCDBurner1.TabIndex = 6
        '
        'SetupWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(497, 343)
        Me.Controls.Add(Me.AxMCDBurner1)
        Me.Controls.Add(Me.ButtonFinish)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonPrevious)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupWizard"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PhotoShield Setup Wizard"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMCDBurner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioCamera As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioOther As System.Windows.Forms.RadioButton
    Friend WithEvents RadioTWAIN As System.Windows.Forms.RadioButton
    Friend WithEvents RadioMedia As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelSource As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSource As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBrowseSource As System.Windows.Forms.Button
    Friend WithEvents ButtonBrowseBase As System.Windows.Forms.Button
    Friend WithEvents TextBoxBase As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxConnected As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFinish As System.Windows.Forms.Button
    Friend WithEvents AxMCDBurner1 As AxMCDBURNERCONLib.AxMCDBurner
    Friend WithEvents ComboBoxBurners As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelNoBurners As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
End Class
