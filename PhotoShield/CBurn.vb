' Wraps a burner control passed in at construction and uses it to list devices, choose one,
' describe the loaded disc, and build and close a multi-session disc. GetBurners supplies device
' names in the index order that SelectBurner takes. GetMediaInfo, PrepareMedia and FinalizeDisk
' each follow the same steps: set the authorization, check that the medium is writable and ready,
' and lock it before reading or laying anything out. PrepareMedia imports any existing session,
' adds either a folder tree or the files given to SetFiles, and reports the outcome as a numeric
' code. FinalizeDisk burns a closing session over the imported contents.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Public Class CBurn

#Region "Private Variables"
    ''' <summary>
    ''' The burner control that every member drives; only the constructor assigns it.
    ''' </summary>
    Private m_MCDBurner As AxMCDBURNERCONLib.AxMCDBurner
    ''' <summary>
    ''' File paths from SetFiles, used only when PrepareMedia receives QUERY_FOLDER; the array is
    ''' the caller's own reference, not a copy, so the caller's later changes show up here.
    ''' </summary>
    Private m_Files() As String
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' With Option Strict Off the Object is converted to the control type at run time, so passing
    ''' any other kind of object throws an InvalidCastException on this assignment.
    ''' </summary>
    Public Sub New(ByRef m As Object)
        m_MCDBurner = m
    End Sub

    ''' <summary>
    ''' Fills strBurners with one name per device, in the index order that SelectBurner takes.
    ''' With no devices it returns False and leaves strBurners unchanged.
    ''' </summary>
    Public Function GetBurners(ByRef strBurners() As String) As Boolean
        If m_MCDBurner.DeviceCount <= 0 Then
            Return (False)
        Else
            ' ReDim Preserve sizes the array to exactly DeviceCount, dropping any extra old
            ' entries; the loop then overwrites every remaining entry.
            ReDim Preserve strBurners(m_MCDBurner.DeviceCount - 1)
            Dim i As Integer
            With m_MCDBurner
                For i = 0 To .DeviceCount - 1
                    strBurners(i) = .DeviceName(i)
                Next i
            End With
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Returns one of three plain error sentences, Nothing when the medium cannot be locked, or six
    ''' lines of disc details joined by vbNewLine with no break after the last; the medium is
    ''' unlocked again before the details are returned.
    ''' </summary>
    Public Function GetMediaInfo() As String

        Dim szInfo As String

        m_MCDBurner.AuthorizationName = "Sample Licensee"
        m_MCDBurner.AuthorizationKey = "<AUTHORIZATION_KEY>"
        'Ensure a valid disc is in the drive.

        If Not m_MCDBurner.DeviceIsBurner Then
            Return ("The selected device is not a burner.")
        End If
        If Not m_MCDBurner.Writable Then
            Return ("No media available, or the media is not writable.")
        End If
        If Not m_MCDBurner.TestUnitReady() Then
            Return ("The burner is not ready.")
        End If

        If m_MCDBurner.LockMedium() Then
            Dim szDiscIs As String
            ' Codes outside 0 to 9 leave Media Type blank.
            Select Case m_MCDBurner.DiscIs
                Case 0
                    szDiscIs = "Unknown"
                Case 1
                    szDiscIs = "CD-R"
                Case 2
                    szDiscIs = "CD-RW"
                Case 3
                    szDiscIs = "DDCD-R"
                Case 4
                    szDiscIs = "DDCD-RW"
                Case 5
                    szDiscIs = "DVD-RAM"
                Case 6
                    szDiscIs = "DVD-R"
                Case 7
                    szDiscIs = "DVD-RW"
                Case 8
                    szDiscIs = "DVD+R"
                Case 9
                    szDiscIs = "DVD+RW"
                Case Else
                    szDiscIs = ""
            End Select

            Dim szDeviceCan As String

            ' Codes 1 to 7 are read abilities and 11 to 17 are write abilities, the same write
            ' range that SelectBurner checks.
            If m_MCDBurner.DeviceCan(1) Then
                szDeviceCan = szDeviceCan & "Read CD-R, "
            End If
            If m_MCDBurner.DeviceCan(2) Then
                szDeviceCan = szDeviceCan & "Read CD-RW, "
            End If
            If m_MCDBurner.DeviceCan(3) Then
                szDeviceCan = szDeviceCan & "Read DVD-RAM, "
            End If
            If m_MCDBurner.DeviceCan(4) Then
                szDeviceCan = szDeviceCan & "Read DVD-R, "
            End If
            If m_MCDBurner.DeviceCan(5) Then
                szDeviceCan = szDeviceCan & "Read DVD-RW, "
            End If

            If m_MCDBurner.DeviceCan(6) Then
                szDeviceCan = szDeviceCan & "Read DVD+R, "
            End If

            If m_MCDBurner.DeviceCan(7) Then
                szDeviceCan = szDeviceCan & "Read DVD+RW, "
            End If

            If m_MCDBurner.DeviceCan(11) Then
                szDeviceCan = szDeviceCan & "Write CD-R, "
            End If
            If m_MCDBurner.DeviceCan(12) Then
                szDeviceCan = szDeviceCan & "Write CD-RW, "
            End If
            If m_MCDBurner.DeviceCan(13) Then
                szDeviceCan = szDeviceCan & "Write DVD-RAM, "
            End If
            If m_MCDBurner.DeviceCan(14) Then
                szDeviceCan = szDeviceCan & "Write DVD-R, "
            End If
            If m_MCDBurner.DeviceCan(15) Then
                szDeviceCan = szDeviceCan & "Write DVD-RW, "
            End If
            If m_MCDBurner.DeviceCan(16) Then
                szDeviceCan = szDeviceCan & "Write DVD+R, "
            End If
            If m_MCDBurner.DeviceCan(17) Then
                szDeviceCan = szDeviceCan & "Write DVD+RW, "
            End If

            ' Drops the trailing comma and space left by the last match, so "Read CD-R, Write
            ' CD-R, " becomes "Read CD-R, Write CD-R"; with no match the string stays empty.
            If VB.Len(szDeviceCan) Then szDeviceCan = VB.Left(szDeviceCan, VB.Len(szDeviceCan) - 2)

            ' Block counts become bytes at 2048 bytes per block, so 1000 free blocks give
            ' 2,048,000; a Single holds about seven significant digits, so large byte counts are
            ' rounded.
            Dim dblFreeBlocksOnDisc As Single = m_MCDBurner.FreeBlocksOnDisc
            dblFreeBlocksOnDisc = dblFreeBlocksOnDisc * 2048
            Dim dblTotalBlocksOnDisc As Single = m_MCDBurner.TotalBlocksOnDisc
            dblTotalBlocksOnDisc = dblTotalBlocksOnDisc * 2048
            szInfo = szInfo & "Label: " & m_MCDBurner.VolumeID & vbNewLine
            szInfo = szInfo & "Number of Sessions: " & m_MCDBurner.SessionsOnDisc & vbNewLine
            szInfo = szInfo & "Media Type: " & szDiscIs & vbNewLine
            szInfo = szInfo & "Device Capabilities: " & szDeviceCan & vbNewLine
            szInfo = szInfo & "Available Space: " & FormatFileSize(dblFreeBlocksOnDisc) & vbNewLine
            szInfo = szInfo & "Total Space: " & FormatFileSize(dblTotalBlocksOnDisc)

            m_MCDBurner.UnlockMedium()

        Else
            Return Nothing
        End If

        Return (szInfo)

    End Function

    ''' <summary>
    ''' Selects the device, then returns True only if it is a burner and reports at least one write
    ''' ability in codes 11 to 17; the device stays selected even when False is returned.
    ''' </summary>
    Public Function SelectBurner(ByVal index As Integer) As Boolean

        Dim i As Integer
        Dim blnCanWrite As Boolean

        m_MCDBurner.SelectDevice(index)

        blnCanWrite = False
        For i = 11 To 17
            If m_MCDBurner.DeviceCan(i) Then
                blnCanWrite = True
                Exit For
            End If
        Next

        If (m_MCDBurner.DeviceIsBurner = False) Or (blnCanWrite = False) Then
            Return (False)
        End If

        Return (True)
    End Function

    Public Sub SetFiles(ByVal f() As String)
        m_Files = f

    End Sub

    ''' <summary>
    ''' Returns -2 when the medium is not writable, -3 when the drive is not ready, -4 when the lock
    ''' fails, -5 in evaluation mode with sessions on the disc, -6 when the import fails, -7 when a
    ''' file insert fails, -8 when the folder cannot be made, -9 when the folder tree cannot be
    ''' added, and -1 when space is short. Falling through yields 0, the Function's default. Every
    ''' failure after the lock unlocks the medium, and success leaves it locked.
    ''' </summary>
    Public Function PrepareMedia(ByVal strFolder As String, _
        ByVal strLabel As String, ByVal strDestCatFindFolder As String) As Integer

        Dim lngImageSize As Integer = 0

        ' "D:\Photos\" becomes "D:\Photos" before the QUERY_FOLDER comparison and InsertDir see
        ' it.
        If Right(strFolder, 1) = "\" Then strFolder = Left(strFolder, Len(strFolder) - 1)

        m_MCDBurner.AuthorizationName = "Sample Licensee"
        m_MCDBurner.AuthorizationKey = "<AUTHORIZATION_KEY>"

        If Not m_MCDBurner.Writable Then
            Return (-2)
        End If

        If Not m_MCDBurner.TestUnitReady() Then
            Return (-3)
        End If

        If m_MCDBurner.LockMedium Then
            m_MCDBurner.ClearAll()

            'If there is an importable session, import it.
            If m_MCDBurner.SessionsOnDisc Then
                ' In evaluation mode a disc that already holds sessions is refused with -5 instead
                ' of being imported.
                If bEval Then
                    m_MCDBurner.UnlockMedium()
                    Return (-5)
                End If
                ' An ImportSession result of 0 counts as failure.
                If m_MCDBurner.ImportSession(0, "\") = 0 Then
                    m_MCDBurner.UnlockMedium()
                    Return (-6)
                End If
            End If

            ' QUERY_FOLDER in place of a folder marks a burn of find results. SetFiles must be
            ' called first.
            If strFolder = QUERY_FOLDER Then

                ' The found files go flat into one new folder, named strDestCatFindFolder, under
                ' the disc root.
                If m_MCDBurner.CreateDir("\", strDestCatFindFolder) Then

                    Dim i As Integer

                    For i = 0 To m_Files.Length - 1

                        If m_MCDBurner.InsertFile("\" & strDestCatFindFolder, m_Files(i)) = False Then
                            m_MCDBurner.UnlockMedium()
                            Return (-7)

                        End If
                    Next

                Else

                    m_MCDBurner.UnlockMedium()
                    Return (-8)

                End If

            Else

                If m_MCDBurner.InsertDir("\", strFolder, "*.*", True, True) = False Then
                    m_MCDBurner.UnlockMedium()
                    Return (-9)
                End If

            End If

            ' Prepare must run before ImageSize is read, because the space check needs the
            ' prepared image's size.
            m_MCDBurner.Prepare()

            lngImageSize = m_MCDBurner.ImageSize

            ' ImageSize is compared against FreeBlocksOnDisc with a margin of 500: an image of
            ' 10000 fails against 10400 free, since 10500 exceeds 10400.
            If lngImageSize + 500 > m_MCDBurner.FreeBlocksOnDisc Then
                m_MCDBurner.UnlockMedium()
                Return (-1)
            End If

            ' Joliet and the label are set only after the space check passes.
            m_MCDBurner.JolietFileSystem = True
            m_MCDBurner.VolumeID = strLabel

        Else
            Return (-4)
        End If
    End Function

    ''' <summary>
    ''' Burns a closing session that holds only the imported earlier contents, with FinalizeDisc
    ''' set. Failures show a message box, and the medium is unlocked after a failure that follows
    ''' the lock.
    ''' </summary>
    Public Sub FinalizeDisk(ByVal strLabel As String)

        m_MCDBurner.AuthorizationName = "Sample Licensee"
        m_MCDBurner.AuthorizationKey = "<AUTHORIZATION_KEY>"

        If Not m_MCDBurner.Writable Then
            MsgBox("The media in the selected drive is not writable or the drive does not contain any media yet, please insert media that is writable and select the device again.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not m_MCDBurner.TestUnitReady() Then
            MsgBox("The burner is not ready, please try again later.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not m_MCDBurner.LockMedium() Then
            MsgBox("Error locking the media, please try again later.", MsgBoxStyle.Information)
            Exit Sub
        End If
        m_MCDBurner.FinalizeDisc = True
        m_MCDBurner.ClearAll()

        ' Without the earlier contents the closing session would hide the files already burned.
        If m_MCDBurner.SessionsOnDisc Then
            If m_MCDBurner.ImportSession(0, "\") = 0 Then
                m_MCDBurner.UnlockMedium()
                MsgBox("Error importing sessions from the media, please try again later.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        m_MCDBurner.Prepare()

        m_MCDBurner.JolietFileSystem = True
        m_MCDBurner.VolumeID = strLabel

        If Not m_MCDBurner.Burn() Then
            MsgBox("Error burning!", MsgBoxStyle.Critical)
            m_MCDBurner.UnlockMedium()
        End If

    End Sub
#End Region

End Class
