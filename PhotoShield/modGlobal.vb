''' <summary>
''' Shared helpers and global state for the application: a severity-filtered debug log, readable
''' file sizes, delimiter-based string field functions, path splitting, and quoting of values for
''' Jet SQL. FieldReplace is built from FieldCount and FieldRetrieve, and Quotes uses FieldReplace
''' to double single quotes. WriteLog depends on gLoggingLevel, which starts at zero, so only
''' severities of zero or below are written until that global is raised.
''' </summary>
Module modGlobal
    Public gInitComplete As Boolean

    Public Const APP_TITLE As String = "PhotoShield"
    Public APP_PATH As String
    Public Const PS_EDIT_EXTENSION As String = "__PS.JPEG"
    Public Const QUERY_FOLDER As String = "(Photos from the last find)"


    Public gLoggingLevel As Integer
    Public gAutoStart As Boolean
    Public bEval As Boolean
	Public strSerialNumber As String
    Public gDevModeThumb() As Byte

    Public RasterKrnDlg As LTRASTERDLGKRNLib_D.LEADRasterDlgKrn_D

    Public Sub WriteLog(ByVal Severity As Integer, ByVal strLogString As String)

        ' A message is written only when its Severity is no higher than gLoggingLevel. A Severity
        ' of -1 writes a session header instead of a message, so headers appear whenever the level
        ' is -1 or more.
        If gLoggingLevel < Severity Then Return

        On Error GoTo WriteErr
        Dim FileNumber As Integer
        FileNumber = FreeFile()
        FileOpen(FileNumber, "C:\PhotoShieldLog.txt", OpenMode.Append, OpenAccess.Write)
        If Severity = -1 Then
            PrintLine(FileNumber, vbCrLf & "--------------------------------------------------------------------------------")
            PrintLine(FileNumber, "PhotoShield (" & My.Application.Info.Version.ToString() & ") Debug Log File - " & Format(Now, "MM/dd/yyyy hh:mm:ss"))
            PrintLine(FileNumber, "--------------------------------------------------------------------------------" & vbCrLf)
        Else
            PrintLine(FileNumber, Format(Now, "MM/dd/yyyy hh:mm:ss") & vbTab & CStr(Severity) & vbTab & strLogString)
        End If

' Normal flow also falls through to this label, so the file is closed on every path through the
' routine.
WriteErr:
        FileClose(FileNumber)
    End Sub

    Public Function FormatFileSize(ByVal lngFileSize As Single) As String

        ' The thresholds are multiples of 1000 × 1024. For example, 2,048,000 bytes divided by
        ' 1,024,000 gives "2.00 MB". Exactly 1024 fails the strict > test and shows as "1024 B".
        If lngFileSize > 1024000000 Then
            Return (Format(lngFileSize / 1024000000, "#,##0.00") + " GB")
        ElseIf lngFileSize > 1024000 Then
            Return (Format(lngFileSize / 1024000, "#,##0.00") + " MB")
        ElseIf lngFileSize > 1024 Then
            Return (Format(lngFileSize / 1024, "0.00") + " KB")
        Else
            Return (lngFileSize & " B")
        End If
    End Function

    Public Function FieldCount(ByVal strIn As String, ByVal token As String) As Integer

        If Len(strIn) = 0 Or Len(token) = 0 Then
            Return 0
        End If

        Dim strWork As String
        Dim ctr As Integer
        Dim Pos As Integer
        Dim TokenLen As Integer

        strWork = strIn
        ctr = 0
        TokenLen = Len(token)
        ' The search is case-sensitive. It returns 0 for empty input or an empty token, so "a,b,c"
        ' with "," counts 2.
        Pos = InStr(strWork, token, CompareMethod.Binary)

        While Pos > 0
            ctr = ctr + 1
            ' Cutting the string just past the match makes the counts non-overlapping, so "aaa"
            ' with "aa" counts 1.
            strWork = Mid(strWork, Pos + TokenLen)
            Pos = InStr(strWork, token, CompareMethod.Binary)
        End While

        Return ctr

    End Function

    Public Function FieldRetrieve(ByVal strIn As String, ByVal token As String, ByVal Occurrence As Integer) As String

        If Len(strIn) = 0 Or Len(token) = 0 Or Occurrence <= 0 Then
            Return Nothing
        End If

        Dim i As Integer
        Dim startps As Integer
        Dim TokenPos As Integer
        Dim Pos As Integer
        Dim Retval As String

        startps = 0
        Pos = 0

        ' Fields are 1-based. The loop walks to the delimiter before the wanted field. If too few
        ' delimiters exist, startps ends at 0 and Retval is never set, so the function returns
        ' Nothing.
        For i = 1 To Occurrence - 1
            TokenPos = InStr(startps + 1, strIn, token, CompareMethod.Binary)
            ' if a delim is not found, stop
            startps = TokenPos
            If TokenPos = 0 Then Exit For
        Next

        ' if not found, and doesn't want 1st 
        ' then return an empty string 
        If startps > 0 Or Occurrence = 1 Then

            startps = startps + 1
            Pos = InStr(startps, strIn, token, CompareMethod.Binary)
            ' Tracing "a,b,c" with Occurrence 2: the loop sets startps to 2, this block moves it
            ' to 3, and Pos finds 4. Mid(3, 1) then gives "b". For Occurrence 3, Pos is 0 and
            ' Mid(5) gives "c".
            If Occurrence > 1 Then startps = startps + Len(token) - 1

            If Pos = 0 Then
                Retval = Mid(strIn, startps)
            Else : Retval = Mid(strIn, startps, Pos - startps)
            End If
        End If

        Return Retval

    End Function

    Public Function FieldReplace(ByVal strIn As String, ByVal strFind As String, ByVal strReplace As String) As String

        If Len(strIn) = 0 Or Len(strFind) = 0 Then
            Return Nothing
        End If

        Dim Occurrence As Integer
        Dim NumFields As Integer
        Dim strTemp As String

        strTemp = Nothing

        NumFields = FieldCount(strIn, strFind)

        If NumFields > 0 Then

            ' Each field is appended followed by strReplace, and the field after the last
            ' delimiter is appended once. For example, "it's" with "'" and "''" becomes "it''s".
            ' Input with no match is returned unchanged.
            For Occurrence = 1 To NumFields

                strTemp = strTemp & FieldRetrieve(strIn, strFind, Occurrence) & strReplace

                If Occurrence = NumFields Then
                    strTemp = strTemp & FieldRetrieve(strIn, strFind, Occurrence + 1)
                End If

            Next

        Else : strTemp = strIn
        End If

        Return strTemp

    End Function

    Public Function GetOnlyFilename(ByVal strFullFilename As String) As String

        Dim Index As Integer

        Index = Len(strFullFilename)

        ' Scans back to the last backslash and returns what follows it, so "C:\a\b.jpg" gives
        ' "b.jpg". With no backslash, the whole string is returned.
        While Index >= 1
            If Mid(strFullFilename, Index, 1) = "\" Then Exit While
            Index = Index - 1
        End While

        Return (Mid(strFullFilename, Index + 1))

    End Function

    Public Function GetOnlyFoldername(ByVal strFullFilename As String) As String

        Dim Index As Integer

        Index = Len(strFullFilename)

        ' Returns the text up to and including the last backslash, so "C:\a\b.jpg" gives "C:\a\".
        ' With no backslash, the result is empty.
        While Index >= 1
            If Mid(strFullFilename, Index, 1) = "\" Then Exit While
            Index = Index - 1
        End While

        Return Microsoft.VisualBasic.Left(strFullFilename, Index)

    End Function

    Public Function Min(ByVal i1 As Integer, ByVal i2 As Integer) As Integer
        If i1 <= i2 Then
            Return i1
        Else
            Return i2
        End If

    End Function

    Public Function Quotes(ByRef strSQL As String) As String
        ' If strSQL is empty, FieldReplace returns Nothing, and the concatenation yields ''.
        Return ("'" + FieldReplace(strSQL, "'", "''") + "'")
    End Function

    Public Function QuoteDate(ByRef dtDate As Date) As String
        ' The month name and the separators are the invariant culture's, which Jet reads in every
        ' locale. HH uses 24-hour time.
        Return ("#" + dtDate.ToString("MMMM dd yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) + "#")
    End Function

    Public Function ConvertDate(ByVal s As String) As Date
        ' Parse a date string of the form:
        ' yyyy-MM-dd hh:mm:ss
        ' where the date is in the form yyyy-MM-dd
        ' and the time is in the form hh:mm:ss
        ' Return the corresponding Date/Time value.
        Dim dt As Date, tm As Date

        ' Convert the date part.
        dt = DateSerial(CInt(Mid(s, 1, 4)), CInt(Mid(s, 6, 2)), _
                        CInt(Mid(s, 9, 2)))

        ' Convert the time part.  Add it to the converted date part.
        tm = DateAdd(DateInterval.Hour, CDbl(Mid(s, 12, 2)), dt)
        ' Each part is read from a fixed position: hour from 12, minute from 15, second from 18.
        ' The separators are never checked, so a value ending "13:05:09" adds 13 hours, 5 minutes
        ' and 9 seconds to the date.
        tm = DateAdd(DateInterval.Minute, CDbl(Mid(s, 15, 2)), tm)
        tm = DateAdd(DateInterval.Second, CDbl(Mid(s, 18, 2)), tm)

        Return tm
    End Function

End Module
