''' <summary>
''' Runs a photo editor built around the LEAD imaging control AxLEAD1. Register hands it a list of
''' image paths and a width-to-height ratio and fills the file combo. Choosing an entry loads the
''' saved edit of that image if one exists, or else the original. Toolbar buttons and menu items
''' apply effects, either directly or through three raster dialog objects that every handler shares,
''' and mark the image dirty when they take effect. Red Eye and Crop work in two steps: they swap
''' the toolbar to OK/Cancel, collect a region or rubber band through the mouse events, and apply it
''' on OK. SaveImage writes the edit beside the source file and records its name for the caller, and
''' unsaved edits cause a prompt when switching images or closing.
''' </summary>
Public Class frmEditor

    ''' <summary>
    ''' Set by each edit that takes effect and cleared by SaveImage, Restore and loading another
    ''' file. It drives the save prompts on switching and closing, while the public Dirty property
    ''' looks at the save count instead.
    ''' </summary>
    Private bDirty As Boolean   'photo being worked on has been modified
    ''' <summary>
    ''' The Red Eye and Crop buttons raise these tool flags, and OK (when it succeeds) or Cancel
    ''' lowers them. The mouse handlers read them to decide what a drag does.
    ''' </summary>
    Private bRedEye As Boolean  'red eye removal tool
    Private bCrop As Boolean    'crop tool
    ''' <summary>
    ''' Set on mouse-down and cleared on mouse-up while Crop is on. MouseMove needs it so the band
    ''' is reshaped only during the drag itself.
    ''' </summary>
    Private bCropActive As Boolean  'cropping is happening
    Private m_strPath As String 'folder that images are coming from
    ''' <summary>
    ''' Index into arrFiles and the file combo of the image currently loaded. It is updated only
    ''' after a load finishes, so during the switch prompt it still names the previous image.
    ''' </summary>
    Private lngFileIndex As Integer
    ''' <summary>
    ''' Needed because assigning SelectedIndex in code raises SelectedIndexChanged again.
    ''' </summary>
    Private bIgnoreFileClick As Boolean 'ignore selection changes made by code
    ''' <summary>
    ''' Taken from Register's w and h and used by MouseMove to lock the crop band's shape. Example:
    ''' a ratio of 1.5 keeps a band 300 wide at 200 high.
    ''' </summary>
    Private m_sngPicRatio As Single 'width to height ratio of the picture
    ''' <summary>
    ''' These four hold the rubber band in control client units, captured on each MouseMove. Width
    ''' or height is negative when the band is dragged left or up, and OK normalizes them before
    ''' cropping.
    ''' </summary>
    Private RgnLeft As Integer  'The left edge of the frame.
    Private RgnTop As Integer   'The top edge of the frame.
    Private RgnWidth As Integer 'The width of the frame.
    Private RgnHeight As Integer    'The height of the frame.
    ''' <summary>
    ''' Full paths handed in by Register. Entry x matches combo item x, which holds only the file
    ''' name.
    ''' </summary>
    Private arrFiles() As String    'list of image files
    ''' <summary>
    ''' Number of saves so far, which is also the count of slots in use in arrPhotosChanged. Dirty
    ''' reports True once it is above zero.
    ''' </summary>
    Private m_lngPhotosChanged As Integer
    ''' <summary>
    ''' Display names of saved images, one per save, so saving the same image twice lists it twice.
    ''' It is Nothing until the first save.
    ''' </summary>
    Private arrPhotosChanged() As String
    ''' <summary>
    ''' Last values pushed from the Adjust form, kept so a brightness change can reapply the current
    ''' contrast and the other way round. Both are reset to 0 when the Adjust form opens.
    ''' </summary>
    Private lngBrightness As Integer    'Adjust form slider values
    Private lngContrast As Integer


    'Raster dialogs:
    Dim RasterColorDlg As LTRASTERDLGCLRLib_D.LEADRasterDlgClr_D
    Dim RasterImgDlg As LTRASTERDLGIMGLib_D.LEADRasterDlgImg_D
    Dim RasterImageEffectDlg As LTRASTERDLGIMGEFXLib_D.LEADRasterDlgImgEfx_D


    Public Sub New()
        InitializeComponent()
        bRedEye = False
        bCrop = False
        bCropActive = False
        m_lngPhotosChanged = 0
        AxLEAD1.ScaleMode = 3
        ' The three dialog objects are created once for the form's life. Every menu handler reuses
        ' them, so a property set by one handler stays set for the next unless that handler
        ' assigns it again.
        RasterColorDlg = New LTRASTERDLGCLRLib_D.LEADRasterDlgClr_DClass
        RasterImgDlg = New LTRASTERDLGIMGLib_D.LEADRasterDlgImg_DClass
        RasterImageEffectDlg = New LTRASTERDLGIMGEFXLib_D.LEADRasterDlgImgEfx_DClass
    End Sub
    ''' <summary>
    ''' Needs at least one path. With an empty array UBound is -1, nothing is added, and selecting
    ''' index 0 then has no item to select. The array reference is stored, not duplicated, so later
    ''' changes the caller makes to its elements are seen here. An h of 0 gives a non-finite Single
    ''' ratio instead of an exception.
    ''' </summary>
    Public Sub Register(ByRef a() As String, ByVal w As Single, ByVal h As Single)
        WriteLog(LogType.lDebug, "frmEditor.Register - 1")
        m_sngPicRatio = w / h
        WriteLog(LogType.lDebug, "frmEditor.Register - 2")
        arrFiles = a
        WriteLog(LogType.lDebug, "frmEditor.Register - 3")
        For x As Integer = 0 To UBound(arrFiles)
            ToolStripComboFiles.Items.Insert(x, GetOnlyFilename(arrFiles(x)))
        Next
        WriteLog(LogType.lDebug, "frmEditor.Register - 4")
        ' Raises SelectedIndexChanged, which loads the first file and fills the status bar. bDirty
        ' has not been set to True yet, so no save prompt appears.
        ToolStripComboFiles.SelectedIndex = 0
        WriteLog(LogType.lDebug, "frmEditor.Register - 5")
        ' Index 0 is the fit entry. DoZoom is also called directly so the mode is applied even
        ' when the index was already 0 and no change event fires.
        ToolStripComboZoom.SelectedIndex = 0 'FIT
        DoZoom()
        ' Cleared last so that nothing done while loading and zooming counts as an edit.
        bDirty = False
    End Sub
    ''' <summary>
    ''' Reports whether any image was saved during this session, not whether unsaved edits remain.
    ''' Unsaved edits are tracked in bDirty and prompted for on close.
    ''' </summary>
    Public ReadOnly Property Dirty() As Boolean
        Get
            If m_lngPhotosChanged > 0 Then Return True
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Returns the stored array itself, Nothing when no save happened. Entries are display names,
    ''' not full paths.
    ''' </summary>
    Public ReadOnly Property PhotosChanged() As String()
        Get
            Return arrPhotosChanged
        End Get
    End Property
    Private Sub frmEditor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'see if we need to save it first..
        'if it was saved, we leave the result with the photo window that 
        'started this editor.
        If bDirty Then
            ' The prompt names the image at lngFileIndex, which is the one SaveImage writes. The
            ' event's Cancel flag is not set, so both answers let the form close.
            If MsgBox("Do you want to save your changes to '" & ToolStripComboFiles.Items.Item(lngFileIndex) & "' before exiting? Select Yes to save the image, or select No to not save the image.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveImage()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Arms the active tool at the start of a drag. It sets the control's region marking mode for
    ''' red eye or turns on rubber banding for crop, and turns off auto panning in both cases so the
    ''' drag selects instead of scrolling.
    ''' </summary>
    Private Sub AxLEAD1_MouseDownEvent(ByVal sender As Object, ByVal e As AxLEADLib._DLeadEvents_MouseDownEvent) Handles AxLEAD1.MouseDownEvent

        If bRedEye Then
            Me.AxLEAD1.RgnMarkingMode = 3
            Me.AxLEAD1.AutoPan = False
        End If

        If bCrop Then
            AxLEAD1.AutoRubberBand = True
            Me.AxLEAD1.RubberBandVisible = True
            Me.AxLEAD1.AutoPan = False
            bCropActive = True
        End If

    End Sub
    ''' <summary>
    ''' During a crop drag this keeps the band inside the bitmap, locks it to the picture ratio
    ''' unless shift is reported, and stores the result in the Rgn fields for MouseUp and OK.
    ''' </summary>
    Private Sub AxLEAD1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxLEADLib._DLeadEvents_MouseMoveEvent) Handles AxLEAD1.MouseMoveEvent

        If bCrop And Me.AxLEAD1.RubberBandVisible And bCropActive Then
            Dim Temp As Integer
            ' Each bounds check converts the band's start and its extent from client to bitmap
            ' units with ClientToBitmap, reads ConvertX or ConvertY, and adds the two to find the
            ' far edge in bitmap pixels.
            AxLEAD1.ClientToBitmap(AxLEAD1.RubberBandLeft, 0)
            Temp = AxLEAD1.ConvertX
            AxLEAD1.ClientToBitmap(AxLEAD1.RubberBandWidth, 0)
            Temp = Temp + AxLEAD1.ConvertX
            ' If the far edge passes the bitmap's right side, the width is cut so the band ends
            ' exactly at that side converted back to client units. Example: a left edge of 40 with
            ' the bitmap's edge at client 440 gives a width of 400.
            If (Temp > AxLEAD1.BitmapWidth) Then
                AxLEAD1.BitmapToClient(AxLEAD1.BitmapWidth, 0)
                AxLEAD1.RubberBandWidth = AxLEAD1.ConvertX - AxLEAD1.RubberBandLeft
            End If
            ' Same clamp for the bottom edge, using ConvertY and the bitmap height.
            AxLEAD1.ClientToBitmap(0, AxLEAD1.RubberBandTop)
            Temp = AxLEAD1.ConvertY
            AxLEAD1.ClientToBitmap(0, AxLEAD1.RubberBandHeight)
            Temp = Temp + AxLEAD1.ConvertY
            If (Temp > AxLEAD1.BitmapHeight) Then
                AxLEAD1.BitmapToClient(0, AxLEAD1.BitmapHeight)
                AxLEAD1.RubberBandHeight = AxLEAD1.ConvertY - AxLEAD1.RubberBandTop
            End If
            ' The same sums catch a band dragged leftward past the bitmap's start. The width is
            ' then set to minus the left edge, so the band ends at client x 0.
            AxLEAD1.ClientToBitmap(AxLEAD1.RubberBandLeft, 0)
            Temp = AxLEAD1.ConvertX
            AxLEAD1.ClientToBitmap(AxLEAD1.RubberBandWidth, 0)
            Temp = Temp + AxLEAD1.ConvertX
            If (Temp < 0) Then
                AxLEAD1.RubberBandWidth = -AxLEAD1.RubberBandLeft
            End If
            ' Vertical counterpart: a band dragged upward past the top gets a height that ends it
            ' at client y 0.
            AxLEAD1.ClientToBitmap(0, AxLEAD1.RubberBandTop)
            Temp = AxLEAD1.ConvertY
            AxLEAD1.ClientToBitmap(0, AxLEAD1.RubberBandHeight)
            Temp = Temp + AxLEAD1.ConvertY
            If (Temp < 0) Then
                AxLEAD1.RubberBandHeight = -AxLEAD1.RubberBandTop
            End If

            ' The ratio lock is skipped when e.shift equals 1. The width is trimmed first if the
            ' band is too wide for its height, then the height if it is too tall for its width.
            ' The negative tests cover bands where one side is negative because of the drag
            ' direction. Example at ratio 1.5: 300 by 100 gives 3 > 1.5, so the width becomes 150;
            ' 100 by 100 passes the width test but 1.5 × 1 > 1, so the height becomes about 67.
            If e.shift <> 1 Then
                ' Each ratio test divides by one side, so it is guarded against that side being 0.
                If (AxLEAD1.RubberBandHeight <> 0) Then
                    If ((AxLEAD1.RubberBandWidth / AxLEAD1.RubberBandHeight) > m_sngPicRatio) Then
                        AxLEAD1.RubberBandWidth = (AxLEAD1.RubberBandHeight * m_sngPicRatio)
                    End If

                    If ((AxLEAD1.RubberBandWidth / AxLEAD1.RubberBandHeight) < -m_sngPicRatio) Then
                        AxLEAD1.RubberBandWidth = -(AxLEAD1.RubberBandHeight * m_sngPicRatio)
                    End If
                End If

                If (AxLEAD1.RubberBandWidth <> 0) Then
                    If ((m_sngPicRatio * (AxLEAD1.RubberBandHeight / AxLEAD1.RubberBandWidth)) > 1) Then
                        AxLEAD1.RubberBandHeight = (AxLEAD1.RubberBandWidth / m_sngPicRatio)
                    End If

                    If ((m_sngPicRatio * (AxLEAD1.RubberBandHeight / AxLEAD1.RubberBandWidth)) < -1) Then
                        AxLEAD1.RubberBandHeight = -(AxLEAD1.RubberBandWidth / m_sngPicRatio)
                    End If
                End If
            End If

            ' Saved because MouseUp replays this rectangle onto the control, and OK crops from
            ' these fields rather than from the control's live band.
            RgnLeft = AxLEAD1.RubberBandLeft
            RgnTop = AxLEAD1.RubberBandTop
            RgnWidth = AxLEAD1.RubberBandWidth
            RgnHeight = AxLEAD1.RubberBandHeight
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag. Red eye leaves marking mode and sets the region frame type. Crop re-applies
    ''' the last clamped and ratio-locked rectangle so the band left on screen matches what OK will
    ''' crop.
    ''' </summary>
    Private Sub AxLEAD1_MouseUpEvent(ByVal sender As Object, ByVal e As AxLEADLib._DLeadEvents_MouseUpEvent) Handles AxLEAD1.MouseUpEvent
        If bRedEye Then
            Me.AxLEAD1.RgnMarkingMode = 0
            Me.AxLEAD1.RgnFrameType = 2
        End If
        If bCrop Then
            bCropActive = False
            Me.AxLEAD1.SetRubberBandRect(RgnLeft, RgnTop, RgnWidth, RgnHeight)
            Me.AxLEAD1.RubberBandVisible = True
        End If
    End Sub
    ''' <summary>
    ''' When the control reports flag 2 and the Pan button is not held down, the button is
    ''' unchecked. That runs ToolStripPan_CheckedChanged, which hides the pan window.
    ''' </summary>
    Private Sub AxLEAD1_PanWin(ByVal sender As Object, ByVal e As AxLEADLib._DLeadEvents_PanWinEvent) Handles AxLEAD1.PanWin
        If e.iFlag = 2 Then
            If ToolStripPan.Pressed = False Then
                ToolStripPan.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Items are addressed by designer order. Indexes 0 to 13 are the normal tools, 14 is OK and 15
    ''' is Cancel, so reordering ToolStrip1 breaks this routine. intKey is an item index, shown
    ''' whatever bEnabled is, so the active tool (7 Red Eye, 8 Crop) stays visible beside OK/Cancel.
    ''' When disabling, items 0 to 13 are shown anyway, so the index passed does not matter.
    ''' </summary>
    Private Sub EnableOKCancelButtons(ByVal bEnabled As Boolean, ByVal intKey As Integer)
        'bEnabled = True: enable OK/Cancel and disable everything else
        'bEnabled = False: disable OK/Cancel and enable everything else
        ToolStrip1.SuspendLayout()
        ToolStrip1.Items.Item(0).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(1).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(2).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(3).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(4).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(5).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(6).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(7).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(8).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(9).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(10).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(11).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(12).Visible = Not (bEnabled)
        ToolStrip1.Items.Item(13).Visible = Not (bEnabled)

        ToolStrip1.Items.Item(14).Visible = bEnabled
        ToolStrip1.Items.Item(15).Visible = bEnabled

        ToolStrip1.Items.Item(intKey).Visible = True
        ToolStrip1.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Writes the displayed bitmap next to the source file and records the save. The name and the
    ''' folder both come from lngFileIndex, so they describe the loaded image even while the file
    ''' combo already shows a newly chosen entry during the switch prompt.
    ''' </summary>
    Private Sub SaveImage()
        'save to same folder the original came from
        'name it OriginalName__PS.JPEG

        'figure out which file we're showing:
        Dim s As String = ToolStripComboFiles.Items.Item(lngFileIndex)
        ' ReDim Preserve sizes the array to m_lngPhotosChanged + 1 elements, so the slot at
        ' m_lngPhotosChanged exists, and the counter rises only after the write. Example: the
        ' first save makes a 1-element array, fills index 0, and then the count becomes 1.
        ReDim Preserve arrPhotosChanged(m_lngPhotosChanged)
        arrPhotosChanged(m_lngPhotosChanged) = s


        Dim tmp As String
        ' The file name is the field FieldRetrieve returns for index 1 of the display name split
        ' on '.', plus PS_EDIT_EXTENSION. Restore and file switching build the same name to find
        ' the saved edit.
        tmp = FieldRetrieve(s, ".", 1) & PS_EDIT_EXTENSION
        Dim strFolder As String = GetOnlyFoldername(arrFiles(lngFileIndex))
        AxLEAD1.Save(strFolder & tmp, 10, 24, 10, 0)
        ' If Save throws, bDirty stays set and the count does not rise, so the next save reuses
        ' the same slot.
        bDirty = False

        m_lngPhotosChanged += 1
    End Sub
    ''' <summary>
    ''' Each call starts from the untouched copy in AxLEAD2 and applies both sliders' values, so
    ''' repeated slider moves do not pile up. Example: a value of 5 applies Intensity(50). Repaint
    ''' is held off until the change is applied, and DoEvents lets the editor repaint while the
    ''' Adjust form is modal.
    ''' </summary>
    Public Sub AdjustBrightness(ByVal value As Integer)
        'Called from the Adjust form
        lngBrightness = value
        Me.AxLEAD1.AutoRepaint = False
        Me.AxLEAD1.Bitmap = Me.AxLEAD2.Bitmap
        AxLEAD1.Intensity(value * 10)
        AxLEAD1.Contrast(lngContrast * 10)
        Me.AxLEAD1.AutoRepaint = True
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Mirror of AdjustBrightness: it stores the contrast value and rebuilds from AxLEAD2 with the
    ''' stored brightness, so each slider's effect is applied once.
    ''' </summary>
    Public Sub AdjustContrast(ByVal value As Integer)
        'Called from the Adjust form
        lngContrast = value
        Me.AxLEAD1.AutoRepaint = False
        Me.AxLEAD1.Bitmap = Me.AxLEAD2.Bitmap
        AxLEAD1.Intensity(lngBrightness * 10)
        AxLEAD1.Contrast(value * 10)
        Me.AxLEAD1.AutoRepaint = True
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Dispatches toolbar clicks by item identity. Red Eye and Crop only enter a mode; the edit
    ''' happens on OK, and Cancel leaves the mode without touching the bitmap.
    ''' </summary>
    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        If e.ClickedItem Is ToolStripSave Then
            SaveImage()

        ElseIf e.ClickedItem Is ToolStripRestore Then
            'load original image if available:
            Dim a As String = arrFiles(ToolStripComboFiles.SelectedIndex)
            ' Dir returns an empty string when no file matches, so the saved edit is loaded when
            ' present and the original otherwise. The name comes from the combo's current text,
            ' the same one the switch path uses.
            Dim sa As String = GetOnlyFoldername(a)
            Dim s As String = sa & FieldRetrieve(ToolStripComboFiles.Text, ".", 1) & PS_EDIT_EXTENSION
            If Len(Dir(s)) > 0 Then
                'load the modified file which is always saved as .JPG:
                AxLEAD1.Load(s, False, 0, 1)
            Else
                'Load the original:
                AxLEAD1.Load(arrFiles(ToolStripComboFiles.SelectedIndex), False, 0, 1)

            End If
            ' Restore discards unsaved edits without a prompt and leaves the save count unchanged.
            bDirty = False

        ElseIf e.ClickedItem Is ToolStripAdjust Then
            ' AxLEAD2 holds the bitmap as it was before adjusting. AdjustBrightness and
            ' AdjustContrast rebuild from it on each slider move, and Cancel puts it back.
            Me.AxLEAD2.Bitmap = Me.AxLEAD1.Bitmap
            lngBrightness = 0
            lngContrast = 0
            ' frmAdjust receives this form so its sliders can call AdjustBrightness and
            ' AdjustContrast while the dialog is modal. Its OK property decides whether the
            ' preview is kept.
            Dim frmAdj As New frmAdjust(Me)
            frmAdj.ShowDialog(Me)
            If frmAdj.OK Then
                bDirty = True
            Else
                'restore the image
                Me.AxLEAD1.Bitmap = Me.AxLEAD2.Bitmap
            End If
            frmAdj.Dispose()

        ElseIf e.ClickedItem Is ToolStripRedEye Then
            'activate red eye removal:
            bRedEye = True
            EnableOKCancelButtons(True, 7)

        ElseIf e.ClickedItem Is ToolStripCrop Then
            'crop tool:
            bCrop = True
            EnableOKCancelButtons(True, 8)

        ElseIf e.ClickedItem Is ToolStripOK Then
            'commit things...

            If bRedEye Then
                'Try to remove red eye:
                If Me.AxLEAD1.HasRgn Then
                    ' The region marked during the drag is handed to RemoveRedeye through the
                    ' control, then freed, and panning is restored. Repaint is held off while the
                    ' change runs.
                    bRedEye = False
                    AxLEAD1.RgnFrameType = 0
                    AxLEAD1.AutoRepaint = False
                    AxLEAD1.RemoveRedeye(CUInt(RGB(128, 128, 128)), 0, 100)
                    AxLEAD1.FreeRgn()
                    AxLEAD1.AutoPan = True
                    AxLEAD1.AutoRepaint = True
                    EnableOKCancelButtons(False, 5)
                    bDirty = True
                Else
                    ' bRedEye stays set, so the tool remains active and the user can drag a region
                    ' and press OK again.
                    MsgBox("You must first select the region of the image that has Red Eye by dragging the mouse over the region, or click Cancel to return to the editor.", MsgBoxStyle.Information)
                End If
            End If

            If bCrop Then
                'Try to Crop:
                If Me.AxLEAD1.RubberBandVisible And RgnWidth <> 0 And RgnHeight <> 0 Then
                    'crop requested...
                    bCrop = False
                    ' Repaint is held off until the crop, the rectangle resets and the zoom are
                    ' all done, then ForceRepaint draws the result.
                    Me.AxLEAD1.AutoRepaint = False
                    ' A band dragged leftward or upward has a negative width or height; the clip
                    ' then starts at its other edge.
                    If RgnWidth < 0 Then RgnLeft += RgnWidth : RgnWidth = -RgnWidth
                    If RgnHeight < 0 Then RgnTop += RgnHeight : RgnHeight = -RgnHeight
                    ' The normalized band, in client units, becomes the destination clip
                    ' rectangle. The lines below read the clip back and scale it into bitmap
                    ' pixels.
                    Me.AxLEAD1.SetDstClipRect(RgnLeft, RgnTop, RgnWidth, RgnHeight)

                    Dim ZoomX As Single
                    Dim ZoomY As Single
                    ' These are bitmap pixels per displayed unit on each axis. Example: a
                    ' 2000-pixel-wide bitmap drawn 500 wide gives ZoomX 4; a clip starting at 150
                    ' with DstLeft 50 gives nX 400, and a clip 100 wide gives nWidth 400.
                    ZoomX = (Me.AxLEAD1.BitmapWidth / Me.AxLEAD1.DstWidth)
                    ZoomY = (Me.AxLEAD1.BitmapHeight / Me.AxLEAD1.DstHeight)
                    Dim nY As Single = ((Me.AxLEAD1.DstClipTop - Me.AxLEAD1.DstTop) * ZoomY)
                    Dim nX As Single = ((Me.AxLEAD1.DstClipLeft - Me.AxLEAD1.DstLeft) * ZoomX)

                    Dim nWidth As Single = (Me.AxLEAD1.DstClipWidth * ZoomX)
                    Dim nHeight As Single = (Me.AxLEAD1.DstClipHeight * ZoomY)
                    Me.AxLEAD1.AutoSetRects = True

                    ' Trim cuts the bitmap to that rectangle. The destination and clip rectangles
                    ' are then reset to the whole control so the cropped image fills the view
                    ' before the zoom is reapplied.
                    Me.AxLEAD1.Trim(nX, nY, nWidth, nHeight)
                    Me.AxLEAD1.SetDstRect(0, 0, Me.AxLEAD1.ScaleWidth, Me.AxLEAD1.ScaleHeight)
                    Me.AxLEAD1.SetDstClipRect(0, 0, Me.AxLEAD1.ScaleWidth, Me.AxLEAD1.ScaleHeight)

                    Me.AxLEAD1.AutoRepaint = True
                    Me.AxLEAD1.RubberBandVisible = False
                    Me.AxLEAD1.AutoRubberBand = False
                    Me.AxLEAD1.AutoPan = True
                    Me.AxLEAD1.ForceRepaint()

                    'set zoom for screen:
                    ToolStripComboZoom.SelectedIndex = 0
                    ' Assigning an unchanged SelectedIndex raises no change event, so DoZoom is
                    ' called directly to fit the cropped image.
                    DoZoom()

                    EnableOKCancelButtons(False, 6)
                    bDirty = True
                Else
                    ' The band must be showing and have non-zero width and height. Otherwise bCrop
                    ' stays set so the user can drag again.
                    MsgBox("You must first select the region of the image to crop by dragging the mouse over the region, or click Cancel to return to the editor.", MsgBoxStyle.Information)
                End If
            End If

        ElseIf e.ClickedItem Is ToolStripCancel Then
            'cancel things...

            If bRedEye Then
                'turn off RedEye:
                bRedEye = False
                ' Discards any marked region without applying it.
                AxLEAD1.FreeRgn()
                AxLEAD1.AutoPan = True
                EnableOKCancelButtons(False, 5)
            End If

            If bCrop Then
                'turn off Crop:
                bCrop = False

                ' Hides the band and stops rubber banding. The Rgn fields keep their last values
                ' until a later drag replaces them.
                Me.AxLEAD1.RubberBandVisible = False
                Me.AxLEAD1.AutoRubberBand = False
                Me.AxLEAD1.AutoPan = True

                EnableOKCancelButtons(False, 6)
            End If

        End If

    End Sub
    Private Sub ToolStripComboZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboZoom.SelectedIndexChanged
        DoZoom()
    End Sub
    ''' <summary>
    ''' Any crop band is hidden first, since its Rgn values are in client units of the old zoom. Val
    ''' reads the leading number of the zoom text: 0, as for the fit entry or any text without a
    ''' leading number, selects the fit paint mode, and anything else becomes the zoom factor.
    ''' Example: "200%" gives 200.
    ''' </summary>
    Private Sub DoZoom()
        Me.AxLEAD1.RubberBandVisible = False
        Dim i As Integer = Val(ToolStripComboZoom.Text)
        If (i = 0) Then
            Me.AxLEAD1.PaintSizeMode = 3
        Else
            Me.AxLEAD1.PaintZoomFactor = i
        End If
    End Sub
    ''' <summary>
    ''' Checking starts the magnifier with auto panning off, dropping any region and floater first.
    ''' Unchecking clears them, stops the magnifier and restores panning.
    ''' </summary>
    Private Sub ToolStripMag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMag.CheckedChanged
        If ToolStripMag.Checked Then
            AxLEAD1.AutoPan = False
            If AxLEAD1.HasRgn Then
                AxLEAD1.FreeRgn()
                AxLEAD1.RgnFrameType = 0
                AxLEAD1.Floater = 0
            End If
            AxLEAD1.StartMagGlass(150, 100, 200, 0, 0, False, 1, True, 1, True, True)
        Else
            AxLEAD1.FreeRgn()
            AxLEAD1.RgnFrameType = 0
            AxLEAD1.Floater = 0
            AxLEAD1.StopMagGlass()
            AxLEAD1.AutoPan = True
        End If
    End Sub
    ''' <summary>
    ''' Places the pan window 10 units right of and below the form's top-left corner. It copies the
    ''' main view's palette, scaling and dither settings so the preview is drawn the same way, then
    ''' brings the editor forward.
    ''' </summary>
    Private Sub ToolStripPan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPan.CheckedChanged
        If ToolStripPan.Checked Then
            Me.AxLEAD1.PanWinX = Me.Left + 10
            Me.AxLEAD1.PanWinY = Me.Top + 10
            Me.AxLEAD1.PanWinWidth = 150
            Me.AxLEAD1.PanWinHeight = 200
            Me.AxLEAD1.PanWinTitle = "Pan Window"
            Me.AxLEAD1.PanWinRectColor = Color.Red
            Me.AxLEAD1.PanWinSysMenu = True
            Me.AxLEAD1.PanWinPaintPalette = Me.AxLEAD1.PaintPalette
            Me.AxLEAD1.PanWinBitonalScaling = Me.AxLEAD1.BitonalScaling
            Me.AxLEAD1.PanWinPaintScaling = Me.AxLEAD1.PaintScaling
            Me.AxLEAD1.PanWinPaintDither = Me.AxLEAD1.PaintDither
            If Me.AxLEAD1.ShowPanWin(True) Then
            End If
            Me.BringToFront()
        Else
            Me.AxLEAD1.ShowPanWin(False)
        End If
    End Sub
    Private Sub ToolStripComboFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboFiles.SelectedIndexChanged
        ' This handles each change of the file selection, including those made by Register and by
        ' this method itself.
        If bIgnoreFileClick Then Exit Sub
        If bDirty Then
            Dim msgOption As MsgBoxResult
            ' Cancel is handled, Yes saves, and No falls through to load the new image.
            msgOption = MsgBox("Do you want to save your changes to '" & ToolStripComboFiles.Items.Item(lngFileIndex) & "' before editing a new image? Select Yes to save the image, No to not save the image, and Cancel to continue to edit the currect image.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            If msgOption = MsgBoxResult.Cancel Then
                'ok, do nothing:
                bIgnoreFileClick = True 'prevent endless loop
                ' Puts the selection back on the image that is still loaded. bIgnoreFileClick
                ' makes the re-raised event return at once.
                ToolStripComboFiles.SelectedIndex = lngFileIndex
                bIgnoreFileClick = False

                Exit Sub
            ElseIf msgOption = MsgBoxResult.Yes Then
                'We're saving...
                SaveImage()
            End If
        End If

        Dim t, b As String
        Dim u As String = arrFiles(ToolStripComboFiles.SelectedIndex)
        Dim y As String = GetOnlyFoldername(u)
        ' Same lookup as Restore: the saved edit beside the original is used when Dir finds it.
        t = y & FieldRetrieve(ToolStripComboFiles.Text, ".", 1) & PS_EDIT_EXTENSION
        If Len(Dir(t)) > 0 Then
            'load the modified file which is always saved as .JPG:
            b = t
        Else
            'Load the original:
            b = arrFiles(ToolStripComboFiles.SelectedIndex)
        End If

        'load 'em
        AxLEAD1.Load(b, False, 0, 1)

        ' The status bar shows the file time, size and pixel dimensions of whichever file was
        ' loaded, so for an edited image these describe the saved edit, not the original.
        Dim bh As Integer = AxLEAD1.BitmapHeight
        Dim bw As Integer = AxLEAD1.BitmapWidth
        StatusStrip1.Items.Item(0).Text = Format(FileDateTime(b), "MMM d, yyyy h:mm")
        StatusStrip1.Items.Item(1).Text = FormatFileSize(FileLen(b))
        StatusStrip1.Items.Item(2).Text = bw.ToString & " x " & bh.ToString
        ' lngFileIndex and bDirty change only after the load, so the prompt and SaveImage above
        ' still referred to the previous image. Example: switching from entry 2 to entry 5 and
        ' answering Yes writes entry 2's edit, then loads entry 5.
        lngFileIndex = ToolStripComboFiles.SelectedIndex
        bDirty = False
    End Sub
    ''' <summary>
    ''' Dialog handlers share one pattern. Each sets starting values on a shared dialog object,
    ''' hands it the control's bitmap, and shows it modally against this form's window handle. The
    ''' image is marked dirty when the call returns 0 and DialogStatus is 100.
    ''' </summary>
    Private Sub ToolStripMenuAddNoise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuAddNoise.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Range = 100
        RasterImageEffectDlg.Channel = CType(0, LTRASTERDLGKRNLib_D.ChannelConstants)
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowAddNoiseDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Dimension is set again here because the average blur, median, mosaic, oilify and motion blur
    ''' handlers also assign it on the same object.
    ''' </summary>
    Private Sub ToolStripMenuAntiAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuAntiAlias.Click
        Dim nResult As Short
        ' Use the current bitmap as the base image.
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        ' Initialize the options to the defaults.
        RasterImageEffectDlg.Threshold = 50
        RasterImageEffectDlg.Dimension = 5
        RasterImageEffectDlg.AntiAliasFilter = CType(3, LTRASTERDLGKRNLib_D.AntiAliasConstants)
        RasterImageEffectDlg.UIFlags = 13

        ' Show the dialog.
        nResult = RasterImageEffectDlg.ShowAntiAliasDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Applied at once with no dialog and no cancel path. It can be undone by Restore or by leaving
    ''' the image without saving.
    ''' </summary>
    Private Sub ToolStripMenuAutoBright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuAutoBright.Click
        Me.AxLEAD1.HistoEqualize(1)
        bDirty = True
    End Sub
    Private Sub ToolStripMenuAutoContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuAutoContrast.Click
        Me.AxLEAD1.StretchIntensity()
        bDirty = True
    End Sub
    Private Sub ToolStripMenuAverageBlur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuAverageBlur.Click
        Dim nResult As Short
        RasterImageEffectDlg.Dimension = 3
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowAverageDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Starts from the identity mix, where each channel maps fully to itself and not to the others.
    ''' </summary>
    Private Sub ToolStripMenuBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuBalance.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.RedToRed = 1
        RasterColorDlg.RedToGreen = 0
        RasterColorDlg.RedToBlue = 0
        RasterColorDlg.GreenToRed = 0
        RasterColorDlg.GreenToGreen = 1
        RasterColorDlg.GreenToBlue = 0
        RasterColorDlg.BlueToRed = 0
        RasterColorDlg.BlueToGreen = 0
        RasterColorDlg.BlueToBlue = 1

        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowBalanceColorsDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Change is reset each time because Contrast, HistoContrast and Saturation set the same
    ''' property on this shared object.
    ''' </summary>
    Private Sub ToolStripMenuBright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuBright.Click
        Dim nResult As Short
        RasterColorDlg.Change = 0
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowBrightnessDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' RedFactor, GreenFactor and BlueFactor are also assigned, with the same values, by
    ''' ToolStripMenuGrayScale2_Click.
    ''' </summary>
    Private Sub ToolStripMenuColoredGray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuColoredGray.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.RedFactor = 250
        RasterColorDlg.GreenFactor = 625
        RasterColorDlg.BlueFactor = 125
        RasterColorDlg.RedGrayFactor = 300
        RasterColorDlg.GreenGrayFactor = 200
        RasterColorDlg.BlueGrayFactor = 100
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowColoredGrayDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuColorRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuColorRes.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 61
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowColorResDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuContrast.Click
        Dim nResult As Short
        RasterColorDlg.Change = 0
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowContrastDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Threshold is shared with the anti-alias and unsharp handlers on the same object, so each
    ''' handler sets its own starting value.
    ''' </summary>
    Private Sub ToolStripMenuEdgeDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuEdgeDetect.Click
        Dim nResult As Short
        RasterImageEffectDlg.UIFlags = 13
        RasterImageEffectDlg.Threshold = 0
        RasterImageEffectDlg.EdgeDetectionFilterType = CType(257, LTRASTERDLGKRNLib_D.EdgeDetectorConstants)
        RasterImageEffectDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterImageEffectDlg.ShowEdgeDetectorDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuFlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuFlip.Click
        AxLEAD1.Flip()
        bDirty = True
    End Sub
    Private Sub ToolStripMenuGamma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuGamma.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 29
        RasterColorDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterColorDlg.GammaBlueValue = 150
        RasterColorDlg.GammaGreenValue = 150
        RasterColorDlg.GammaRedValue = 150
        nResult = RasterColorDlg.ShowGammaAdjustmentDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Radius is shared with ToolStripMenuUnsharpen_Click, and both set it to 1.
    ''' </summary>
    Private Sub ToolStripMenuGaussBlur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuGaussBlur.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Radius = 1
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowGaussianBlurDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Like the other one-step effects, this marks the image dirty without checking a result.
    ''' </summary>
    Private Sub ToolStripMenuGrayscale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuGrayscale.Click
        Me.AxLEAD1.Grayscale(8)
        bDirty = True
    End Sub
    Private Sub ToolStripMenuGrayScale2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuGrayScale2.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        RasterColorDlg.RedFactor = 250
        RasterColorDlg.GreenFactor = 625
        RasterColorDlg.BlueFactor = 125
        nResult = RasterColorDlg.ShowGrayScaleDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuHistoContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuHistoContrast.Click
        Dim nResult As Short
        RasterColorDlg.Change = 0
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowHistoContrastDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' This Angle belongs to the color dialog. Motion blur and shear set Angle on their own dialog
    ''' objects, so those values do not carry over here.
    ''' </summary>
    Private Sub ToolStripMenuHue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuHue.Click
        Dim nResult As Short
        RasterColorDlg.Angle = 0
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowHueDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuInvert.Click
        Me.AxLEAD1.Invert()
        bDirty = True
    End Sub
    Private Sub ToolStripMenuMedian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMedian.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Dimension = 3
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowMedianDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuMosaic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMosaic.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Dimension = 3
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowMosaicDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuMotionBlur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuMotionBlur.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Dimension = 1
        RasterImageEffectDlg.Angle = 0
        RasterImageEffectDlg.EnableUniDirectional = False
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowMotionBlurDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuOilify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuOilify.Click
        Dim nResult As Short
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Dimension = 3
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowOilifyDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuPosterize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuPosterize.Click
        Dim nResult As Short
        RasterColorDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterColorDlg.Levels = 2
        RasterColorDlg.UIFlags = 13
        nResult = RasterColorDlg.ShowPosterizeDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuRemapHue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRemapHue.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowRemapHueDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' Channel here is on the color dialog. ToolStripMenuAddNoise_Click sets its own Channel on the
    ''' image-effect dialog.
    ''' </summary>
    Private Sub ToolStripMenuRemapIntensity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRemapIntensity.Click
        Dim nResult As Short
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Channel = CType(0, LTRASTERDLGKRNLib_D.ChannelConstants)
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowRemapIntensityDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuReverse.Click
        Me.AxLEAD1.Reverse()
        bDirty = True
    End Sub
    ''' <summary>
    ''' AutoSetRects is set and a repaint forced after rotating, as the crop path does after Trim.
    ''' </summary>
    Private Sub ToolStripMenuRotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuRotate.Click
        AxLEAD1.Rotate(9000, 1, CUInt(RGB(255, 255, 255)))
        AxLEAD1.AutoSetRects = True
        AxLEAD1.ForceRepaint()
        bDirty = True
    End Sub
    Private Sub ToolStripMenuSaturation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSaturation.Click
        Dim nResult As Short
        RasterColorDlg.Change = 0
        RasterColorDlg.UIFlags = 13
        RasterColorDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterColorDlg.ShowSaturationDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuSharpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSharpen.Click
        Dim nResult As Short
        RasterImageEffectDlg.Sharpness = 0
        RasterImageEffectDlg.UIFlags = 13
        RasterImageEffectDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterImageEffectDlg.ShowSharpenDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' RasterImgDlg is shared with the histogram viewer, and its Bitmap is assigned again before
    ''' each use.
    ''' </summary>
    Private Sub ToolStripMenuShear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuShear.Click
        Dim nResult As Short
        RasterImgDlg.Angle = 0
        RasterImgDlg.BackColor = CUInt(RGB(255, 255, 255))
        RasterImgDlg.EnableHorizontal = False
        RasterImgDlg.UIFlags = 31
        RasterImgDlg.Bitmap = AxLEAD1.Bitmap
        nResult = RasterImgDlg.ShowShearDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImgDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuSolarize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuSolarize.Click
        Dim nResult As Short
        RasterColorDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterColorDlg.Threshold = 0
        RasterColorDlg.UIFlags = 13
        nResult = RasterColorDlg.ShowSolarizeDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterColorDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    Private Sub ToolStripMenuUnsharpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuUnsharpen.Click
        Dim nResult As Short
        ' Initialize options to sensible values.
        RasterImageEffectDlg.Bitmap = Me.AxLEAD1.Bitmap
        RasterImageEffectDlg.Amount = 0
        RasterImageEffectDlg.Radius = 1
        RasterImageEffectDlg.Threshold = 0
        RasterImageEffectDlg.ImageEffectFlags = 1
        RasterImageEffectDlg.UIFlags = 13
        nResult = RasterImageEffectDlg.ShowUnsharpMaskDlg(Me.Handle.ToInt32)
        If nResult = 0 And (RasterImageEffectDlg.DialogStatus = 100) Then 'OK
            bDirty = True
        End If
    End Sub
    ''' <summary>
    ''' The dialog result is not checked and bDirty is left as it was.
    ''' </summary>
    Private Sub ToolStripMenuViewHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuViewHistogram.Click

        Me.RasterImgDlg.UIFlags = 6
        Me.RasterImgDlg.BlueChannelPenColor = CUInt(RGB(0, 0, 255))
        Me.RasterImgDlg.RedChannelPenColor = CUInt(RGB(255, 0, 0))
        Me.RasterImgDlg.GreenChannelPenColor = CUInt(RGB(0, 255, 0))
        Me.RasterImgDlg.Bitmap = AxLEAD1.Bitmap
        Me.RasterImgDlg.ShowHistogramDlg(Me.Handle.ToInt32)

    End Sub

    ''' <summary>
    ''' Size and location are stored only for a normal window, so the bounds restored next time are
    ''' not the maximized or minimized ones.
    ''' </summary>
    Private Sub frmEditor_FormClosed(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        My.Settings.EditorState = Me.WindowState
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.EditorSize = Me.Size
            My.Settings.EditorLocation = Me.Location
        End If
    End Sub
    ''' <summary>
    ''' Window state is restored before size. A saved location with -1 in either coordinate is
    ''' treated as not saved, and the default placement is kept.
    ''' </summary>
    Private Sub frmEditor_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = My.Settings.EditorState
        Me.Size = My.Settings.EditorSize
        If My.Settings.EditorLocation.X <> -1 And My.Settings.EditorLocation.Y <> -1 Then
            Me.Location = My.Settings.EditorLocation
        End If
    End Sub

End Class
