' Stand-in for the Jet 4.0 SQL dialect: rewrites the Jet-only parts of the SQL that PhotoShield
' sends into SQLite SQL with the same meaning:
'   DISTINCTROW                   -> DISTINCT (the program's select lists hold the Photo key)
'   [Folder.FolderName]           -> [Folder].[FolderName] (Jet reads a dotted bracket name so)
'   'x' + y, x + 'y'              -> 'x' || y, x || 'y' (Jet's + joins strings)
'   #1/2/2006 12:00:00 AM#        -> '2006-01-02 00:00:00' (the text form Mono.Data.Sqlite
'                                    stores dates in, so comparisons with FileDate keep order)
' String literals pass through untouched. Everything else SQLite reads as Jet does.
Option Strict On
Option Explicit On

Imports System
Imports System.Globalization
Imports System.Text

Namespace OleDb

    Friend Module JetSql

        Friend Function ToSqlite(ByVal strSql As String) As String

            Dim sb As New StringBuilder(strSql.Length + 16)
            Dim i, j As Integer
            Dim bAfterString As Boolean   ' the last token written was a string literal

            i = 0
            Do While i < strSql.Length
                Dim c As Char = strSql(i)
                If c = "'"c Then
                    ' A string literal; '' inside it is a quote.
                    j = i + 1
                    Do While j < strSql.Length
                        If strSql(j) = "'"c Then
                            If j + 1 < strSql.Length AndAlso strSql(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    sb.Append(strSql, i, Math.Min(j + 1, strSql.Length) - i)
                    bAfterString = True
                    i = j + 1
                    Continue Do
                End If

                If Char.IsWhiteSpace(c) Then
                    sb.Append(c)
                    i += 1
                    Continue Do
                End If

                If c = "["c Then
                    j = strSql.IndexOf("]"c, i)
                    If j < 0 Then j = strSql.Length - 1
                    sb.Append("[").Append(strSql.Substring(i + 1, j - i - 1).Replace(".", "].[")).Append("]")
                    i = j + 1
                ElseIf c = "#"c Then
                    j = strSql.IndexOf("#"c, i + 1)
                    If j < 0 Then Throw New FormatException("Unterminated date literal in: " & strSql)
                    sb.Append("'").Append(JetDate(strSql.Substring(i + 1, j - i - 1)).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture)).Append("'")
                    i = j + 1
                ElseIf c = "+"c Then
                    j = i + 1
                    Do While j < strSql.Length AndAlso Char.IsWhiteSpace(strSql(j))
                        j += 1
                    Loop
                    If bAfterString OrElse (j < strSql.Length AndAlso strSql(j) = "'"c) Then sb.Append("||") Else sb.Append(c)
                    i += 1
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    j = i
                    Do While j < strSql.Length AndAlso (Char.IsLetterOrDigit(strSql(j)) OrElse strSql(j) = "_"c)
                        j += 1
                    Loop
                    Dim strWord As String = strSql.Substring(i, j - i)
                    If String.Equals(strWord, "DISTINCTROW", StringComparison.OrdinalIgnoreCase) Then strWord = "DISTINCT"
                    sb.Append(strWord)
                    i = j
                Else
                    sb.Append(c)
                    i += 1
                End If
                bAfterString = False
            Loop

            Return sb.ToString

        End Function

        ''' <summary>
        ''' Reads a Jet date literal. Jet reads slashed dates month first (day first when that is no
        ''' date) whatever the locale; other forms are read in the current culture, then the
        ''' invariant one.
        ''' </summary>
        Private ReadOnly DayFirst() As String = {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "d/M/yyyy h:mm tt", "d/M/yyyy h:mm:ss tt"}

        Private Function JetDate(ByVal strDate As String) As Date

            Dim d As Date
            Dim styles As DateTimeStyles = DateTimeStyles.AllowWhiteSpaces

            If strDate.Contains("/") Then
                If Date.TryParse(strDate, CultureInfo.InvariantCulture, styles, d) Then Return d
                If Date.TryParseExact(strDate, DayFirst, CultureInfo.InvariantCulture, styles, d) Then Return d
            Else
                If Date.TryParse(strDate, CultureInfo.CurrentCulture, styles, d) Then Return d
                If Date.TryParse(strDate, CultureInfo.InvariantCulture, styles, d) Then Return d
            End If
            Throw New FormatException("Syntax error in date in query expression '#" & strDate & "#'.")

        End Function

    End Module

End Namespace
