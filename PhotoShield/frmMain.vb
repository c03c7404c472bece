' Declares the controls and private state of a Windows Forms main window as one part of a partial
' class, and the designer-generated attribute marks this part as maintained by the form designer.
' Every control field is declared WithEvents, so handlers elsewhere in the class can bind to it
' with Handles clauses, and assigning a new object to a field moves those bindings to that object.
' By name, the controls fall into groups: email and share-folder options, print settings with
' preview and select-all or select-none buttons, catalog tagging lists and grids for events,
' people, places and keywords, and disc-burning settings. The last six fields hold form state
' shared by the class's methods.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not only the
    ''' form's own methods.
    ''' </summary>
    Friend WithEvents optEmail As System.Windows.Forms.RadioButton
    Friend WithEvents lblEmailIntro As System.Windows.Forms.Label
    Friend WithEvents btnBrowseShare As System.Windows.Forms.Button
    Friend WithEvents txtShareFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblShareFolder As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkPrintPrintPreview As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' PreviewPanel1 and PreviewPanel2 are two separate instances of the same PreviewPanel type,
    ''' and being WithEvents, any events that type raises can be handled here like those of the
    ''' standard controls.
    ''' </summary>
    Friend WithEvents PreviewPanel1 As PreviewPanel
    Friend WithEvents btnSelectNonePrint As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllPrint As System.Windows.Forms.Button
    Friend WithEvents chkPrintDates As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrintBorder As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintBorderIn As System.Windows.Forms.Label
    Friend WithEvents lblPrintBorder As System.Windows.Forms.Label
    Friend WithEvents cmbPrintSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrintSize As System.Windows.Forms.Label
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblPrintFolder As System.Windows.Forms.Label
    Friend WithEvents btnBrowsePrint As System.Windows.Forms.Button
    Friend WithEvents txtPrintFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblPrintIntro As System.Windows.Forms.Label
    Friend WithEvents txtPageCountPrint As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtCatalogFindDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectNoneCat As System.Windows.Forms.Button
    Friend WithEvents btnSelectAllCat As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PreviewPanel2 As PreviewPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelKeywords As System.Windows.Forms.Panel
    Friend WithEvents lblKeywords As System.Windows.Forms.Label
    Friend WithEvents lstKeywords As System.Windows.Forms.ListBox
    Friend WithEvents PanelPeople As System.Windows.Forms.Panel
    Friend WithEvents lstPeople As System.Windows.Forms.ListBox
    Friend WithEvents lblPeople As System.Windows.Forms.Label
    Friend WithEvents PanelPlaces As System.Windows.Forms.Panel
    Friend WithEvents lstPlaces As System.Windows.Forms.ListBox
    Friend WithEvents lblPlaces As System.Windows.Forms.Label
    Friend WithEvents PanelEvents As System.Windows.Forms.Panel
    Friend WithEvents lblEvents As System.Windows.Forms.Label
    Friend WithEvents lstEvents As System.Windows.Forms.ListBox
    Friend WithEvents btnCatalogClear As System.Windows.Forms.Button
    Friend WithEvents btnCatalogRemove As System.Windows.Forms.Button
    Friend WithEvents txtCatalogDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents btnCatalogAssign As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCatalogSynch As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents lblPerform As System.Windows.Forms.Label
    Friend WithEvents cmbAction As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgvEvents As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgvPeople As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents dgvPlaces As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents dgvKeywords As System.Windows.Forms.DataGridView
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lblCatalogIntro As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' AxMCDBurner2 and AxLEAD1 are ActiveX wrapper classes from interop assemblies, so their
    ''' events arrive through the wrapper, and their underlying COM objects are usable only once the
    ''' form has created and hosted the controls.
    ''' </summary>
    Friend WithEvents AxMCDBurner2 As AxMCDBURNERCONLib.AxMCDBurner
    Friend WithEvents btnBurn As System.Windows.Forms.Button
    Friend WithEvents PanelAdvanced2 As System.Windows.Forms.Panel
    Friend WithEvents txtMediaInfo As System.Windows.Forms.TextBox
    Friend WithEvents btnMediaInfo As System.Windows.Forms.Button
    Friend WithEvents txtAppendDiskNo As System.Windows.Forms.TextBox
    Friend WithEvents chkAppend As System.Windows.Forms.CheckBox
    Friend WithEvents txtMediaLabel As System.Windows.Forms.TextBox
    Friend WithEvents lblMediaLabel As System.Windows.Forms.Label
    Friend WithEvents cmbBurnerDevice As System.Windows.Forms.ComboBox
    Friend WithEvents lblBurnDevice As System.Windows.Forms.Label
    Friend WithEvents btnBrowseBurn As System.Windows.Forms.Button
    Friend WithEvents txtBurnFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblBurnFolder As System.Windows.Forms.Label
    Friend WithEvents lblBurnIntro As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents AxLEAD1 As AxLEADLib.AxLEAD
    Friend WithEvents btnFinalizeMedia As System.Windows.Forms.Button
    Friend WithEvents btnGettingStarted As System.Windows.Forms.Button
    Friend WithEvents btnSetupWizard As System.Windows.Forms.Button

    ''' <summary>
    ''' These fields are neither WithEvents nor designer controls, so until assigned they hold their
    ''' type defaults: Nothing for clsMain and arrFolders, zero for the two Integers and False for
    ''' the two Booleans.
    ''' </summary>
    Private clsMain As CMain
    Private intLastButton As Integer
    Private bBurnersPopulated As Boolean
    Private bInsideBurner As Boolean
    ''' <summary>
    ''' Declared Integer despite the lng prefix, so it holds 32-bit values.
    ''' </summary>
    Private m_lngCurrentScreen As Integer
    ''' <summary>
    ''' Declared with no bounds, so the array stays Nothing until it is assigned or ReDim'd, and
    ''' reading its Length or UBound before then throws.
    ''' </summary>
    Private arrFolders() As String
End Class
