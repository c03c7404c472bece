''' <summary>
''' Each method creates its own table adapter and disposes it before returning.
''' </summary>
Public Class CCatalog

    Public Sub CreateFolder(ByVal strFolder As String)

        Dim tableadapter As New PhotoShieldDataSetTableAdapters.FolderTableAdapter()
        tableadapter.Insert(strFolder, Nothing)
        tableadapter.Dispose()

    End Sub

    Public Function GetFolderID(ByVal strFolder As String) As Integer

        Dim tableadapter As New PhotoShieldDataSetTableAdapters.FolderTableAdapter()
        Dim tbl As New PhotoShieldDataSet.FolderDataTable
        tableadapter.Fill(tbl)
        Dim objFolder() As PhotoShieldDataSet.FolderRow
        ' Loads the whole Folder table for every lookup. If no row matches, objFolder(0) throws;
        ' if several match, the first one is used.
        objFolder = tbl.Select("FolderName = " & Quotes(strFolder))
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
