Imports System.IO
Imports System.Linq
Imports System.Threading

''' <summary>The Exif fields of the previews.</summary>
Public Class ExifTests
    ''' <summary>
    ''' Puts an Exif block, as a camera writes it (Intel order), after the start of a JPEG: Make, Model
    ''' and DateTime, then in the Exif folder ExposureTime 1/250 and ISOSpeedRatings 200.
    ''' </summary>
    Private Shared Sub AddExif(photo As String)
        ' Builds the TIFF body of the Exif block in memory; every offset written below counts from
        ' the start of this stream, the "II" header being offset 0.
        Dim tiff As New MemoryStream
        Dim w As New BinaryWriter(tiff)
        ' Writes one 12-byte IFD entry: tag, type, count and a four-byte value or offset, all
        ' little-endian like the header, so the SHORT 200 below sits in the entry's first two
        ' value bytes.
        Dim entry = Sub(tag As Integer, type As Short, count As Integer, value As Integer)
                        w.Write(CUShort(tag)) : w.Write(type) : w.Write(count) : w.Write(value)
                    End Sub
        ' TIFF header for Intel byte order, then the offset of the first IFD, 8.
        w.Write(New Byte() {&H49, &H49, 42, 0}) : w.Write(8)
        ' IFD0 is 2 count bytes plus 4 entries of 12, ending at 58, plus a 4-byte next-IFD link,
        ' so the strings start at 62; the Exif pointer's 94 is 62 plus the 6, 6 and 20 string
        ' bytes.
        w.Write(4S) : entry(&H10F, 2, 6, 62) : entry(&H110, 2, 6, 68) : entry(&H132, 2, 20, 74) : entry(&H8769, 4, 1, 94) : w.Write(0)
        w.Write(Text.Encoding.ASCII.GetBytes("PSCam" & vbNullChar & "PS-10" & vbNullChar & "2021:03:04 05:06:07" & vbNullChar))
        ' The Exif IFD at 94 takes 2 + 2 × 12 + 4 bytes, which puts the ExposureTime rational at
        ' 124.
        w.Write(2S) : entry(&H829A, 5, 1, 124) : entry(&H8827, 3, 1, 200) : w.Write(0)
        ' Numerator and denominator of the rational, ending the stream at 132 bytes.
        w.Write(1) : w.Write(250)
        Dim jpeg As Byte() = File.ReadAllBytes(photo)
        ' The APP1 length counts its own two length bytes and the six of the Exif header, so 8 +
        ' 132 = 140, written big-endian as JPEG segments need.
        Dim length As Integer = 8 + CInt(tiff.Length)
        Dim app1 As Byte() = {&HFF, &HE1, CByte(length >> 8), CByte(length And &HFF), &H45, &H78, &H69, &H66, 0, 0}
        ' The segment goes straight after the two-byte start-of-image marker, ahead of everything
        ' else in the file.
        File.WriteAllBytes(photo, jpeg.Take(2).Concat(app1).Concat(tiff.ToArray()).Concat(jpeg.Skip(2)).ToArray())
    End Sub

    ''' <summary>Ticks Show Exif Info in Previews on the Config screen; gives the chooser it opens.</summary>
    Private Shared Function TickShowExif() As PhotoShield.frmExif
        ' The box is unticked first so that setting it to True is a real change; the tick is
        ' posted with BeginInvoke so OnUi returns before the chooser opens and App.Dialog can then
        ' wait for it.
        App.OnUi(Function(f)
                     f.chkShowExif.Checked = False
                     App.Click(f.ToolStrip1.Items(7))
                     Return f.BeginInvoke(Sub() f.chkShowExif.Checked = True)
                 End Function)
        Return App.Dialog(Of PhotoShield.frmExif)()
    End Function

    ''' <summary>Gives back the chosen fields and unticks the box, as they were before a test.</summary>
    Private Shared Sub Untick(fields As String())
        App.OnUi(Function(f)
                     f.chkShowExif.Checked = False
                     ' Writes back by position, so it relies on the setting holding as many
                     ' entries as the snapshot taken before the test.
                     For i As Integer = 0 To fields.Length - 1
                         PhotoShield.My.Settings.ExifProperties(i) = fields(i)
                     Next
                     Return 0
                 End Function)
    End Sub

    <Fact>
    Public Sub TheFieldsChosenAfterTickingShowExifAppearInThePreviewToolTips()
        ' Snapshot of the chosen fields, put back by Untick whatever the test picks.
        Dim before As String() = App.OnUi(Function(f) PhotoShield.My.Settings.ExifProperties.Cast(Of String).ToArray())
        Dim dir As String = Photos.Folder("PSExif")
        AddExif(Pictures.Draw(dir, "a.jpg"))
        Dim chooser = TickShowExif()
        chooser.Invoke(Sub()
                           For i As Integer = 0 To chooser.lstExif.Items.Count - 1
                               ' Ticks only these four by their listed names; Model stays
                               ' unticked, which the last assert checks through its value PS-10.
                               chooser.lstExif.SetItemChecked(i, {"Make", "Date time", "Exp time", "ISO"}.Contains(chooser.lstExif.Items(i)))
                           Next
                           chooser.btnOK.PerformClick()
                       End Sub)
        ' OK closes the chooser on the UI thread; the tooltip is read only once it is disposed,
        ' and this loop has no timeout.
        Do While Not chooser.IsDisposed
            Thread.Sleep(100)
        Loop
        Pictures.ShowFolder(5, dir, 1)
        Dim tip As String = App.OnUi(Function(f) CType(f.PreviewPanel1.FlowLayoutPanel1.Controls(0), PhotoShield.Thumb).ToolTip)
        ' Restored before the asserts so a failing check still leaves the settings as found.
        Untick(before)
        ' The Exif date text comes back reformatted and the rational 1, 250 as 1/250.
        Assert.True(tip.Contains("Date time: Mar 4, 2021 5:06:07 AM" & vbNewLine & "Make: PSCam" & vbNewLine & "Exp time: 1/250" & vbNewLine & "ISO: 200"), tip)
        Assert.False(tip.Contains("PS-10"), tip)
    End Sub

    <Fact>
    Public Sub TheChooserListsEachNamedFieldOnceTickedAsSetAndCancelKeepsTheSetting()
        Dim before As String() = App.OnUi(Function(f) PhotoShield.My.Settings.ExifProperties.Cast(Of String).ToArray())
        Dim chooser = TickShowExif()
        ' Items and ticks are read before anything changes, so listed(1) holds the ticks the
        ' current setting gives.
        Dim listed As Object() = chooser.Invoke(Function()
                                                    Dim r = New Object() {chooser.lstExif.Items.Cast(Of String).ToArray(), chooser.lstExif.CheckedItems.Cast(Of String).ToArray()}
                                                    For i As Integer = 0 To chooser.lstExif.Items.Count - 1
                                                        chooser.lstExif.SetItemChecked(i, True)
                                                    Next
                                                    chooser.btnCancel.PerformClick()
                                                    Return r
                                                End Function)
        Do While Not chooser.IsDisposed
            Thread.Sleep(100)
        Loop
        Dim after As String() = App.OnUi(Function(f) PhotoShield.My.Settings.ExifProperties.Cast(Of String).ToArray())
        Untick(before)
        Dim names As String() = listed(0)
        ' Being equal to its distinct self means no name is listed twice.
        Assert.Equal(names.Distinct(), names)
        Assert.Equal({"Artist", "Copyright", "Date time"}, names.Take(3))
        Assert.Contains("Scene capture", names)
        Assert.Equal({"Date time", "Make", "Model"}, CType(listed(1), String()).Take(3))
        ' Cancel after ticking every item must leave the setting as it was.
        Assert.Equal(before, after)
    End Sub
End Class
