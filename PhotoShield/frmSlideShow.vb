''' <summary>
''' Runs a maximized slide show over the given array of file paths, with a toolbar, a status strip
''' and an AxLEAD1 viewer. A timer and the toolbar both move the shared index iCnt with wraparound,
''' then call ShowPhoto, which loads the photo, applies the chosen paint effect and speed, and sets
''' dtNextTrans as the time for the next automatic advance. The speed combo also sets iDelay, the
''' seconds between slides. Clicking the picture or pressing a key toggles presentation mode, which
''' hides the strips and cursor. The speed and effect choices are saved in settings on close and
''' restored on load.
''' </summary>
Public Class frmSlideShow
    Private arrFiles() As String
    Private iCnt As Integer
    Private iDelay As Integer
    Private dtNextTrans As DateTime

    Public Sub New(ByRef a() As String)
        InitializeComponent()
        arrFiles = a
    End Sub

    Private Sub frmSlideShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.SlideShowSpeed = ToolStripComboBoxSpeed.SelectedIndex
        My.Settings.SlideShowEffect = ToolStripComboBoxEffects.SelectedIndex
        ' Closed in presentation mode, the cursor that mode hid is shown again.
        If Not ToolStrip1.Visible Then Cursor.Show()
    End Sub

    Private Sub frmSlideShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized

        ' Starting at -1 lets the first advance land on index 0. The first tick fires right away
        ' because dtNextTrans still holds its default value.
        iCnt = -1

        ' Setting the index here raises SelectedIndexChanged, which fills iDelay before the timer
        ' starts.
        ToolStripComboBoxSpeed.SelectedIndex = My.Settings.SlideShowSpeed
        ToolStripComboBoxEffects.SelectedIndex = My.Settings.SlideShowEffect

        Timer1.Enabled = True
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        HandleToolbar(ToolStrip1.Items.IndexOf(e.ClickedItem))
    End Sub

    ''' <summary>
    ''' The index is the item's position in ToolStrip1, so reordering toolbar items changes which
    ''' action runs. Positions not listed do nothing.
    ''' </summary>
    Public Sub HandleToolbar(ByVal index As Integer)
        Select Case index
            Case 0
                iCnt = iCnt - 1

                ' With three files (UBound 2), stepping back from 0 wraps to 2.
                If iCnt < 0 Then iCnt = UBound(arrFiles)

                ShowPhoto()

            Case 1
                iCnt = iCnt + 1

                If iCnt > UBound(arrFiles) Then iCnt = 0

                ShowPhoto()

            Case 3
                TogglePresentationMode()

            Case 10
                ' Closing raises FormClosing, which saves the speed and effect.
                Me.Close()
        End Select
    End Sub

    Private Sub TogglePresentationMode()
        If ToolStrip1.Visible Then
            ToolStrip1.Visible = False
            StatusStrip1.Visible = False
            Cursor.Hide()
        Else
            ToolStrip1.Visible = True
            StatusStrip1.Visible = True
            Cursor.Show()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is paused while a photo may be loading. A tick only advances once Now reaches
        ' dtNextTrans, so a manual step also restarts the wait.
        Timer1.Enabled = False

        If Now() >= dtNextTrans Then
            iCnt = iCnt + 1

            If iCnt > UBound(arrFiles) Then iCnt = 0

            ShowPhoto()
        End If

        Timer1.Enabled = True
    End Sub

    Private Sub ShowPhoto()
        Dim strFile As String
        Dim strNewFile As String

        ' The deadline is counted from the moment this photo starts loading.
        dtNextTrans = DateAdd(DateInterval.Second, iDelay, Now())

        ' The status strip shows the original path even when the edited copy is loaded.
        StatusStrip1.Items.Item(0).Text = arrFiles(iCnt)

        ' Builds a path from the folder, field 1 of the file name split on ".", and
        ' PS_EDIT_EXTENSION. If Dir finds that file, it is shown in place of the original.
        strFile = GetOnlyFoldername(arrFiles(iCnt)) & FieldRetrieve(GetOnlyFilename(arrFiles(iCnt)), ".", 1) & PS_EDIT_EXTENSION

        If Len(Dir(strFile)) > 0 Then
            strNewFile = strFile
        Else
            strNewFile = arrFiles(iCnt)
        End If

        AxLEAD1.AutoRepaint = False
        AxLEAD1.EnableProgressEvent = False

        AxLEAD1.Load(strNewFile, 0, 0, 1)

        Select Case ToolStripComboBoxEffects.SelectedIndex
            Case 0
                AxLEAD1.PaintEffect = 1000
            Case 1
                AxLEAD1.PaintEffect = 11000
            Case 2
                AxLEAD1.PaintEffect = 13001
            Case 3
                AxLEAD1.PaintEffect = 4000
            Case 4
                AxLEAD1.PaintEffect = 2008
            Case 5
                AxLEAD1.PaintEffect = 12004
            Case 6
                AxLEAD1.PaintEffect = 5000
            Case 7
                AxLEAD1.PaintEffect = 14000
            Case 8
                AxLEAD1.PaintEffect = 8000
            Case 9
                AxLEAD1.PaintEffect = 6000
            Case 10
                AxLEAD1.PaintEffect = 3001
            Case 11
                AxLEAD1.PaintEffect = 9000
        End Select

        ' A single speed index sets both the effect grain and, in the speed combo's handler,
        ' iDelay. For example, index 1 gives grain 15 and 5 seconds per slide.
        Select Case ToolStripComboBoxSpeed.SelectedIndex
            Case 0
                AxLEAD1.EffectDelay = 1  'ms
                AxLEAD1.EffectGrain = 50
            Case 1
                AxLEAD1.EffectDelay = 1
                AxLEAD1.EffectGrain = 15
            Case 2
                AxLEAD1.EffectDelay = 1
                AxLEAD1.EffectGrain = 5
        End Select

        AxLEAD1.AutoRepaint = True
    End Sub

    Private Sub ToolStripComboBoxSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxSpeed.SelectedIndexChanged
        Select Case ToolStripComboBoxSpeed.SelectedIndex
            Case 0
                iDelay = 2
            Case 1
                iDelay = 5
            Case 2
                iDelay = 10
        End Select
    End Sub

    Private Sub AxLEAD1_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxLEAD1.ClickEvent
        TogglePresentationMode()
    End Sub

    Private Sub frmSlideShow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TogglePresentationMode()
    End Sub
End Class
