''' <summary>
''' Prints photos at the sizes of the Print screen. So far it has only the members CMain calls,
''' and prints nothing.
''' </summary>
Public Class CPrint

    Public Event PrintProgress(ByVal lngPercentCompleted As Integer)

    Private m_bCancelCurrentAction As Boolean

    WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal Value As Boolean)
            m_bCancelCurrentAction = Value
        End Set
    End Property

    ''' <summary>
    ''' lngSize is the cmbPrintSize index: 0 Wallet (9 a page), 1 3x5 (4), 2 4x6 (3), 3 4x6 (2),
    ''' 4 5x7 (2), 5 8x10 (1). sngBorder is in inches. Returns True only when the photos were
    ''' printed, so for now it returns False.
    ''' </summary>
    Public Function DoPrint(ByRef a() As String, ByVal lngSize As Integer, ByVal bPrintDates As Boolean, ByVal sngBorder As Single, ByVal bPrintPreview As Boolean) As Boolean

        m_bCancelCurrentAction = False

        Return False

    End Function

End Class
