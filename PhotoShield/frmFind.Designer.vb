<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFind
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFind))
		Me.lblFolders = New System.Windows.Forms.Label()
		Me.dtpEnd = New System.Windows.Forms.DateTimePicker()
		Me.dtpStart = New System.Windows.Forms.DateTimePicker()
		Me.lblEndDate = New System.Windows.Forms.Label()
		Me.lblStartDate = New System.Windows.Forms.Label()
		Me.txtDescription = New System.Windows.Forms.TextBox()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.lstFolders = New System.Windows.Forms.ListBox()
		Me.lstEvents = New System.Windows.Forms.ListBox()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.lblDescription = New System.Windows.Forms.Label()
		Me.chkSelectDate = New System.Windows.Forms.CheckBox()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.Panel5 = New System.Windows.Forms.Panel()
		Me.lblKeywords = New System.Windows.Forms.Label()
		Me.lstKeywords = New System.Windows.Forms.ListBox()
		Me.Panel4 = New System.Windows.Forms.Panel()
		Me.lblPlaces = New System.Windows.Forms.Label()
		Me.lstPlaces = New System.Windows.Forms.ListBox()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.lblPeople = New System.Windows.Forms.Label()
		Me.lstPeople = New System.Windows.Forms.ListBox()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.lblEvents = New System.Windows.Forms.Label()
		Me.btnClear = New System.Windows.Forms.Button()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.btnFind = New System.Windows.Forms.Button()
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
		Me.Panel1.SuspendLayout()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblFolders
		'
		Me.lblFolders.AutoSize = True
		Me.lblFolders.Location = New System.Drawing.Point(1, 68)
		Me.lblFolders.Name = "lblFolders"
		Me.lblFolders.Size = New System.Drawing.Size(44, 13)
		Me.lblFolders.TabIndex = 29
		Me.lblFolders.Text = "Folders:"
		'
		'dtpEnd
		'
		Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpEnd.Location = New System.Drawing.Point(436, 46)
		Me.dtpEnd.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
		Me.dtpEnd.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me.dtpEnd.Name = "dtpEnd"
		Me.dtpEnd.Size = New System.Drawing.Size(100, 20)
		Me.dtpEnd.TabIndex = 28
		Me.dtpEnd.Visible = False
		'
		'dtpStart
		'
		Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpStart.Location = New System.Drawing.Point(260, 46)
		Me.dtpStart.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
		Me.dtpStart.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me.dtpStart.Name = "dtpStart"
		Me.dtpStart.Size = New System.Drawing.Size(100, 20)
		Me.dtpStart.TabIndex = 27
		Me.dtpStart.Visible = False
		'
		'lblEndDate
		'
		Me.lblEndDate.AutoSize = True
		Me.lblEndDate.Location = New System.Drawing.Point(375, 50)
		Me.lblEndDate.Name = "lblEndDate"
		Me.lblEndDate.Size = New System.Drawing.Size(55, 13)
		Me.lblEndDate.TabIndex = 26
		Me.lblEndDate.Text = "End Date:"
		Me.lblEndDate.Visible = False
		'
		'lblStartDate
		'
		Me.lblStartDate.AutoSize = True
		Me.lblStartDate.Location = New System.Drawing.Point(195, 50)
		Me.lblStartDate.Name = "lblStartDate"
		Me.lblStartDate.Size = New System.Drawing.Size(58, 13)
		Me.lblStartDate.TabIndex = 25
		Me.lblStartDate.Text = "Start Date:"
		Me.lblStartDate.Visible = False
		'
		'txtDescription
		'
		Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDescription.Location = New System.Drawing.Point(72, 23)
		Me.txtDescription.MaxLength = 50
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(464, 20)
		Me.txtDescription.TabIndex = 24
		'
		'lblTitle
		'
		Me.lblTitle.AutoSize = True
		Me.lblTitle.Location = New System.Drawing.Point(0, 1)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(483, 13)
		Me.lblTitle.TabIndex = 31
		Me.lblTitle.Text = "Select the description, date range, events, people, places, and keywords that you" & _
		" want to search for:"
		'
		'lstFolders
		'
		Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstFolders.HorizontalScrollbar = True
		Me.lstFolders.Location = New System.Drawing.Point(1, 84)
		Me.lstFolders.Name = "lstFolders"
		Me.lstFolders.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstFolders.Size = New System.Drawing.Size(536, 134)
		Me.lstFolders.TabIndex = 30
		'
		'lstEvents
		'
		Me.lstEvents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstEvents.HorizontalScrollbar = True
		Me.lstEvents.Location = New System.Drawing.Point(1, 18)
		Me.lstEvents.Name = "lstEvents"
		Me.lstEvents.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstEvents.Size = New System.Drawing.Size(128, 95)
		Me.lstEvents.TabIndex = 2
		'
		'Panel1
		'
		Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 4)
		Me.Panel1.Controls.Add(Me.lblTitle)
		Me.Panel1.Controls.Add(Me.lstFolders)
		Me.Panel1.Controls.Add(Me.lblFolders)
		Me.Panel1.Controls.Add(Me.dtpEnd)
		Me.Panel1.Controls.Add(Me.dtpStart)
		Me.Panel1.Controls.Add(Me.lblEndDate)
		Me.Panel1.Controls.Add(Me.lblStartDate)
		Me.Panel1.Controls.Add(Me.txtDescription)
		Me.Panel1.Controls.Add(Me.lblDescription)
		Me.Panel1.Controls.Add(Me.chkSelectDate)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(3, 3)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(538, 220)
		Me.Panel1.TabIndex = 20
		'
		'lblDescription
		'
		Me.lblDescription.AutoSize = True
		Me.lblDescription.Location = New System.Drawing.Point(3, 26)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(58, 13)
		Me.lblDescription.TabIndex = 23
		Me.lblDescription.Text = "Decription:"
		'
		'chkSelectDate
		'
		Me.chkSelectDate.AutoSize = True
		Me.chkSelectDate.Location = New System.Drawing.Point(72, 49)
		Me.chkSelectDate.Name = "chkSelectDate"
		Me.chkSelectDate.Size = New System.Drawing.Size(120, 17)
		Me.chkSelectDate.TabIndex = 22
		Me.chkSelectDate.Text = "Select Date Range:"
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel1.ColumnCount = 4
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 6)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 2
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(544, 348)
		Me.TableLayoutPanel1.TabIndex = 20
		'
		'Panel5
		'
		Me.Panel5.Controls.Add(Me.lblKeywords)
		Me.Panel5.Controls.Add(Me.lstKeywords)
		Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel5.Location = New System.Drawing.Point(139, 229)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(130, 116)
		Me.Panel5.TabIndex = 27
		'
		'lblKeywords
		'
		Me.lblKeywords.AutoSize = True
		Me.lblKeywords.Location = New System.Drawing.Point(1, 2)
		Me.lblKeywords.Name = "lblKeywords"
		Me.lblKeywords.Size = New System.Drawing.Size(56, 13)
		Me.lblKeywords.TabIndex = 11
		Me.lblKeywords.Text = "Keywords:"
		'
		'lstKeywords
		'
		Me.lstKeywords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstKeywords.HorizontalScrollbar = True
		Me.lstKeywords.Location = New System.Drawing.Point(1, 18)
		Me.lstKeywords.Name = "lstKeywords"
		Me.lstKeywords.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstKeywords.Size = New System.Drawing.Size(128, 95)
		Me.lstKeywords.TabIndex = 10
		'
		'Panel4
		'
		Me.Panel4.Controls.Add(Me.lblPlaces)
		Me.Panel4.Controls.Add(Me.lstPlaces)
		Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel4.Location = New System.Drawing.Point(275, 229)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(130, 116)
		Me.Panel4.TabIndex = 25
		'
		'lblPlaces
		'
		Me.lblPlaces.AutoSize = True
		Me.lblPlaces.Location = New System.Drawing.Point(1, 2)
		Me.lblPlaces.Name = "lblPlaces"
		Me.lblPlaces.Size = New System.Drawing.Size(42, 13)
		Me.lblPlaces.TabIndex = 9
		Me.lblPlaces.Text = "Places:"
		'
		'lstPlaces
		'
		Me.lstPlaces.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstPlaces.HorizontalScrollbar = True
		Me.lstPlaces.Location = New System.Drawing.Point(1, 18)
		Me.lstPlaces.Name = "lstPlaces"
		Me.lstPlaces.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstPlaces.Size = New System.Drawing.Size(128, 95)
		Me.lstPlaces.TabIndex = 8
		'
		'Panel3
		'
		Me.Panel3.Controls.Add(Me.lblPeople)
		Me.Panel3.Controls.Add(Me.lstPeople)
		Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel3.Location = New System.Drawing.Point(411, 229)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(130, 116)
		Me.Panel3.TabIndex = 23
		'
		'lblPeople
		'
		Me.lblPeople.AutoSize = True
		Me.lblPeople.Location = New System.Drawing.Point(1, 2)
		Me.lblPeople.Name = "lblPeople"
		Me.lblPeople.Size = New System.Drawing.Size(43, 13)
		Me.lblPeople.TabIndex = 7
		Me.lblPeople.Text = "People:"
		'
		'lstPeople
		'
		Me.lstPeople.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstPeople.HorizontalScrollbar = True
		Me.lstPeople.Location = New System.Drawing.Point(1, 18)
		Me.lstPeople.Name = "lstPeople"
		Me.lstPeople.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstPeople.Size = New System.Drawing.Size(128, 95)
		Me.lstPeople.TabIndex = 6
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.lblEvents)
		Me.Panel2.Controls.Add(Me.lstEvents)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(3, 229)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(130, 116)
		Me.Panel2.TabIndex = 21
		'
		'lblEvents
		'
		Me.lblEvents.AutoSize = True
		Me.lblEvents.Location = New System.Drawing.Point(1, 2)
		Me.lblEvents.Name = "lblEvents"
		Me.lblEvents.Size = New System.Drawing.Size(43, 13)
		Me.lblEvents.TabIndex = 3
		Me.lblEvents.Text = "Events:"
		'
		'btnClear
		'
		Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.HelpProvider1.SetHelpKeyword(Me.btnClear, "Install.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.btnClear, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnClear.Location = New System.Drawing.Point(108, 366)
		Me.btnClear.Name = "btnClear"
		Me.HelpProvider1.SetShowHelp(Me.btnClear, True)
		Me.btnClear.Size = New System.Drawing.Size(96, 32)
		Me.btnClear.TabIndex = 19
		Me.btnClear.Text = "Clear All"
		Me.btnClear.UseVisualStyleBackColor = True
		'
		'btnExit
		'
		Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnExit.Location = New System.Drawing.Point(210, 366)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(96, 32)
		Me.btnExit.TabIndex = 18
		Me.btnExit.Text = "Exit"
		'
		'btnFind
		'
		Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.HelpProvider1.SetHelpKeyword(Me.btnFind, "Special.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.btnFind, System.Windows.Forms.HelpNavigator.Topic)
		Me.HelpProvider1.SetHelpString(Me.btnFind, "")
		Me.btnFind.Location = New System.Drawing.Point(6, 366)
		Me.btnFind.Name = "btnFind"
		Me.HelpProvider1.SetShowHelp(Me.btnFind, True)
		Me.btnFind.Size = New System.Drawing.Size(96, 32)
		Me.btnFind.TabIndex = 17
		Me.btnFind.Text = "Find"
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "PhotoShield.chm"
		'
		'frmFind
		'
		Me.AcceptButton = Me.btnFind
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnExit
		Me.ClientSize = New System.Drawing.Size(552, 404)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.btnClear)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnFind)
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(560, 438)
		Me.Name = "frmFind"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Find Photos"
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.Panel5.ResumeLayout(False)
		Me.Panel5.PerformLayout()
		Me.Panel4.ResumeLayout(False)
		Me.Panel4.PerformLayout()
		Me.Panel3.ResumeLayout(False)
		Me.Panel3.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblFolders As System.Windows.Forms.Label
	Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
	Friend WithEvents lblEndDate As System.Windows.Forms.Label
	Friend WithEvents lblStartDate As System.Windows.Forms.Label
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents lstFolders As System.Windows.Forms.ListBox
	Friend WithEvents lstEvents As System.Windows.Forms.ListBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents chkSelectDate As System.Windows.Forms.CheckBox
	Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents lblKeywords As System.Windows.Forms.Label
	Friend WithEvents lstKeywords As System.Windows.Forms.ListBox
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents lblPlaces As System.Windows.Forms.Label
	Friend WithEvents lstPlaces As System.Windows.Forms.ListBox
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents lblPeople As System.Windows.Forms.Label
	Friend WithEvents lstPeople As System.Windows.Forms.ListBox
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents lblEvents As System.Windows.Forms.Label
	Friend WithEvents btnClear As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnFind As System.Windows.Forms.Button
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
