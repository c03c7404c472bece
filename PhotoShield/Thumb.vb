''' <summary>
''' One thumbnail tile of PreviewPanel: the photo drawn small, with its tool tip. A click selects or
''' unselects the tile; a selected tile is drawn on the highlight colour.
''' </summary>
Public Class Thumb

    Private m_strFileName As String = ""
    Private m_lngPhotoID As Integer
    Private m_bSelected As Boolean
    Private m_strToolTip As String = ""
    Private m_bmpThumb As Bitmap
    Private m_ttToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' PreviewPanel recounts the selected tiles when a tile raises this.
    ''' </summary>
    Public Event Clicked()

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Config "Thumbnail Preview Size": 0 Large, 1 Normal, 2 Small.
        Select Case My.Settings.ThumbnailSize
            Case 0
                Me.Size = New Size(150, 150)
            Case 2
                Me.Size = New Size(80, 80)
        End Select

    End Sub

    Public Property Selected() As Boolean
        Get
            Return m_bSelected
        End Get
        Set(ByVal Value As Boolean)
            m_bSelected = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The full path of the photo.
    ''' </summary>
    Public Property FileName() As String
        Get
            Return m_strFileName
        End Get
        Set(ByVal Value As String)
            m_strFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' The photo's catalog ID; -1 or 0 when it is not in the catalog.
    ''' </summary>
    Public Property PhotoID() As Integer
        Get
            Return m_lngPhotoID
        End Get
        Set(ByVal Value As Integer)
            m_lngPhotoID = Value
        End Set
    End Property

    Public Property ToolTip() As String
        Get
            Return m_strToolTip
        End Get
        Set(ByVal Value As String)
            m_strToolTip = Value
            If Not m_ttToolTip Is Nothing Then m_ttToolTip.SetToolTip(Me, Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the photo and keeps a copy small enough for the tile. PreviewPanel calls this on its
    ''' worker thread, before the tile is added to the panel. A file that is no picture leaves the
    ''' tile empty.
    ''' </summary>
    Public Sub LoadImage()

        Dim iSide As Integer = Math.Min(Me.Width, Me.Height) - 12
        Dim dScale As Double

        Try
            ' The file is read through a stream that is closed at once, so the photo stays free to
            ' be edited or deleted.
            Using fs As New IO.FileStream(m_strFileName, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                dScale = Math.Min(iSide / img.Width, iSide / img.Height)
                m_bmpThumb = New Bitmap(Math.Max(1, CInt(img.Width * dScale)), Math.Max(1, CInt(img.Height * dScale)))
                Using g As Graphics = Graphics.FromImage(m_bmpThumb)
                    g.DrawImage(img, 0, 0, m_bmpThumb.Width, m_bmpThumb.Height)
                End Using
            End Using
        Catch ex As Exception
            m_bmpThumb = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' The tile is made on PreviewPanel's worker thread; its tool tip is made here, on the thread
    ''' that shows the tile.
    ''' </summary>
    Private Sub Thumb_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        If m_ttToolTip Is Nothing Then m_ttToolTip = New System.Windows.Forms.ToolTip(Me.components)
        m_ttToolTip.SetToolTip(Me, m_strToolTip)

    End Sub

    Private Sub Thumb_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If m_bSelected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, Me.ClientRectangle)
        If Not m_bmpThumb Is Nothing Then
            e.Graphics.DrawImage(m_bmpThumb, (Me.Width - m_bmpThumb.Width) \ 2, (Me.Height - m_bmpThumb.Height) \ 2, m_bmpThumb.Width, m_bmpThumb.Height)
        End If

    End Sub

    Private Sub Thumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.Selected = Not m_bSelected
        RaiseEvent Clicked()

    End Sub

End Class
