''' <summary>
''' Page size and non-printable margins of a printer, in inches, and its DEVMODE settings.
''' </summary>
Public Class CPrinterInfo

    Private Declare Function cupsGetPPD Lib "libcups" (ByVal strPrinter As String) As IntPtr

    Private m_DevMode() As Byte
    ' In hundredths of an inch: the paper, and the part of it the printer can print on.
    Private m_szPaper As SizeF
    Private m_rcPrintable As RectangleF

    ''' <summary>
    ''' For a device context; the printer is not asked, so the page and its margins stay 0.
    ''' </summary>
    Public Sub New(ByVal hDC As IntPtr)
    End Sub

    ''' <summary>
    ''' For an installed printer by name, from its default page.
    ''' </summary>
    Public Sub New(ByVal strPrinterName As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Dim ps As New Drawing.Printing.PrinterSettings
            ps.PrinterName = strPrinterName
            m_szPaper = New SizeF(ps.DefaultPageSettings.PaperSize.Width, ps.DefaultPageSettings.PaperSize.Height)
            m_rcPrintable = ps.DefaultPageSettings.PrintableArea
            Exit Sub
        End If
        ' CUPS keeps the paper and printable area of each page size in the printer's PPD file, in
        ' points from the lower left corner of the paper (Mono's page settings have no printable area).
        Dim strPPD As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(cupsGetPPD(strPrinterName))
        Dim strSize As String = "", arrPaper() As String = Nothing, arrArea() As String = Nothing
        For Each strLine As String In IO.File.ReadAllLines(strPPD)
            If strLine.StartsWith("*DefaultPageSize:") Then strSize = Trim(Mid(strLine, 18))
            If strLine.StartsWith("*PaperDimension " & strSize & "/") Then arrPaper = Split(FieldRetrieve(strLine, """", 2))
            If strLine.StartsWith("*ImageableArea " & strSize & "/") Then arrArea = Split(FieldRetrieve(strLine, """", 2))
        Next
        IO.File.Delete(strPPD)
        m_szPaper = New SizeF(Val(arrPaper(0)) / 0.72, Val(arrPaper(1)) / 0.72)
        m_rcPrintable = RectangleF.FromLTRB(Val(arrArea(0)) / 0.72, (Val(arrPaper(1)) - Val(arrArea(3))) / 0.72, Val(arrArea(2)) / 0.72, (Val(arrPaper(1)) - Val(arrArea(1))) / 0.72)
    End Sub

    Public ReadOnly Property NonPrintableTopMargin() As Single
        Get
            Return m_rcPrintable.Top / 100
        End Get
    End Property

    Public ReadOnly Property NonPrintableBottomMargin() As Single
        Get
            Return (m_szPaper.Height - m_rcPrintable.Bottom) / 100
        End Get
    End Property

    Public ReadOnly Property NonPrintableLeftMargin() As Single
        Get
            Return m_rcPrintable.Left / 100
        End Get
    End Property

    Public ReadOnly Property NonPrintableRightMargin() As Single
        Get
            Return (m_szPaper.Width - m_rcPrintable.Right) / 100
        End Get
    End Property

    Public ReadOnly Property PhysicalPageWidth() As Single
        Get
            Return m_szPaper.Width / 100
        End Get
    End Property

    Public ReadOnly Property PhysicalPageHeight() As Single
        Get
            Return m_szPaper.Height / 100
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
    ''' No dialog is shown, so it returns False and DevMode stays as it was.
    ''' </summary>
    Public Function PromptDocumentProperties(ByVal hWnd As IntPtr, ByVal strPrinterName As String) As Boolean
        Return False
    End Function

End Class
