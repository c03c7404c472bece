' Stand-in for the LEADTOOLS ActiveX control (LEADLib / AxLEADLib): the table of bitmap handles.
' In LEAD a bitmap is an Integer handle, and assigning the Bitmap property of one control from
' another copies the picture. This table, shared by every AxLEAD, gives each picture its handle.

Option Strict On

Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging

Namespace AxLEADLib

    ''' <summary>
    ''' One picture. The pixels are always kept as 24 bits RGB, so every transform works on the
    ''' same layout; Bits is the depth LEAD reports (the file's depth, or 8 after Grayscale).
    ''' </summary>
    Friend Class LeadPicture
        Public Image As System.Drawing.Bitmap
        Public Bits As Short

        Public Sub New(ByVal image As System.Drawing.Bitmap, ByVal bits As Short)
            Me.Image = image
            Me.Bits = bits
        End Sub

        ''' <summary>
        ''' A full copy, pixels and resolution, that shares nothing with this one.
        ''' </summary>
        Public Function Copy() As LeadPicture
            Return New LeadPicture(CopyImage(Image), Bits)
        End Function

        ''' <summary>
        ''' Copies any image into a new 24 bits RGB bitmap with the same size and resolution.
        ''' </summary>
        Public Shared Function CopyImage(ByVal source As Image) As System.Drawing.Bitmap
            Dim copy As New System.Drawing.Bitmap(source.Width, source.Height, PixelFormat.Format24bppRgb)
            ' A file that gives no resolution reads as 0 on Mono; 96 is what GDI+ gives then.
            Dim xRes As Single = source.HorizontalResolution
            Dim yRes As Single = source.VerticalResolution
            If xRes <= 0 OrElse yRes <= 0 Then
                xRes = 96
                yRes = 96
            End If
            copy.SetResolution(xRes, yRes)
            Using g As Graphics = Graphics.FromImage(copy)
                g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height))
            End Using
            Return copy
        End Function
    End Class

    ''' <summary>
    ''' Handles to pictures, shared by all controls and safe to use from any thread (PreviewPanel
    ''' loads from a background thread).
    ''' </summary>
    Friend NotInheritable Class LeadBitmaps
        Private Shared ReadOnly Table As New Dictionary(Of Integer, LeadPicture)
        Private Shared NextHandle As Integer = 1

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Stores the picture and gives its new handle.
        ''' </summary>
        Public Shared Function Add(ByVal picture As LeadPicture) As Integer
            SyncLock Table
                Dim handle As Integer = NextHandle
                NextHandle += 1
                Table.Add(handle, picture)
                Return handle
            End SyncLock
        End Function

        ''' <summary>
        ''' The picture of a handle, or Nothing for 0 or a handle not in the table.
        ''' </summary>
        Public Shared Function Item(ByVal handle As Integer) As LeadPicture
            SyncLock Table
                Dim picture As LeadPicture = Nothing
                Table.TryGetValue(handle, picture)
                Return picture
            End SyncLock
        End Function

        ''' <summary>
        ''' Drops the handle and disposes its pixels.
        ''' </summary>
        Public Shared Sub Free(ByVal handle As Integer)
            Dim picture As LeadPicture = Nothing
            SyncLock Table
                If Not Table.TryGetValue(handle, picture) Then Return
                Table.Remove(handle)
            End SyncLock
            picture.Image.Dispose()
        End Sub
    End Class

End Namespace
