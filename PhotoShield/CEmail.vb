''' <summary>
''' Resizes or copies chosen pictures into a working folder, emails them through the SSPU library,
''' then deletes the copies. DoEmail sets the order: MakeEmailFiles records the path of each copy it
''' writes in arrEmailFiles, SendEmail attaches exactly those, and DeleteEmailFiles removes them
''' after a send or after preparation stops early. EmailProgress reports percentages during both
''' copying and deletion. CancelCurrentAction is read between pictures, while DoEvents lets the
''' interface run, and stops the copying. In evaluation mode only the first picture is made and
''' sent.
''' </summary>
Public Class CEmail

    Private Declare Function SSPUSendEmail Lib "SSPU.DLL" Alias "SendEmail" (ByVal hParentWnd As Integer, ByVal iRecipCnt As Integer, ByVal lpRecipNames As String, ByVal lpRecipAddrs As String, ByVal lpSubject As String, ByVal lpBody As String, ByVal iFileCount As Integer, ByVal lpFiles As String) As Integer
    Private Declare Function SSPULogon Lib "SSPU.DLL" Alias "Logon" (ByVal hParentWnd As Integer) As Integer
    Private Declare Function SSPULogoff Lib "SSPU.DLL" Alias "Logoff" (ByVal hParentWnd As Integer) As Integer
    Private Declare Function SSPUInit Lib "SSPU.DLL" Alias "Init" () As Integer
    Private Declare Function SSPUTerm Lib "SSPU.DLL" Alias "Term" () As Integer

    ''' <summary>
    ''' Status 0 is success and 1 is a user abort; an abort shows no message, but it still makes the
    ''' send report False.
    ''' </summary>
    Private Const SUCCESS_SUCCESS = 0
    Private Const MAPI_USER_ABORT = 1

    Public Event EmailProgress(ByVal lngPercentCompleted As Integer)

    Private arrEmailFiles() As String
    Private m_bCancelCurrentAction As Boolean
    ''' <summary>
    ''' Init is called at most once per instance, since nothing clears this flag.
    ''' </summary>
    Private bDLLInit As Boolean = False

    WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal Value As Boolean)
            m_bCancelCurrentAction = Value
        End Set
    End Property

    ''' <summary>
    ''' strPath is the folder for the copies, given without a trailing backslash because one is
    ''' added. Returns True only when the send reports success; a cancel returns False without
    ''' sending.
    ''' </summary>
    Public Function DoEmail(ByVal hwnd As Integer, ByRef strFiles() As String, ByVal strPath As String, ByVal strTo As String, ByVal strSubject As String, ByVal lngSize As Integer) As Boolean

        Dim blnSuccess As Boolean

        m_bCancelCurrentAction = False

        If MakeEmailFiles(strFiles, strPath, lngSize) Then

            blnSuccess = SendEmail(hwnd, strTo, strSubject)

        Else

            DeleteEmailFiles()

        End If

        DoEmail = blnSuccess

    End Function

    Private Function MakeEmailFiles(ByRef strFiles() As String, ByVal strPath As String, ByVal lngSize As Integer) As Boolean

        Dim blnSuccess As Boolean = True

        Dim lngWidth As Integer
        Dim lngHeight As Integer

        ' Values 0 to 4 pick a box from 160x120 up to 1024x768, and StretchToFile fits each
        ' picture inside it keeping its proportions; 5 copies the original file unchanged.
        Select Case lngSize
            Case 0
                lngWidth = 160
                lngHeight = 120
            Case 1
                lngWidth = 320
                lngHeight = 240
            Case 2
                lngWidth = 640
                lngHeight = 480
            Case 3
                lngWidth = 800
                lngHeight = 600
            Case 4
                lngWidth = 1024
                lngHeight = 768
        End Select

        Dim objGraphics As New CGraphics

        Dim ix As Integer
        Dim max As Integer

        If bEval Then
            max = 0
            MsgBox("The evaluation version of PhotoShield only allows you to send 1 email picture. Please purchase the full version to enable this feature.", MsgBoxStyle.Information)
        Else
            max = UBound(strFiles, 1)
        End If

        For ix = 0 To max

            ' Progress counts against all files, even in evaluation mode: with 4 files, ix 1
            ' reports 50, and the single evaluation picture stops at 25.
            RaiseEvent EmailProgress(CInt((ix + 1) / (UBound(strFiles, 1) + 1) * 100))
            System.Windows.Forms.Application.DoEvents()
            ' DoEvents lets a click set CancelCurrentAction before this check; copies made earlier
            ' stay listed, so they are still deleted.
            If m_bCancelCurrentAction Then
                blnSuccess = False
                Exit For
            End If

            ' The list grows only after the cancel check, so it names just the copies this loop
            ' makes.
            ReDim Preserve arrEmailFiles(ix)

            Dim curFile As String = GetOnlyFilename(strFiles(ix))
            ' Resized pictures are saved as JPEG, so "IMG_1.png" becomes "IMG_1.jpg"; originals
            ' copied at size 5 keep their extension.
            If lngSize <> 5 Then
                curFile = IO.Path.ChangeExtension(curFile, ".jpg")
            End If

            arrEmailFiles(ix) = strPath & "\" & curFile

            If lngSize = 5 Then

                FileCopy(strFiles(ix), arrEmailFiles(ix))

            Else

                Dim tmpFile As String
                tmpFile = strFiles(ix)

                ' When a file built from the picture's name and PS_EDIT_EXTENSION exists in the
                ' same folder, that edited version is resized instead of the original.
                If Len(Dir(GetOnlyFoldername(tmpFile) & FieldRetrieve(GetOnlyFilename(tmpFile), ".", 1) & PS_EDIT_EXTENSION, FileAttribute.Normal)) Then _
                    tmpFile = GetOnlyFoldername(tmpFile) & FieldRetrieve(GetOnlyFilename(tmpFile), ".", 1) & PS_EDIT_EXTENSION

                objGraphics.StretchToFile(tmpFile, arrEmailFiles(ix), lngWidth, lngHeight)

            End If

        Next ix

        Return blnSuccess

    End Function

    Private Function SendEmail(ByVal hwnd As Integer, ByVal strTo As String, ByVal strSubject As String) As Boolean

        Dim i As Integer

        Dim lngMax As Integer
        If bEval Then
            lngMax = 0
        Else
            lngMax = UBound(arrEmailFiles, 1)
        End If

        Dim strAddresses As String
        Dim strFiles As String

        Dim lngRecipient As Integer = FieldCount(strTo, ",")

        If Not bDLLInit Then
            SSPUInit()
            bDLLInit = True
        End If

        Dim NewLogonStatus As Integer
        NewLogonStatus = SSPULogon(hwnd)

        strAddresses = vbNullString

        ' The loop runs lngRecipient + 1 times, the same count passed as iRecipCnt; each address
        ' gets an "SMTP:" prefix and the addresses are joined by commas.
        For i = 0 To lngRecipient
            strAddresses = strAddresses & "SMTP:" & Trim(FieldRetrieve(strTo, ",", i + 1))
            If i < lngRecipient Then strAddresses = strAddresses & ","
        Next

        strTo = Trim(strTo)
        strTo = FieldReplace(strTo, " ", vbNullString)

        strFiles = vbNullString
        ' Attachments are joined by commas; in evaluation mode only the first is sent, matching
        ' the single copy MakeEmailFiles made.
        For i = 0 To lngMax
            strFiles = strFiles & arrEmailFiles(i)
            If i < lngMax Then strFiles = strFiles & ","
        Next

        Dim SendStatus As Integer
        SendStatus = SSPUSendEmail(hwnd, lngRecipient + 1, strTo, strAddresses, strSubject, " ", lngMax + 1, strFiles)

        If SendStatus <> SUCCESS_SUCCESS And _
            SendStatus <> MAPI_USER_ABORT Then

            MsgBox("An error occured while sending your email: " & SendStatus, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)

        End If

        SSPULogoff(hwnd)

        DeleteEmailFiles()

        SendEmail = (SendStatus = SUCCESS_SUCCESS)

    End Function

    Private Sub DeleteEmailFiles()
        Dim i As Integer

        If arrEmailFiles Is Nothing Then Exit Sub

        For i = 0 To UBound(arrEmailFiles, 1)
            Kill(arrEmailFiles(i))
            ' Deletion progress starts at 0, so 4 files report 0, 25, 50 and 75.
            RaiseEvent EmailProgress(CInt(i / (UBound(arrEmailFiles, 1) + 1) * 100))
            System.Windows.Forms.Application.DoEvents()
        Next
        ' The copies are gone, so a later run that stops early deletes only its own.
        arrEmailFiles = Nothing

    End Sub

End Class
