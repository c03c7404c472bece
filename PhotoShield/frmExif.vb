''' <summary>
''' The Exif fields shown in the previews (Config screen, Show Exif Info in Previews). Entry i of
''' My.Settings.ExifProperties is "1" when LEAD comment i is shown in the preview tool tips.
''' </summary>
Public Class frmExif

    Private m_arrComments(,) As String
    Private arrIndex() As Integer   'comment index of each list entry

    ''' <summary>
    ''' comments is CMain's arrComments: row i describes LEAD comment i, column 0 its label and
    ''' column 1 its type code.
    ''' </summary>
    Public Sub New(ByVal comments(,) As String)
        InitializeComponent()
        m_arrComments = comments
    End Sub

    ''' <summary>
    ''' Lists the comments that have a label, ticked as the setting has them.
    ''' </summary>
    Private Sub frmExif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim data As System.Collections.Specialized.StringCollection = My.Settings.ExifProperties
        For i As Integer = 0 To UBound(m_arrComments)
            If Len(m_arrComments(i, 0)) Then
                ReDim Preserve arrIndex(lstExif.Items.Count)
                arrIndex(lstExif.Items.Count) = i
                lstExif.Items.Add(m_arrComments(i, 0), Val(data.Item(i)) <> 0)
            End If
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim data As System.Collections.Specialized.StringCollection = My.Settings.ExifProperties
        For x As Integer = 0 To lstExif.Items.Count - 1
            data.Item(arrIndex(x)) = IIf(lstExif.GetItemChecked(x), "1", "0")
        Next
        My.Settings.ExifProperties = data
    End Sub

End Class
