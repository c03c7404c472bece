' Builds a web gallery in a target folder. For each picture it writes a JPEG thumbnail and,
' depending on the chosen size, a resized or copied full picture. It then fills an HTML template
' into index.html. The template is split in three: the lines before a brace-wrapped cell line form
' the top, that line is the cell pattern repeated once per picture, and the rest is the bottom.
' WebProgress and the cancel flag let the caller follow and stop the picture pass.
Option Strict Off
Option Explicit On
Public Class CWeb

    ''' <summary>
    ''' Percent of the files processed so far, raised before each file.
    ''' </summary>
    Public Event WebProgress(ByVal lngPercentCompleted As Integer)

    Private m_bCancelCurrentAction As Boolean

    Public WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal Value As Boolean)
            m_bCancelCurrentAction = Value
        End Set
    End Property

    ''' <summary>
    ''' lngThumbIndex 0 to 4 picks the thumbnail size. lngFullIndex 0 means no full picture, 1 to 5
    ''' a resized one and 6 a copy. lngAcrossIndex + 1 is the number of cells per row. The result is
    ''' False when cancelled.
    ''' </summary>
    Public Function DoWeb(ByRef strFiles() As String, ByVal strPath As String, ByVal lngThumbIndex As Integer, ByVal lngFullIndex As Integer, ByVal lngAcrossIndex As Integer) As Boolean

        Dim strThumbFiles() As String
        Dim strPictureFiles() As String
        Dim intFN As Integer
        Dim lngIndex As Integer
        Dim lngPicWidth As Integer
        Dim lngPicHeight As Integer
        Dim lngThumbWidth As Integer
        Dim lngThumbHeight As Integer
        Dim lngFullWidth As Integer
        Dim lngFullHeight As Integer
        Dim strTemplate As String
        Dim strItem As String
        Dim strCaption As String
        Dim strDateFormat As String
        Dim strPrevRowString As String
        Dim strElementName As String
        Dim strThemeFile As String
        Dim lngAcross As Integer
        Dim strTemp As String
        Dim strBottom As String
        Dim strTableTemplate As String
        Dim strCellTemplate As String
        Dim strTableContents As String
        Dim clsGraphics As CGraphics

        m_bCancelCurrentAction = False
        ' An index outside 0 to 4 leaves the thumbnail size at 0 by 0.
        Select Case lngThumbIndex
            Case 0
                lngThumbWidth = 60
                lngThumbHeight = 45
            Case 1
                lngThumbWidth = 80
                lngThumbHeight = 60
            Case 2
                lngThumbWidth = 120
                lngThumbHeight = 90
            Case 3
                lngThumbWidth = 160
                lngThumbHeight = 120
            Case 4
                lngThumbWidth = 320
                lngThumbHeight = 240
        End Select

        ' Indexes 0 and 6 leave these at zero, which does no harm because neither one resizes.
        Select Case lngFullIndex
            Case 1
                lngFullWidth = 160
                lngFullHeight = 120
            Case 2
                lngFullWidth = 320
                lngFullHeight = 240
            Case 3
                lngFullWidth = 640
                lngFullHeight = 480
            Case 4
                lngFullWidth = 800
                lngFullHeight = 600
            Case 5
                lngFullWidth = 1024
                lngFullHeight = 768
        End Select

        clsGraphics = New CGraphics


        Dim upper As Integer
        ' With bEval set, only the first file is processed.
        If bEval Then
            upper = 0
            MsgBox("The evaluation version of PhotoShield only allows you to use 1 picture for the Web. Please purchase the full version to enable this feature.", MsgBoxStyle.Information)
        Else
            upper = UBound(strFiles)
        End If


        ' ReDim to upper gives upper + 1 entries, one per processed file.
        ReDim strThumbFiles(upper)
        ReDim strPictureFiles(upper)

        strThemeFile = APP_PATH & "template.html"
        For lngIndex = 0 To upper
            ' Example: the third of 8 files reports CInt(3 / 8 * 100) = 38.
            RaiseEvent WebProgress(CInt((lngIndex + 1) / (UBound(strFiles) + 1) * 100))
            Application.DoEvents()
            If m_bCancelCurrentAction Then Exit For
            strTemp = GetOnlyFilename(strFiles(lngIndex))
            ' Example: "beach.jpg" gives "beach_thumb.jpg" and "beach_full.jpg"; only the last
            ' extension is replaced, so "a.1.jpg" and "a.2.jpg" keep names of their own.
            strThumbFiles(lngIndex) = IO.Path.GetFileNameWithoutExtension(strTemp) & "_thumb.jpg"
            ' Actual size keeps the source extension, because the file is copied rather than
            ' re-encoded.
            If lngFullIndex = 6 Then
                strPictureFiles(lngIndex) = IO.Path.GetFileNameWithoutExtension(strTemp) & "_full" & IO.Path.GetExtension(strTemp)
            ElseIf lngFullIndex Then
                strPictureFiles(lngIndex) = IO.Path.GetFileNameWithoutExtension(strTemp) & "_full.jpg"
            Else
                ' None: no full-size picture, the thumbnail links to itself.
                strPictureFiles(lngIndex) = strThumbFiles(lngIndex)
            End If

            strTemp = strFiles(lngIndex)
            ' If a file with the same base name and PS_EDIT_EXTENSION exists, it is the source for
            ' resizing.
            If Len(Dir(GetOnlyFoldername(strTemp) & FieldRetrieve(GetOnlyFilename(strTemp), ".", 1) & PS_EDIT_EXTENSION)) Then
                strTemp = GetOnlyFoldername(strTemp) & FieldRetrieve(GetOnlyFilename(strTemp), ".", 1) & PS_EDIT_EXTENSION
            End If
            ' Actual Size copies the original file as it is, not the "__PS.JPEG" variant.
            If lngFullIndex = 6 Then
                FileCopy(strFiles(lngIndex), strPath & "\" & strPictureFiles(lngIndex))
            ElseIf lngFullIndex Then
                Call clsGraphics.StretchToFile(strTemp, strPath & "\" & strPictureFiles(lngIndex), lngFullWidth, lngFullHeight)
            End If
            ' A thumbnail is always written, and with lngFullIndex 0 it is also the link target.
            Call clsGraphics.StretchToFile(strTemp, strPath & "\" & strThumbFiles(lngIndex), lngThumbWidth, lngThumbHeight)
        Next lngIndex

        strItem = vbNullString
        strTableContents = ""
        strBottom = ""
        strPrevRowString = ""
        strCellTemplate = ""

        intFN = FreeFile()
        ' Input reads one delimited field per call, and commas as well as line ends split fields.
        FileOpen(intFN, strThemeFile, OpenMode.Input, OpenAccess.Read)
        Do While Not EOF(intFN)
            ' This keeps the item read just before the cell line, the row-opening markup that
            ' starts each new row below.
            strPrevRowString = strItem
            Input(intFN, strItem)
            If UCase(Left(strItem, 4)) = "{<TD" Then
                ' Strips the outer braces, e.g. "{<TD>x</TD>}" gives "<TD>x</TD>"; the match on
                ' "{<TD" ignores case.
                strCellTemplate = Mid(strItem, 2, Len(strItem) - 2)
                Exit Do
            Else
                strTableContents = strTableContents & vbNewLine & strItem
            End If
        Loop
        ' Everything after the cell line becomes the bottom, which is appended after the last
        ' cell.
        Do While Not EOF(intFN)
            Input(intFN, strItem)
            strBottom = strBottom & vbNewLine & strItem
        Loop
        FileClose(intFN)

        ' The row-opening line is already part of strTableContents, since it was read before the
        ' cell line.
        strTableTemplate = strTableContents & vbNewLine
        lngAcross = 0
        For lngIndex = 0 To UBound(strThumbFiles)
            ' The actual thumbnail size is read back so the IMG width and height match the written
            ' file.
            clsGraphics.GetPictureSize(strPath & "\" & strThumbFiles(lngIndex), lngPicWidth, lngPicHeight)
            lngAcross = lngAcross + 1
            ' Example: lngAcrossIndex 2 allows 3 cells, so the 4th closes the row with "</TR>" and
            ' reopens it with the saved row markup.
            If lngAcross > lngAcrossIndex + 1 Then
                lngAcross = 1
                strTableTemplate = strTableTemplate & "</TR>" & vbNewLine & strPrevRowString & vbNewLine
            End If
            strTemplate = strCellTemplate
            strDateFormat = ""
            strCaption = ""
            strItem = ""
            strElementName = ""
            If Len(strCaption) Then
                strTemplate = FieldReplace(strTemplate, "{PhotoShieldImage}", "<A HREF=" & Chr(34) & strPictureFiles(lngIndex) & Chr(34) & "><IMG SRC=" & Chr(34) & strThumbFiles(lngIndex) & Chr(34) & " BORDER=0 WIDTH=" & lngPicWidth & " HEIGHT=" & lngPicHeight & " ALT=" & Chr(34) & strCaption & Chr(34) & "></A>")
            Else
                ' The ALT text is the source file name.
                strTemplate = FieldReplace(strTemplate, "{PhotoShieldImage}", "<A HREF=" & Chr(34) & strPictureFiles(lngIndex) & Chr(34) & "><IMG SRC=" & Chr(34) & strThumbFiles(lngIndex) & Chr(34) & " BORDER=0 WIDTH=" & lngPicWidth & " HEIGHT=" & lngPicHeight & " ALT=" & Chr(34) & GetOnlyFilename(strFiles(lngIndex)) & Chr(34) & "></A>")
            End If
            ' These fields are empty, so the date, description, people and events placeholders are
            ' removed from each cell.
            strTemplate = FieldReplace(strTemplate, "{PhotoShieldDate}", strDateFormat)
            strTemplate = FieldReplace(strTemplate, "{PhotoShieldDescription}", strCaption)
            strTemplate = FieldReplace(strTemplate, "{PhotoShieldPeople}", strItem)
            strTemplate = FieldReplace(strTemplate, "{PhotoShieldEvents}", strElementName)
            strTableTemplate = strTableTemplate & strTemplate & vbNewLine
        Next lngIndex

        strTableTemplate = strTableTemplate & strBottom

        intFN = FreeFile()
        ' Output mode creates or overwrites index.html in the target folder.
        FileOpen(intFN, strPath & "\index.html", OpenMode.Output, OpenAccess.Write)
        Print(intFN, strTableTemplate)
        FileClose(intFN)

        ' After a cancel, index.html is still written, but the result is False.
        Return Not m_bCancelCurrentAction
    End Function
End Class
