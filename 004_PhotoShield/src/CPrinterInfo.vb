''' <summary>
''' Page size and non-printable margins of a printer, in inches, and its DEVMODE settings. The
''' printer is not asked yet: the margins are 0 and the page is Letter size (8.5 x 11 in).
''' </summary>
Public Class CPrinterInfo

    Private m_DevMode() As Byte

    ''' <summary>
    ''' For the printer a PrintPage handler draws on, from e.Graphics.GetHdc().
    ''' </summary>
    Public Sub New(ByVal hDC As IntPtr)
    End Sub

    ''' <summary>
    ''' For an installed printer by name.
    ''' </summary>
    Public Sub New(ByVal strPrinterName As String)
    End Sub

    Public ReadOnly Property NonPrintableTopMargin() As Single
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property NonPrintableBottomMargin() As Single
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property NonPrintableLeftMargin() As Single
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property NonPrintableRightMargin() As Single
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property PhysicalPageWidth() As Single
        Get
            Return 8.5
        End Get
    End Property

    Public ReadOnly Property PhysicalPageHeight() As Single
        Get
            Return 11
        End Get
    End Property

    ''' <summary>
    ''' The printer's DEVMODE bytes; Nothing when none have been set.
    ''' </summary>
    Public Property DevMode() As Byte()
        Get
            Return m_DevMode
        End Get
        Set(ByVal Value As Byte())
            m_DevMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows the printer's document properties and returns True when the user changed them.
    ''' No dialog is shown yet, so it returns False and DevMode stays as it was.
    ''' </summary>
    Public Function PromptDocumentProperties(ByVal hWnd As IntPtr, ByVal strPrinterName As String) As Boolean
        Return False
    End Function

End Class
