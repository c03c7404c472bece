''' <summary>
''' Builds a list of image files from a disk folder filtered by semicolon-separated masks, from an
''' array the caller passes in, or from a WIA device named after a leading "*". It then copies,
''' catalogs or deletes the files in that list. SetSourceFolder or SetSourceFilesArray must run
''' first, because they fill the list, the count, the WIA flag and the device name that the other
''' methods read. Each long operation raises CopyProgress for each item, calls Application.DoEvents,
''' and stops once the caller sets CancelCurrentAction, which each operation clears when it starts.
''' </summary>
Public Class CMedia
    Public Event CopyProgress(ByVal lngPercentCompleted As Integer)
    ''' <summary>
    ''' Set through CancelCurrentAction, typically from a UI handler that runs during the DoEvents
    ''' calls, and polled after each item.
    ''' </summary>
    Private m_bCancelCurrentAction As Boolean = False
    ''' <summary>
    ''' Always holds at least one element, and an empty list is a single empty string, which the
    ''' Len(m_strFiles(0)) = 0 checks detect.
    ''' </summary>
    Private m_strFiles() As String
    ''' <summary>
    ''' Number of collected entries, used as the divisor for progress percentages.
    ''' </summary>
    Private m_lngFileCnt As Integer
    ''' <summary>
    ''' True when the list holds WIA item names instead of file paths, which makes CopyFolder
    ''' transfer the files from the device.
    ''' </summary>
    Private m_bWIA As Boolean = False
    ''' <summary>
    ''' Keeps the latest file date seen, not the earliest. SetSourceFolder starts it afresh.
    ''' </summary>
    Private m_dtLatestFileDate As Date
    Private m_strWIASource As String

    Public WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal bState As Boolean)
            m_bCancelCurrentAction = bState
        End Set
    End Property

    ''' <summary>
    ''' For iSort, 1 sorts by time stamp and 2 by full path string, while any other value keeps the
    ''' enumeration order. Returns the number of entries.
    ''' </summary>
    Public Function SetSourceFolder(ByVal strSourceFolder As String, ByVal strMask As String, ByVal iSort As Integer) As Integer
        Dim intFiles As Integer = 0
        ' Runs parallel to m_strFiles so that Array.Sort(keys, items) can reorder the paths by
        ' date.
        Dim dtDate(0) As Date
        Dim oDeviceInfo, oDevice, item As Object
        Dim n As Integer
        Dim strFilename As String
        Dim strSourceFilepath As String
        Dim strMaskItem As String
        Dim oDeviceManager As Object

        ' Resetting to one empty element keeps the "empty" marker when nothing matches.
        ReDim m_strFiles(0)
        m_dtLatestFileDate = Nothing
        If Left(strSourceFolder, 1) <> "*" Then
            m_bWIA = False
            strSourceFilepath = strSourceFolder & "\"
            ' Each mask item is read with a one-based index n + 1, and a file that matches two
            ' masks is listed twice.
            For n = 0 To FieldCount(strMask, ";")
                strMaskItem = Trim(FieldRetrieve(strMask, ";", n + 1))
                strFilename = Dir(strSourceFilepath & strMaskItem)
                Do While Not strFilename = vbNullString
                    ' Files whose last nine characters, in upper case, equal PS_EDIT_EXTENSION are
                    ' skipped.
                    If UCase(Right(strFilename, 9)) <> PS_EDIT_EXTENSION Then
                        ReDim Preserve m_strFiles(intFiles)
                        m_strFiles(intFiles) = strSourceFilepath & strFilename
                        If iSort = 1 Then
                            ReDim Preserve dtDate(intFiles)
                            dtDate(intFiles) = FileDateTime(m_strFiles(intFiles))
                        End If
                        ' The reset value is Date.MinValue, so the first file always replaces it.
                        If FileDateTime(m_strFiles(intFiles)) > m_dtLatestFileDate Then
                            m_dtLatestFileDate = FileDateTime(m_strFiles(intFiles))
                        End If
                        intFiles = intFiles + 1
                    End If
                    ' Dir with no argument continues the enumeration started by the pattern above.
                    strFilename = Dir()
                Loop
            Next n
        Else
            m_bWIA = True
            m_strWIASource = strSourceFolder
            oDeviceManager = CreateObject("WIA.DeviceManager")
            ' Only the chosen device's items are listed, as CopyFolder copies only them.
            For Each oDeviceInfo In oDeviceManager.DeviceInfos
                oDevice = oDeviceInfo.Connect
                ' Devices whose Connect returns Nothing are skipped, and a device is chosen by
                ' comparing "*" plus its Name with the stored source.
                If Not oDevice Is Nothing AndAlso m_strWIASource = "*" & oDevice.Properties("Name").Value Then
                    For Each item In oDevice.Items
                        ReDim Preserve m_strFiles(intFiles)
                        m_strFiles(intFiles) = item.Properties("Item Name").Value
                        If iSort = 1 Then
                            ReDim Preserve dtDate(intFiles)
                            dtDate(intFiles) = item.Properties("Item Time Stamp").Value
                        End If
                        ' Only the date part is kept here, whereas the folder branch keeps the
                        ' full file time.
                        If item.Properties("Item Time Stamp").Value.Date > m_dtLatestFileDate Then
                            m_dtLatestFileDate = item.Properties("Item Time Stamp").Value.Date
                        End If
                        intFiles = intFiles + 1
                    Next item
                End If
            Next oDeviceInfo
        End If
        If iSort = 2 Then
            Array.Sort(m_strFiles)
        ElseIf iSort = 1 Then
            Array.Sort(dtDate, m_strFiles)
        End If
        m_lngFileCnt = intFiles
        Return m_lngFileCnt
    End Function

    ''' <summary>
    ''' Uses the caller's paths as they stand, drops entries with the edit suffix and applies the
    ''' same sort codes.
    ''' </summary>
    Public Function SetSourceFilesArray(ByVal Files() As String, ByVal iSort As Integer) As Integer
        Dim intFiles As Integer = 0
        Dim item As String
        Dim dtDate(0) As Date

        ReDim m_strFiles(0)
        m_bWIA = False
        For Each item In Files
            If UCase(Right(item, 9)) <> PS_EDIT_EXTENSION Then
                ReDim Preserve m_strFiles(intFiles)
                m_strFiles(intFiles) = item
                If iSort = 1 Then
                    ReDim Preserve dtDate(intFiles)
                    dtDate(intFiles) = FileDateTime(m_strFiles(intFiles))
                End If
                If FileDateTime(m_strFiles(intFiles)) > m_dtLatestFileDate Then
                    m_dtLatestFileDate = FileDateTime(m_strFiles(intFiles))
                End If
                intFiles = intFiles + 1
            End If
        Next
        If iSort = 2 Then
            Array.Sort(m_strFiles)
        ElseIf iSort = 1 Then
            Array.Sort(dtDate, m_strFiles)
        End If
        m_lngFileCnt = intFiles
        Return m_lngFileCnt
    End Function

    Public ReadOnly Property LatestFileDate() As Date
        Get
            Return m_dtLatestFileDate
        End Get
    End Property

    ''' <summary>
    ''' Returns False when the list is empty or the caller cancels, and True once every item is
    ''' processed.
    ''' </summary>
    Public Function CopyFolder(ByVal strDestFolder As String) As Boolean
        Dim n As Integer
        Dim strShortFilename As String
        Dim oDeviceInfo, item, oDevice, objImageFile, oDeviceManager As Object
        Dim lngFiles As Integer

        m_bCancelCurrentAction = False
        If Len(m_strFiles(0)) = 0 Then Return False
        ' MkDir errors, such as a folder that already exists, are ignored so that copying can
        ' still go ahead.
        On Error Resume Next
        MkDir(strDestFolder)
        On Error GoTo 0
        If m_bWIA Then
            oDeviceManager = CreateObject("WIA.DeviceManager")
            lngFiles = 0
            For Each oDeviceInfo In oDeviceManager.DeviceInfos
                oDevice = oDeviceInfo.Connect
                If Not oDevice Is Nothing Then
                    If m_strWIASource = "*" & oDevice.Properties("Name").Value Then
                        ' The device's items are enumerated again here instead of read from
                        ' m_strFiles, so whatever the device holds now is copied.
                        For Each item In oDevice.Items
                            objImageFile = item.Transfer
                            If Not objImageFile Is Nothing Then
                                objImageFile.SaveFile(strDestFolder & "\" & item.Properties("Item Name").Value)
                            End If
                            ' Progress is computed before the counter advances, so four files
                            ' report 0, 25, 50 and 75 percent.
                            RaiseEvent CopyProgress(CInt((lngFiles / m_lngFileCnt) * 100))
                            Application.DoEvents()
                            lngFiles = lngFiles + 1

                            If m_bCancelCurrentAction Then Return False

                        Next item
                    End If
                End If
            Next oDeviceInfo
        Else
            For n = 0 To UBound(m_strFiles)
                strShortFilename = GetOnlyFilename(m_strFiles(n))
                ' Only the file name part is kept at the destination.
                FileCopy(m_strFiles(n), strDestFolder & "\" & strShortFilename)
                RaiseEvent CopyProgress(CInt((n / m_lngFileCnt) * 100))
                Application.DoEvents()
                If m_bCancelCurrentAction Then Return False
            Next n
        End If
        Return True
    End Function

    ''' <summary>
    ''' Replaces the current list with the destination folder's files, unsorted, then records each
    ''' one in the catalog under that folder's ID.
    ''' </summary>
    Public Function UpdateCatalog(ByVal strDestFolder As String, ByVal strMask As String) As Boolean
        Dim n As Integer
        Dim strShortFilename As String
        Dim Catalog As CCatalog

        m_bCancelCurrentAction = False
        SetSourceFolder(strDestFolder, strMask, 0)
        If Len(m_strFiles(0)) = 0 Then Return False
        Catalog = New CCatalog
        ' Stays in force for the rest of the method, so a failing CreateFolder, GetFolderID or
        ' CreatePhoto does not stop the loop.
        On Error Resume Next
        Catalog.CreateFolder(strDestFolder)
        Dim lngFolderID As Integer = Catalog.GetFolderID(strDestFolder)
        For n = 0 To UBound(m_strFiles)
            strShortFilename = GetOnlyFilename(m_strFiles(n))
            Catalog.CreatePhoto(lngFolderID, strShortFilename, FileDateTime(m_strFiles(n)))
            RaiseEvent CopyProgress(CInt((n / m_lngFileCnt) * 100))
            Application.DoEvents()
            If m_bCancelCurrentAction Then Return False
        Next n
        Return True
    End Function

    ''' <summary>
    ''' Kill errors are ignored, so the result is False only for an empty list or a cancel.
    ''' </summary>
    Public Function DeleteFiles() As Boolean
        Dim n As Integer

        On Error Resume Next
        m_bCancelCurrentAction = False
        If Len(m_strFiles(0)) = 0 Then Return False
        For n = 0 To UBound(m_strFiles)
            Kill(m_strFiles(n))
            RaiseEvent CopyProgress(CInt((n / m_lngFileCnt) * 100))
            Application.DoEvents()
            If m_bCancelCurrentAction Then Exit For
        Next n
        Return Not (m_bCancelCurrentAction)
    End Function

    ''' <summary>
    ''' On Error Resume Next makes an out-of-range index return Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property Files(ByVal Index As Integer) As String
        Get
            On Error Resume Next
            Files = m_strFiles(Index)
        End Get
    End Property

    Public ReadOnly Property FileCnt() As Integer
        Get
            Return m_lngFileCnt
        End Get
    End Property
End Class
