''' <summary>
''' The Exif fields shown in the previews (Config screen, Show Exif Info in Previews). So far the
''' dialog only closes again; the field list is not shown yet.
''' </summary>
Public Class frmExif

    Private m_arrComments(,) As String

    ''' <summary>
    ''' comments is CMain's arrComments: row i describes LEAD comment i, column 0 its label and
    ''' column 1 its type code.
    ''' </summary>
    Public Sub New(ByVal comments(,) As String)
        InitializeComponent()
        m_arrComments = comments
    End Sub

End Class
