''' <summary>
''' One thumbnail tile of PreviewPanel. It keeps the photo's file name, catalog ID, selection and
''' tool tip text; it draws nothing yet.
''' </summary>
Public Class Thumb

    Private m_strFileName As String = ""
    Private m_lngPhotoID As Integer
    Private m_bSelected As Boolean
    Private m_strToolTip As String = ""

    ''' <summary>
    ''' PreviewPanel recounts the selected tiles when a tile raises this.
    ''' </summary>
    Public Event Clicked()

    Public Property Selected() As Boolean
        Get
            Return m_bSelected
        End Get
        Set(ByVal Value As Boolean)
            m_bSelected = Value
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
        End Set
    End Property

    ''' <summary>
    ''' PreviewPanel calls this on its worker thread, before the tile is added to the panel. No
    ''' picture is loaded yet.
    ''' </summary>
    Public Sub LoadImage()
    End Sub

End Class
