' Stand-in for the LEADTOOLS ActiveX control (LEADLib / AxLEADLib): the event argument classes and
' delegates of AxLEAD, named as the ActiveX import tool names them. Fields are lower case because
' the program reads them so (e.shift, e.iFlag).

Namespace AxLEADLib

    Public Delegate Sub _DLeadEvents_MouseDownEventHandler(ByVal sender As Object, ByVal e As _DLeadEvents_MouseDownEvent)
    Public Delegate Sub _DLeadEvents_MouseMoveEventHandler(ByVal sender As Object, ByVal e As _DLeadEvents_MouseMoveEvent)
    Public Delegate Sub _DLeadEvents_MouseUpEventHandler(ByVal sender As Object, ByVal e As _DLeadEvents_MouseUpEvent)
    Public Delegate Sub _DLeadEvents_PanWinEventHandler(ByVal sender As Object, ByVal e As _DLeadEvents_PanWinEvent)

    ''' <summary>
    ''' Mouse press. button: 1 left, 2 right, 4 middle. shift: 1 Shift, 2 Ctrl, 4 Alt (added
    ''' together). x and y are client coordinates in pixels.
    ''' </summary>
    Public Class _DLeadEvents_MouseDownEvent
        Public button As Short
        Public shift As Short
        Public x As Single
        Public y As Single

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    ''' <summary>
    ''' Mouse move, with the same fields as the press.
    ''' </summary>
    Public Class _DLeadEvents_MouseMoveEvent
        Public button As Short
        Public shift As Short
        Public x As Single
        Public y As Single

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    ''' <summary>
    ''' Mouse release, with the same fields as the press.
    ''' </summary>
    Public Class _DLeadEvents_MouseUpEvent
        Public button As Short
        Public shift As Short
        Public x As Single
        Public y As Single

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    ''' <summary>
    ''' News from the pan window. The stand-in shows no pan window, so it never raises this.
    ''' </summary>
    Public Class _DLeadEvents_PanWinEvent
        Public hPanWin As Integer
        Public iFlag As Short

        Public Sub New(ByVal hPanWin As Integer, ByVal iFlag As Short)
            Me.hPanWin = hPanWin
            Me.iFlag = iFlag
        End Sub
    End Class

End Namespace
