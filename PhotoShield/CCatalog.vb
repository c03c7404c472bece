''' <summary>
''' Each method creates its own table adapter and disposes it before returning.
''' </summary>
Public Class CCatalog

    ''' <summary>
    ''' The catalogue's name for a folder. Download names a folder with "\", a folder listing with
    ''' the system's separator; on Windows both are "\", elsewhere the name is kept with the system's.
    ''' </summary>
    Public Shared Function FolderName(ByVal strFolder As String) As String
        Return strFolder.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    Public Sub CreateFolder(ByVal strFolder As String)

        Dim tableadapter As New PhotoShieldDataSetTableAdapters.FolderTableAdapter()
        tableadapter.Insert(FolderName(strFolder), Nothing)
        tableadapter.Dispose()

    End Sub

    Public Function GetFolderID(ByVal strFolder As String) As Integer

        Dim tableadapter As New PhotoShieldDataSetTableAdapters.FolderTableAdapter()
        Dim tbl As New PhotoShieldDataSet.FolderDataTable
        tableadapter.Fill(tbl)
        Dim objFolder() As PhotoShieldDataSet.FolderRow
        ' Loads the whole Folder table for every lookup. If no row matches, objFolder(0) throws;
        ' if several match, the first one is used.
        objFolder = tbl.Select("FolderName = " & Quotes(FolderName(strFolder)))
        GetFolderID = CInt(objFolder(0)("FolderID"))
        tableadapter.Dispose()
        tbl.Dispose()

    End Function

    Public Sub CreatePhoto(ByVal iFolderID As Integer, ByVal strFileName As String, ByVal dtFileDate As DateTime)

        Dim Photoadapter As New PhotoShieldDataSetTableAdapters.PhotoTableAdapter()
        Photoadapter.Insert(iFolderID, strFileName, dtFileDate, Nothing)
        Photoadapter.Dispose()

    End Sub

End Class
