''' <summary>
''' Shows the images of a folder, or of a given file list, as Thumb controls in FlowLayoutPanel1,
''' and reports load progress, completion and the selected count through events. Init stores the
''' chosen worker in _next and calls StartNext, which cancels any running load; the stored worker
''' starts only once both are idle, from a RunWorkerCompleted handler. Each DoWork clears the panel
''' and builds a tooltip per file from its name, location, optional catalog data (GetPhotoData) and
''' optional image details (GetPhotoInfo, labelled by the arrComments table InitExif fills). It then
''' adds the Thumb through Invoke-marshalled helpers. Selection queries walk the panel's children,
''' casting each to Thumb.
''' </summary>
Public Class PreviewPanel
    ''' <summary>
    ''' Folder of the last folder Init; the folder worker and SelectAllImagesFromFolder scan nothing
    ''' while it is empty.
    ''' </summary>
    Private _folder As String = ""
    Private _files As String()
    ''' <summary>
    ''' Semicolon-separated file patterns; each field is trimmed and appended to the folder for Dir,
    ''' so a file matching two fields is found twice.
    ''' </summary>
    Private _mask As String = "*.*"
    ''' <summary>
    ''' This flag and the next two are copied by Init and read by the worker for every file, so a
    ''' later Init changes them for a load already running.
    ''' </summary>
    Private _showexif As Boolean = False
    Private _showdata As Boolean = False
    Private _selectAll As Boolean = False
    ''' <summary>
    ''' Set at the start of each DoWork and cleared at its end on the worker thread, then read
    ''' through Busy.
    ''' </summary>
    Private _busy As Boolean = False

    'Exif
    Private arrComments(244, 1) As String

    ''' <summary>
    ''' Thumbs added so far by the running load, used for the progress percentage and as the final
    ''' ThumbCount.
    ''' </summary>
    Private currentThumb As Integer
    ''' <summary>
    ''' The folder worker first sets this to the counted file total and the list worker to the list
    ''' length; both finish by setting it to the thumbs actually added, so a cancelled load leaves a
    ''' smaller count.
    ''' </summary>
    Private thmbCnt As Integer = 0
    Private _next As System.ComponentModel.BackgroundWorker  'The load Init asked for, until it starts.

    ''' <summary>
    ''' The constructor fills arrComments before any load can run, because GetPhotoInfo reads its
    ''' labels and flags.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' A page scroll moves twice as far as an arrow-step scroll.
        FlowLayoutPanel1.VerticalScroll.LargeChange = 220
        FlowLayoutPanel1.VerticalScroll.SmallChange = 110

        'Exif
        InitExif()

    End Sub

    ''' <summary>
    ''' Progress carries a percentage from either loader, Done fires when a load finishes and no
    ''' other was asked for meanwhile, and Clicked carries the current selected count.
    ''' </summary>
    Public Event Progress(ByVal i As Integer)
    Public Event Done()
    Public Event Clicked(ByVal cnt As Integer)


    ''' <summary>
    ''' Returns False and changes nothing when both folder and mask equal the stored ones, even if
    ''' ShowData, ShowExif or SelectAll differ; calling it twice with the same folder and mask keeps
    ''' the current thumbs.
    ''' </summary>
    Public Function Init( _
        ByVal Folder As String, _
        ByVal Mask As String, _
        ByVal ShowData As Boolean, _
        ByVal ShowExif As Boolean, _
        Optional ByVal SelectAll As Boolean = False) As Boolean

        If Folder = _folder And Mask = _mask Then
            Return False
        Else
            _folder = Folder
            _mask = Mask
            _showdata = ShowData
            _showexif = ShowExif
            ' ThumbCount reads 0 from here until the worker recounts.
            thmbCnt = 0
            _selectAll = SelectAll
            ' Only one load runs at a time. A load still running is stopped, and this one starts
            ' when it has ended.
            _next = BackgroundWorker1
            StartNext()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Files must not be Nothing, because the list worker calls GetUpperBound(0) on it.
    ''' </summary>
    Public Function Init( _
        ByVal Files As String(), _
        ByVal ShowData As Boolean, _
        ByVal ShowExif As Boolean, _
        Optional ByVal SelectAll As Boolean = False) As Boolean

        ' There is no same-list check here: every call resets the count and returns True. A load
        ' still running is stopped, and this one starts when it has ended.
        _showdata = ShowData
        _showexif = ShowExif
        _files = Files
        thmbCnt = 0
        _selectAll = SelectAll
        _next = BackgroundWorker2
        StartNext()
        Return True
    End Function

    ''' <summary>
    ''' Starts the load that Init asked for once neither worker runs; a running one is asked to stop,
    ''' and its RunWorkerCompleted calls this again. With nothing asked for, Done is raised.
    ''' </summary>
    Private Sub StartNext()
        ' Both are cancelled since the caller does not track which one runs; each worker checks
        ' CancellationPending only between files, so the current file finishes first.
        If BackgroundWorker1.IsBusy Or BackgroundWorker2.IsBusy Then
            BackgroundWorker1.CancelAsync()
            BackgroundWorker2.CancelAsync()
        ElseIf _next IsNot Nothing Then
            ' If Init is called twice while a load runs, the second call overwrites _next, so only
            ' the latest request is started.
            Dim worker As System.ComponentModel.BackgroundWorker = _next
            ' Cleared before starting, so this load's completion finds Nothing and raises Done
            ' unless another Init set _next meanwhile.
            _next = Nothing
            worker.RunWorkerAsync()
        Else
            ' Init always sets _next before calling, so Done comes only from a completion handler.
            RaiseEvent Done()
        End If
    End Sub

    Public Sub SelectAll()
        SelectThumbs(True)
    End Sub

    Public Sub SelectNone()
        SelectThumbs(False)
    End Sub

    ''' <summary>
    ''' Every child of the panel is cast to Thumb, so the panel must hold only Thumb controls. The
    ''' new selected count is raised as a click raises it.
    ''' </summary>
    Private Sub SelectThumbs(ByVal b As Boolean)
        Dim c As Control
        For Each c In FlowLayoutPanel1.Controls
            CType(c, Thumb).Selected() = b
        Next
        ' Selecting all or none raises Clicked with the new count, just as a click on one thumb
        ' does.
        HandleThumbClicks()
    End Sub

    ''' <summary>
    ''' While a folder load runs this is the counted total, and after it the number of thumbs added.
    ''' </summary>
    Public ReadOnly Property ThumbCount() As Integer
        Get
            Return thmbCnt
        End Get
    End Property

    Public ReadOnly Property SelectedThumbCount() As Integer
        Get
            Dim c As Control
            Dim iCtr As Integer = 0
            For Each c In FlowLayoutPanel1.Controls
                If CType(c, Thumb).Selected Then
                    iCtr += 1
                End If
            Next
            Return iCtr
        End Get
    End Property

    Public ReadOnly Property Folder() As String
        Get
            Return _folder
        End Get
    End Property

    ''' <summary>
    ''' Repeats the folder worker's scan without touching the panel, skipping files that end in
    ''' PS_EDIT_EXTENSION regardless of case. Each ReDim Preserve resizes sFiles to the count so
    ''' far, so with three matches it ends with exactly three paths; with no matches sFiles is left
    ''' as passed and 0 is returned.
    ''' </summary>
    Public Function SelectAllImagesFromFolder(ByRef sFiles() As String) As Integer

        If Folder <> "" Then
            Dim strFolder As String = _folder & "\"
            Dim iCtr As Integer = 0

            For i As Integer = 0 To FieldCount(_mask, ";")

                Dim strMask As String = Trim(FieldRetrieve(_mask, ";", i + 1))

                Dim strfile As String = Dir(strFolder & strMask, FileAttribute.Normal)

                ' Dir returns an empty string when the pattern has no more matches, and Dir() with
                ' no argument continues the pattern given at the start of this field.
                Do Until strfile = Nothing

                    ' if not photoshield insert file added image
                    If Not strfile.EndsWith(PS_EDIT_EXTENSION, StringComparison.OrdinalIgnoreCase) Then
                        ReDim Preserve sFiles(iCtr)
                        sFiles(iCtr) = strFolder & strfile
                        iCtr += 1
                    End If

                    strfile = Dir()
                Loop

            Next

            Return iCtr
        End If
    End Function

    ''' <summary>
    ''' Paths come out in panel order, which is the order the load added them; with nothing selected
    ''' sFiles is left unchanged and 0 is returned.
    ''' </summary>
    Public Function SelectedImages(ByRef sFiles() As String) As Integer

        ' return selected files in array sFiles. Also returns count of selected files as a function value.
        Dim c As Control
        Dim iCtr As Integer = 0

        For Each c In FlowLayoutPanel1.Controls

            If CType(c, Thumb).Selected Then


                ReDim Preserve sFiles(iCtr)
                sFiles(iCtr) = CType(c, Thumb).FileName

                iCtr += 1

            End If

        Next

        Return iCtr

    End Function

    ''' <summary>
    ''' Same walk as SelectedImages but copies PhotoID, which is -1 for a thumb whose photo was not
    ''' found in the catalog.
    ''' </summary>
    Public Function SelectedPhotoIDs(ByRef iPhotoIDs() As Integer) As Integer

        ' return selected photo IDs in array iPhotoIDs. Also returns count of selected photos as a function value.
        Dim c As Control
        Dim iCtr As Integer = 0

        For Each c In FlowLayoutPanel1.Controls

            If CType(c, Thumb).Selected Then


                ReDim Preserve iPhotoIDs(iCtr)
                iPhotoIDs(iCtr) = CType(c, Thumb).PhotoID

                iCtr += 1

            End If

        Next

        Return iCtr

    End Function

    Public ReadOnly Property Busy() As Boolean
        Get
            Return _busy
        End Get
    End Property

    ''' <summary>
    ''' Handles every Thumb's Clicked event and recounts the selection each time, rather than
    ''' keeping a running total.
    ''' </summary>
    Private Sub HandleThumbClicks()
        Dim c As Control
        Dim iCtr As Integer = 0

        For Each c In FlowLayoutPanel1.Controls

            If CType(c, Thumb).Selected Then
                iCtr += 1
            End If

        Next

        RaiseEvent Clicked(iCtr)

    End Sub

    ''' <summary>
    ''' Scans the folder twice: the first pass only counts files to get the progress total, the
    ''' second creates and adds the thumbs.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork( _
        ByVal sender As System.Object, _
        ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles BackgroundWorker1.DoWork

        _busy = True

        ' ClearThumbs marshals itself to the UI thread, so this call waits until the old thumbs
        ' are disposed.
        Me.ClearThumbs()

        Dim strFolder As String

        ' First compute number of thumbs

        If Folder <> "" Then
            strFolder = _folder & "\"
            thmbCnt = 0
            For i As Integer = 0 To FieldCount(_mask, ";")

                Dim strMask As String = Trim(FieldRetrieve(_mask, ";", i + 1))

                Dim strfile As String = Dir(strFolder & strMask, FileAttribute.Normal)

                ' A cancel during counting leaves the count partial, but the second pass then
                ' stops at once because CancellationPending stays set.
                Do Until strfile = Nothing Or BackgroundWorker1.CancellationPending
                    If Not strfile.EndsWith(PS_EDIT_EXTENSION, StringComparison.OrdinalIgnoreCase) Then
                        thmbCnt += 1
                    End If
                    strfile = Dir()
                Loop

            Next
        End If

        ' Init sets thmbCnt to 0 for the next load, so the percentages are taken from this copy.
        Dim lngTotal As Integer = thmbCnt
        currentThumb = 0

        'Add thumbs
        Dim ToolTipString As String
        ' Declared once outside the loop and set only by GetPhotoData, so with ShowData off every
        ' thumb gets 0, while with it on an uncatalogued photo gets -1.
        Dim iPhotoID As Integer
        Dim t As Thumb

        If Folder <> "" Then
            strFolder = _folder & "\"
            For i As Integer = 0 To FieldCount(_mask, ";")

                Dim strMask As String = Trim(FieldRetrieve(_mask, ";", i + 1))

                Dim strfile As String = Dir(strFolder & strMask, FileAttribute.Normal)

                Do Until strfile = Nothing Or BackgroundWorker1.CancellationPending
                    If Not strfile.EndsWith(PS_EDIT_EXTENSION, StringComparison.OrdinalIgnoreCase) Then
                        ToolTipString = "File name: " & strfile & vbNewLine
                        ToolTipString &= "Location: " & strFolder
                        If _showdata Then
                            ToolTipString &= Me.GetPhotoData(GetOnlyFoldername(strFolder), GetOnlyFilename(strfile), iPhotoID)
                        End If

                        If _showexif Then
                            ToolTipString &= Me.GetPhotoInfo(strFolder & "\" & strfile)
                        End If

                        ' The Thumb is created and loaded on the worker thread and only then
                        ' handed to the UI thread by SetThumbControl.
                        t = New Thumb
                        If Len(ToolTipString) <> 0 Then
                            t.ToolTip = ToolTipString
                        End If
                        t.FileName = strFolder & strfile
                        t.PhotoID = iPhotoID
                        t.LoadImage()
                        ' Every new thumb reports clicks to HandleThumbClicks, which raises
                        ' Clicked with the recount.
                        AddHandler t.Clicked, AddressOf HandleThumbClicks
                        Me.SetThumbControl(t)
                        If _selectAll Then
                            Me.SetThumbCheck(t)
                        End If

                        currentThumb += 1
                        ' With 8 files counted, the third thumb reports Int(3 / 8 * 100) =
                        ' Int(37.5) = 37 percent.
                        BackgroundWorker1.ReportProgress(CInt(Int(currentThumb / lngTotal * 100)))
                    End If
                    strfile = Dir()
                Loop
            Next
        End If

        ' After a cancel this records only the thumbs actually added.
        thmbCnt = currentThumb
        _busy = False
    End Sub

    ''' <summary>
    ''' A single pass: the total is taken from the list length, so no counting scan is needed.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        _busy = True

        Me.ClearThumbs()

        'Compute number of thumbs
        ' Init may put another list in _files, so this load keeps its own list and count.
        Dim files As String() = _files
        ' A list of five paths has upper bound 4, giving a total of 5.
        Dim lngTotal As Integer = files.GetUpperBound(0) + 1
        thmbCnt = lngTotal

        currentThumb = 0

        'Add thumbs
        Dim ToolTipString As String
        Dim iPhotoID As Integer
        Dim t As Thumb
        For i As Integer = 0 To lngTotal - 1
            ' Cancellation is checked before each file, so a stop takes effect after the current
            ' thumb is added.
            If BackgroundWorker2.CancellationPending Then Exit For
            Dim strFile As String = files(i)
            ' List entries are full paths, so name and folder are split out for the tooltip and
            ' catalog lookup, and the path goes to GetPhotoInfo unchanged.
            ToolTipString = "File name: " & GetOnlyFilename(strFile) & vbNewLine
            ToolTipString &= "Location: " & GetOnlyFoldername(strFile)
            If _showdata Then
                ToolTipString &= Me.GetPhotoData(GetOnlyFoldername(strFile), GetOnlyFilename(strFile), iPhotoID)
            End If

            If _showexif Then
                ToolTipString &= Me.GetPhotoInfo(strFile)
            End If

            t = New Thumb
            If Len(ToolTipString) <> 0 Then
                t.ToolTip = ToolTipString
            End If
            t.FileName = strFile
            t.PhotoID = iPhotoID
            t.LoadImage()
            AddHandler t.Clicked, AddressOf HandleThumbClicks
            Me.SetThumbControl(t)
            If _selectAll Then
                Me.SetThumbCheck(t)
            End If


            currentThumb += 1
            BackgroundWorker2.ReportProgress(CInt(Int(currentThumb / lngTotal * 100)))
        Next

        thmbCnt = currentThumb
        _busy = False
    End Sub

    ''' <summary>
    ''' Called from the worker thread; Invoke blocks until the UI thread has set the selection, then
    ''' the worker continues.
    ''' </summary>
    Private Sub SetThumbCheck(ByRef p As Thumb)
        If FlowLayoutPanel1.InvokeRequired Then
            Dim d As New SetThumbCheckCallback(AddressOf SetThumbCheck)
            Me.Invoke(d, New Object() {p})
        Else
            p.Selected() = True
        End If
    End Sub

    ''' <summary>
    ''' Declared ByRef to match SetThumbCheck, so AddressOf can bind it for Invoke.
    ''' </summary>
    Public Delegate Sub SetThumbCheckCallback(ByRef p As Thumb)

    ''' <summary>
    ''' Control.Add must run on the UI thread that owns FlowLayoutPanel1, so a worker-thread call
    ''' re-enters through Invoke and waits for it.
    ''' </summary>
    Private Sub SetThumbControl(ByRef p As Thumb)
        If FlowLayoutPanel1.InvokeRequired Then
            Dim d As New SetThumbControlCallback(AddressOf SetThumbControl)
            Me.Invoke(d, New Object() {p})
        Else
            Me.FlowLayoutPanel1.Controls.Add(p)
        End If
    End Sub

    Public Delegate Sub SetThumbControlCallback(ByRef p As Thumb)

    ''' <summary>
    ''' Disposing a child removes it from the panel's Controls, so Count drops on each pass and the
    ''' loop always disposes index 0 until the panel is empty; layout is suspended so the panel is
    ''' laid out once afterward instead of after every removal.
    ''' </summary>
    Private Sub ClearThumbs()
        If FlowLayoutPanel1.InvokeRequired Then
            Dim d As New ClearThumbsCallback(AddressOf ClearThumbs)
            Me.Invoke(d, New Object() {})
        Else
            If FlowLayoutPanel1.Controls.Count > 0 Then
                FlowLayoutPanel1.SuspendLayout()
                Me.SuspendLayout()
                While FlowLayoutPanel1.Controls.Count > 0
                    FlowLayoutPanel1.Controls(0).Dispose()
                End While
                FlowLayoutPanel1.ResumeLayout(False)
                Me.ResumeLayout(False)
                Me.PerformLayout()
                GC.Collect()
            End If
        End If
    End Sub

    Public Delegate Sub ClearThumbsCallback()

    ''' <summary>
    ''' Looks up the folder, then the photo in the catalog and returns tooltip text, setting
    ''' intPhotoID to the photo's ID or -1. With a description and events A and B the text is two
    ''' newlines, "Description: d", a newline, then "Events: A, B"; without a description the first
    ''' section found adds its own blank line. Each section's last ", " is cut off by Mid. If the
    ''' folder or photo is not found, an empty string is returned.
    ''' </summary>
    Private Function GetPhotoData( _
        ByVal strFolder As String, _
        ByVal strFileName As String, _
        ByRef intPhotoID As Integer) As String

        'Get Photo ID based on folder name and file name so that we can get other data
        Dim strData As String

        Dim dtPhotoInfo As PhotoShieldDataSet = New PhotoShieldDataSet
        Dim FolderTable As PhotoShieldDataSet.FolderDataTable

        Dim intFolderID As Integer
        Dim intPhotoCt As Integer
        Dim FolderRow As PhotoShieldDataSet.FolderRow
        Dim PhotoRow As PhotoShieldDataSet.PhotoRow

        Dim EventRow As PhotoShieldDataSet.EventsByPhotoRow
        Dim KeywordRow As PhotoShieldDataSet.KeywordsByPhotoRow
        Dim PeopleRow As PhotoShieldDataSet.PeopleByPhotoRow
        Dim PlaceRow As PhotoShieldDataSet.PlacesByPhotoRow

        '------------
        'First get the Folder ID
        If strFolder.EndsWith("\") Then strFolder = strFolder.TrimEnd("\"c)
        intFolderID = -1

        Dim fdaFolder As New PhotoShieldDataSetTableAdapters.FolderTableAdapter
        fdaFolder.ClearBeforeFill = True
        FolderTable = fdaFolder.GetDataByFolderName(CCatalog.FolderName(strFolder))

        ' When several rows match, the last one's ID is kept; no rows leave -1 and skip every
        ' later query.
        For Each FolderRow In FolderTable
            intFolderID = FolderRow.FolderID
        Next
        '----------------

        intPhotoID = -1
        strData = ""

        If intFolderID > -1 Then
            'Then get the Photo ID...
            intPhotoCt = -1
            Dim strDescription As String = ""

            Dim photoAdapter As New PhotoShieldDataSetTableAdapters.PhotoTableAdapter
            photoAdapter.ClearBeforeFill = True
            Dim PhotoTable As PhotoShieldDataSet.PhotoDataTable = photoAdapter.GetDataByFolderAndPhoto(intFolderID, strFileName)

            ' As with folders, the last matching photo row decides both the ID and the
            ' description.
            For Each PhotoRow In PhotoTable
                intPhotoCt = PhotoRow.PhotoID
                If Not PhotoRow.IsDescriptionNull Then
                    strDescription = PhotoRow.Description
                End If
            Next
            '--------------------

            'Fetch the other associations
            If intPhotoCt <> -1 Then

                'photoid
                intPhotoID = intPhotoCt

                'descrip
                If strDescription.Length > 0 Then
                    strData = vbNewLine & vbNewLine & "Description: " & strDescription
                End If

                'events
                Dim eventsAdapter As New PhotoShieldDataSetTableAdapters.EventsByPhotoTableAdapter
                eventsAdapter.ClearBeforeFill = True
                Dim Eventtable As PhotoShieldDataSet.EventsByPhotoDataTable = eventsAdapter.GetDataEventsByPhotoID(intPhotoCt)

                If Eventtable.Rows.Count > 0 Then
                    If strData.Length = 0 Then
                        strData &= vbNewLine
                    End If
                    strData &= vbNewLine & "Events: "
                    For Each EventRow In Eventtable
                        strData &= EventRow.EventName & ", "
                    Next
                    strData = Mid(strData, 1, Len(strData) - 2)
                End If

                'people
                Dim peopleAdapter As New PhotoShieldDataSetTableAdapters.PeopleByPhotoTableAdapter
                peopleAdapter.ClearBeforeFill = True
                Dim Peopletable As PhotoShieldDataSet.PeopleByPhotoDataTable = peopleAdapter.GetDataPeopleByPhotoID(intPhotoCt)

                If Peopletable.Rows.Count > 0 Then
                    If strData.Length = 0 Then
                        strData &= vbNewLine
                    End If
                    strData &= vbNewLine & "People: "
                    For Each PeopleRow In Peopletable
                        strData &= PeopleRow.PersonName & ", "
                    Next
                    strData = Mid(strData, 1, Len(strData) - 2)
                End If

                'places
                Dim placesAdapter As New PhotoShieldDataSetTableAdapters.PlacesByPhotoTableAdapter
                placesAdapter.ClearBeforeFill = True
                Dim Placetable As PhotoShieldDataSet.PlacesByPhotoDataTable = placesAdapter.GetDataPlacesByPhotoID(intPhotoCt)

                If Placetable.Rows.Count > 0 Then
                    If strData.Length = 0 Then
                        strData &= vbNewLine
                    End If
                    strData &= vbNewLine & "Places: "
                    For Each PlaceRow In Placetable
                        strData &= PlaceRow.PlaceName & ", "
                    Next
                    strData = Mid(strData, 1, Len(strData) - 2)
                End If

                'keywords
                Dim kwAdapter As New PhotoShieldDataSetTableAdapters.KeywordsByPhotoTableAdapter
                kwAdapter.ClearBeforeFill = True
                Dim Keywordtable As PhotoShieldDataSet.KeywordsByPhotoDataTable = kwAdapter.GetDataKeywordsByPhotoID(intPhotoCt)

                If Keywordtable.Rows.Count > 0 Then
                    If strData.Length = 0 Then
                        strData &= vbNewLine
                    End If
                    strData &= vbNewLine & "Keywords: "
                    For Each KeywordRow In Keywordtable
                        strData &= KeywordRow.KeywordName & ", "
                    Next
                    strData = Mid(strData, 1, Len(strData) - 2)
                End If
            End If
        End If

        Return strData
    End Function

    ''' <summary>
    ''' Loads the file into AxLEAD1 and returns a blank line followed by size, resolution, color
    ''' depth and each enabled comment, one per line; On Error Resume Next lets any later failing
    ''' statement be skipped while the rest still runs.
    ''' </summary>
    Private Function GetPhotoInfo(ByVal strFileName As String) As String
        'Show:
        'Image size
        'Image HW data
        'Exif data
        Dim i, j As Integer
        Dim strBuffer As String = Nothing
        Dim vCommentContent As Object = Nothing
        Dim s As String


        ' Entry i of this setting turns comment number i on when its Val is not 0, so the
        ' collection is read at positions 0 through 244.
        Dim exifProperties As System.Collections.Specialized.StringCollection = My.Settings.ExifProperties

        On Error Resume Next

        'Load specified Image file
        Me.AxLEAD1.Load(strFileName, 0, 0, 1)
        ' A file the control cannot load has no details of its own to show.
        If Err.Number Then Return Nothing

        ' strBuffer starts as Nothing, and concatenation treats it as empty, so the result begins
        ' with two newlines.
        strBuffer &= vbNewLine & vbNewLine
        'Dimensions in pixels
        strBuffer = strBuffer & "Dimensions: " & CStr(Me.AxLEAD1.BitmapWidth) & " x " & CStr(Me.AxLEAD1.BitmapHeight) & vbNewLine
        'Dimensions in terms of resolution
        strBuffer = strBuffer & "Resolution: " & CStr(CInt(Me.AxLEAD1.BitmapXRes)) & " x " & CStr(CInt(Me.AxLEAD1.BitmapYRes)) & vbNewLine
        'Color Depth
        strBuffer = strBuffer & "Color depth: " & CStr(CInt(Me.AxLEAD1.BitmapBits)) & vbNewLine


        'Read Exif Comments
        For i = 0 To 244
            If Not Val(exifProperties(i)) = 0 Then
                vCommentContent = Me.AxLEAD1.ReadComment(strFileName, 1, CShort(i))
                ' Empty and null values add nothing; integer and long values are printed as they
                ' come.
                Select Case VarType(vCommentContent)
                    Case vbEmpty
                    Case vbNull
                    Case vbInteger
                        strBuffer &= arrComments(i, 0) & ": " & CStr(vCommentContent) & vbNewLine
                    Case vbLong
                        strBuffer &= arrComments(i, 0) & ": " & CStr(vCommentContent) & vbNewLine
                    Case vbString
                        ' Flag 1 rows go through ConvertDate and are shown as abbreviated month,
                        ' day, year and 12-hour time with AM/PM; other strings are skipped when
                        ' only blanks.
                        If arrComments(i, 1) = 1 Then
                            s = Format(ConvertDate(vCommentContent), "MMM d, yyyy h:mm:ss tt")
                            strBuffer &= arrComments(i, 0) & ": " & s & vbNewLine
                        Else
                            If Len(Trim(vCommentContent)) <> 0 Then
                                strBuffer = strBuffer & arrComments(i, 0) & ": " & vCommentContent & vbNewLine
                            End If
                        End If
                    ' Only bytes from 32 to 255 are kept, so the bytes 65, 0, 66 become "AB"; an
                    ' array with no such bytes adds no line.
                    Case vbArray + vbByte
                        s = Nothing
                        For j = 0 To UBound(vCommentContent)
                            If vCommentContent(j) > 31 And vCommentContent(j) < 256 Then
                                s &= Chr(vCommentContent(j))
                            End If
                        Next
                        If Len(s) <> 0 Then
                            strBuffer &= arrComments(i, 0) & ": " & s & vbNewLine
                        End If
                    Case vbArray + vbLong
                        s = Nothing
                        ' Only rows flagged 4 or 5 print a long array, as first element over
                        ' second, so {1, 250} prints "1/250"; other rows print nothing.
                        If arrComments(i, 1) = 4 Or arrComments(i, 1) = 5 Then
                            strBuffer &= arrComments(i, 0) & ": " & vCommentContent(0) & "/" & vCommentContent(1) & vbNewLine
                        End If
                End Select
            End If
        Next

        ' Cuts the final two characters, the last line's newline, so the text ends on its last
        ' value.
        If Len(strBuffer) > 0 Then
            strBuffer = Mid(strBuffer, 1, Len(strBuffer) - 2)
        End If

        Return strBuffer

    End Function

    ''' <summary>
    ''' Gives labels only to the listed comment numbers; every other row keeps a Nothing label and
    ''' flag 0.
    ''' </summary>
    Private Sub InitExif()
        Dim i, iLen As Integer
        For i = 0 To 244
            arrComments(i, 1) = 0
        Next
        arrComments(0, 0) = "Artist"
        arrComments(1, 0) = "Copyright"
        arrComments(2, 0) = "Date time"
        arrComments(3, 0) = "Description"
        arrComments(4, 0) = "Host"
        arrComments(5, 0) = "Make"
        arrComments(6, 0) = "Model"
        arrComments(7, 0) = "Doc name"
        arrComments(8, 0) = "Page name"
        arrComments(9, 0) = "Software"
        arrComments(21, 0) = "Exif version"
        arrComments(38, 0) = "Time ext"
        arrComments(22, 0) = "Orig date"
        arrComments(39, 0) = "Orig date ext"
        arrComments(23, 0) = "Dig date"
        arrComments(40, 0) = "Dig date ext"
        arrComments(24, 0) = "Shutter"
        arrComments(25, 0) = "Aperture"
        arrComments(26, 0) = "Brightness"
        arrComments(27, 0) = "Exposure"
        arrComments(28, 0) = "Max aperture"
        arrComments(29, 0) = "Subject dist"
        arrComments(30, 0) = "Metering"
        arrComments(31, 0) = "Light src"
        arrComments(32, 0) = "Flash"
        arrComments(33, 0) = "Focal len"
        arrComments(34, 0) = "Exp time"
        arrComments(35, 0) = "F stop"
        arrComments(36, 0) = "Maker note"
        arrComments(37, 0) = "User comment"
        arrComments(158, 0) = "FlashPix"
        arrComments(159, 0) = "Color space"
        arrComments(160, 0) = "Exp prgrm"
        arrComments(161, 0) = "Spect sens"
        arrComments(162, 0) = "ISO"
        arrComments(163, 0) = "Optoelect coef"
        arrComments(164, 0) = "Audio file"
        arrComments(165, 0) = "Flash energy"
        arrComments(166, 0) = "Spatial freq"
        arrComments(167, 0) = "Focal plane X res"
        arrComments(168, 0) = "Focal plane Y res"
        arrComments(169, 0) = "Subject loc"
        arrComments(170, 0) = "Exp ind"
        arrComments(171, 0) = "Sensing"
        arrComments(172, 0) = "File source"
        arrComments(173, 0) = "Scene type"
        arrComments(174, 0) = "CFA pat"
        arrComments(227, 0) = "Sub area"
        arrComments(228, 0) = "Cust rend"
        arrComments(229, 0) = "Exp mode"
        arrComments(230, 0) = "White bal"
        arrComments(231, 0) = "Dig zoom"
        arrComments(232, 0) = "Foc len 35"
        arrComments(233, 0) = "Scene capture"
        arrComments(234, 0) = "Gain"
        arrComments(235, 0) = "Contrast"
        arrComments(236, 0) = "Saturation"
        arrComments(237, 0) = "Sharpness"
        arrComments(239, 0) = "Sub dist rng"
        arrComments(240, 0) = "ID"

        ' These three rows hold strings that GetPhotoInfo converts with ConvertDate.
        arrComments(2, 1) = 1
        arrComments(22, 1) = 1
        arrComments(23, 1) = 1

        ' Rows flagged 4 or 5 print long-array values as a fraction; GetPhotoInfo tests no other
        ' flag value, so rows set to 2 or 6 are formatted like unflagged rows.
        arrComments(24, 1) = 4
        arrComments(25, 1) = 5
        arrComments(26, 1) = 4
        arrComments(27, 1) = 4
        arrComments(28, 1) = 5
        arrComments(29, 1) = 5
        arrComments(30, 1) = 2
        arrComments(31, 1) = 2
        arrComments(32, 1) = 2
        arrComments(33, 1) = 5
        arrComments(34, 1) = 5
        arrComments(35, 1) = 5

        arrComments(159, 1) = 2
        arrComments(160, 1) = 2
        arrComments(162, 1) = 2
        arrComments(165, 1) = 5
        arrComments(167, 1) = 2
        arrComments(168, 1) = 2
        arrComments(169, 1) = 2
        arrComments(170, 1) = 2
        arrComments(171, 1) = 2
        arrComments(172, 1) = 2

        arrComments(227, 1) = 6
        arrComments(228, 1) = 2
        arrComments(229, 1) = 2
        arrComments(230, 1) = 2
        arrComments(231, 1) = 5
        arrComments(232, 1) = 2
        arrComments(233, 1) = 2
        arrComments(234, 1) = 2
        arrComments(235, 1) = 2
        arrComments(236, 1) = 2
        arrComments(237, 1) = 2
        arrComments(239, 1) = 2

        Dim iMaxLen As Integer = 0

        'calculate the longest comment string
        For i = 0 To 244
            iLen = Len(arrComments(i, 0))
            If iLen > iMaxLen Then
                iMaxLen = iLen
            End If
        Next

    End Sub

    ''' <summary>
    ''' Both workers raise the same Progress event, so listeners see one percentage stream whichever
    ''' load is running.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        RaiseEvent Progress(e.ProgressPercentage)
    End Sub

    ''' <summary>
    ''' Runs whether the load finished, was cancelled or failed, so a pending Init is always started
    ''' or Done raised.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        StartNext()
    End Sub

    Private Sub BackgroundWorker2_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker2.ProgressChanged
        RaiseEvent Progress(e.ProgressPercentage)
    End Sub

    ''' <summary>
    ''' Same hand-off as the folder worker: start the pending load if one was asked for, otherwise
    ''' raise Done.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        StartNext()
    End Sub

End Class
