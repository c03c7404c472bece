Imports System.Drawing
Imports System.IO
Imports System.Linq

''' <summary>Share photos by e-mail and as a web album.</summary>
Public Class ShareTests
    ''' <summary>
    ''' Read from the PHOTOSHIELD_OUTBOX environment variable. Every sent email shows up here as one
    ''' new subfolder, and Email finds it by comparing the subfolder list before and after the
    ''' click.
    ''' </summary>
    Private Shared ReadOnly Outbox As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_OUTBOX")
    ''' <summary>
    ''' The program's working folder under the test binaries. The tests assert that it holds no
    ''' files once a share ends, whether the send worked or failed.
    ''' </summary>
    Private Shared ReadOnly Temp As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Temp")

    <Fact>
    Public Sub EmailSendsTheFirstSelectedPhotoFromItsEditedCopyResizedToTheChosenSize()
        Dim first As String = ShowOnShare("email")
        ' Size index 1 gives 320x160. The two comma-separated addresses become two separate To
        ' lines in message.txt.
        Dim message As String = Email(1, "ann@example.com, bob@example.com", "Holiday")
        ' message.txt must have exactly these lines: one To per address, the subject, one
        ' attachment named after the first selected photo with a .jpg extension, then an empty
        ' line and a line holding a single space.
        Assert.Equal({"To: ann@example.com", "To: bob@example.com", "Subject: Holiday", "Attachment: " & first & ".jpg", "", " "},
                     File.ReadAllLines(Path.Combine(message, "message.txt")))
        ' The edited copy is 60x30, so a 2:1 result of 320x160 shows that the attachment was
        ' scaled from that copy.
        Assert.Equal(New Size(320, 160), SizeOf(Path.Combine(message, first & ".jpg")))
        ' The resized attachment was made under Temp and must be gone once the click returns.
        Assert.Empty(Directory.GetFiles(Temp))
    End Sub

    <Fact>
    Public Sub WebWritesTheFirstSelectedPhotoAsThumbnailAndFullSizePictureLinkedFromIndexHtml()
        Dim first As String = ShowOnShare("web")
        ' Thumbnail index 2 gives 120x60, and full index 3 gives 640x320, both keeping the edited
        ' copy's 2:1 ratio.
        Dim album As String = Web(2, 3)
        ' The evaluation limit allows one picture, so the album holds exactly one full picture,
        ' one thumbnail and the page.
        Assert.Equal({first & "_full.jpg", first & "_thumb.jpg", "index.html"}, Photos.Names(album))
        ' The last step of the click hands index.html to the opener, and the program window must
        ' still be up afterwards.
        Assert.True(App.Opens(Path.Combine(album, "index.html")))
        Assert.True(App.OnUi(Function(f) f.Visible))
        Assert.Equal(New Size(640, 320), SizeOf(Path.Combine(album, first & "_full.jpg")))
        Assert.Equal(New Size(120, 60), SizeOf(Path.Combine(album, first & "_thumb.jpg")))
        ' The page is trimmed and split on vbNewLine before the compare, so only outer whitespace
        ' is ignored. The single cell links the full picture, shows the thumbnail at its own
        ' 120x60, and uses the photo's .jpg name as ALT.
        Assert.Equal({"<HTML>", "<HEAD>", "<TITLE>Photo Album</TITLE>", "</HEAD>", "<BODY>", "<TABLE BORDER=0 CELLPADDING=8>", "<TR>",
                      "<TD ALIGN=CENTER VALIGN=TOP><A HREF=""" & first & "_full.jpg""><IMG SRC=""" & first & "_thumb.jpg"" BORDER=0 WIDTH=120 HEIGHT=60 ALT=""" & first & ".jpg""></A><BR><BR><BR><BR></TD>",
                      "", "</TR>", "</TABLE>", "</BODY>", "</HTML>"}, File.ReadAllText(Path.Combine(album, "index.html")).Trim().Split({vbNewLine}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub EmailSizesFitTheEditedCopyInTheirBoxAndActualSizeSendsTheOriginalFile()
        Dim first As String = ShowOnShare("emailsizes")
        Dim sizes As New List(Of Size)
        ' Size indexes 0 to 4 each send one email. Every attachment keeps the 60x30 copy's 2:1
        ' ratio, so index 4 gives 1024x512.
        For size As Integer = 0 To 4
            sizes.Add(SizeOf(Path.Combine(Email(size, "ann@example.com", "Sizes"), first & ".jpg")))
        Next
        Assert.Equal({New Size(160, 80), New Size(320, 160), New Size(640, 320), New Size(800, 400), New Size(1024, 512)}, sizes)
        ' Index 5 is the one size not scaled from the edited copy.
        Dim actual As String = Path.Combine(Email(5, "ann@example.com", "Sizes"), first & ".jpg")
        ' The attachment must equal the original photo byte for byte. The original is read from
        ' the folder shown in txtShareFolder.
        Assert.Equal(File.ReadAllBytes(Path.Combine(App.OnUi(Function(f) f.txtShareFolder.Text), first & ".jpg")), File.ReadAllBytes(actual))
    End Sub

    <Fact>
    Public Sub WebSizesGiveTheirBoxesNoneLinksTheThumbnailAndActualSizeCopiesTheOriginalUnderItsOwnExtension()
        Dim first As String = ShowOnShare("websizes")
        Dim made As New List(Of String)
        ' Full indexes 0 to 6 go with thumbnail indexes full Mod 5, that is 0 to 4 and then 0 and
        ' 1. Each album folder name is distinct, for example album05 and album16.
        For full As Integer = 0 To 6
            Dim album As String = Web(full Mod 5, full)
            Dim page As String = File.ReadAllText(Path.Combine(album, "index.html"))
            ' The 9 skipped characters are the length of <A HREF=". The link is the text up to the
            ' next quote.
            Dim link As String = page.Substring(page.IndexOf("<A HREF=""") + 9).Split(""""c)(0)
            made.Add(Join(Photos.Names(album)) & " | " & SizeOf(Path.Combine(album, first & "_thumb.jpg")).ToString() & " | " & link & " " & SizeOf(Path.Combine(album, link)).ToString())
        Next
        Dim t As String = first & "_thumb.jpg", j As String = first & "_full.jpg"
        ' Trace of row 0: full index 0 writes no _full.jpg, so the link points at the 60x30
        ' thumbnail. Row 6: index 6 gives 64x48, the only size that is not 2:1, so it comes from
        ' the original rather than from the edited copy.
        Assert.Equal({t & " index.html | {Width=60, Height=30} | " & t & " {Width=60, Height=30}",
                      j & " " & t & " index.html | {Width=80, Height=40} | " & j & " {Width=160, Height=80}",
                      j & " " & t & " index.html | {Width=120, Height=60} | " & j & " {Width=320, Height=160}",
                      j & " " & t & " index.html | {Width=160, Height=80} | " & j & " {Width=640, Height=320}",
                      j & " " & t & " index.html | {Width=320, Height=160} | " & j & " {Width=800, Height=400}",
                      j & " " & t & " index.html | {Width=60, Height=30} | " & j & " {Width=1024, Height=512}",
                      j & " " & t & " index.html | {Width=80, Height=40} | " & j & " {Width=64, Height=48}"}, made)
    End Sub

    <Fact>
    Public Sub ShareRefusesWithoutSelectionOrAddressAndAFolderWithFiles()
        ShowOnShare("refused")
        ' Every click is posted with BeginInvoke so OnUi can return. Each message box then blocks
        ' the posted Sub until App.Answer closes it, so the answers below must follow the click
        ' order.
        App.OnUi(Function(f) f.BeginInvoke(Sub()
                                               f.btnSelectNoneShare.PerformClick()
                                               f.btnEmail.PerformClick()
                                               f.btnWeb.PerformClick()
                                               f.btnSelectAllShare.PerformClick()
                                               ' With every photo selected and the address cleared,
                                               ' Email fails on the address, while Web passes on to
                                               ' its folder prompt.
                                               f.txtEmailTo.Text = ""
                                               f.btnEmail.PerformClick()
                                               f.btnWeb.PerformClick()
                                           End Sub))
        Assert.Equal("You must select at least one photo to email first.", App.Answer("OK"))
        Assert.Equal("You must select at least one photo first.", App.Answer("OK"))
        Assert.Equal("You must enter at least one email address first.", App.Answer("OK"))
        Assert.StartsWith("Please select an empty folder", App.Answer("OK"))
        ' The folder from Photos.Make already has photos, so the program refuses it as not empty.
        App.ChooseFolder(Photos.Make("full", Now))
        Assert.Equal("The folder that you have selected contains files. You must select an empty folder. Please try again.", App.Answer("OK"))
    End Sub

    <Fact>
    Public Sub EmailReportsTheMailErrorInsteadOfSuccessAndStillDeletesTheCopy()
        ShowOnShare("mailerror")
        Dim before As String() = Directory.GetDirectories(Outbox)
        App.OnUi(Function(f)
                     ' The trailing comma in the address list makes the send report error 14
                     ' instead of success.
                     f.txtEmailTo.Text = "ann@example.com,"
                     Return f.BeginInvoke(Sub() f.btnEmail.PerformClick())
                 End Function)
        Assert.StartsWith("The evaluation version of PhotoShield only allows you to send 1 email picture.", App.Answer("OK"))
        Assert.Equal("An error occured while sending your email: 14", App.Answer("OK", 30))
        ' No third box may follow, so no success message comes after the error.
        Assert.Null(App.Answer("OK", 2))
        ' A failed send must add no message folder to the outbox.
        Assert.Equal(before, Directory.GetDirectories(Outbox))
        Assert.Empty(Directory.GetFiles(Temp))
    End Sub

    ''' <summary>
    ''' A folder of two photos, each with an edited copy of 60x30 beside it, shown on the Share
    ''' screen with both selected; returns the base name of the first one the program takes.
    ''' </summary>
    Private Shared Function ShowOnShare(name As String) As String
        ' Two photos with different dates. The program's own order of these photos is read back at
        ' the end instead of being assumed.
        Dim dir As String = Photos.Make(name, #1/2/2022 10:00:00 AM#, #1/3/2022 10:00:00 AM#)
        For Each photo As String In Photos.Names(dir)
            Using bmp As New Bitmap(60, 30)
                ' Each photo gets its edited copy beside it, named with the photo's base name plus
                ' __PS.JPEG. That 60x30 size is what the size assertions trace back to.
                bmp.Save(Path.Combine(dir, Path.GetFileNameWithoutExtension(photo) & "__PS.JPEG"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Pictures.ShowFolder(6, dir, 2)
        Return App.OnUi(Function(f)
                            Dim files As String() = Nothing
                            ' SelectedImages fills files through its argument, and element 0 is
                            ' the photo that a one-picture evaluation share takes.
                            f.PreviewPanel3.SelectedImages(files)
                            Return Path.GetFileNameWithoutExtension(files(0).Replace("\", "/"))
                        End Function)
    End Function

    ''' <summary>Clicks Email with the size index, addresses and subject given; returns the message the outbox got.</summary>
    Private Shared Function Email(size As Integer, recipients As String, subject As String) As String
        ' Snapshot of the outbox subfolders taken before the click. Single at the end demands
        ' exactly one new folder.
        Dim before As String() = Directory.GetDirectories(Outbox)
        App.OnUi(Function(f)
                     f.optEmail.Checked = True
                     f.cmbEmailSize.SelectedIndex = size
                     f.txtEmailTo.Text = recipients
                     f.txtEmailSubject.Text = subject
                     ' The click is posted so that this call returns before the click's message
                     ' boxes block the UI thread.
                     Return f.BeginInvoke(Sub() f.btnEmail.PerformClick())
                 End Function)
        ' The evaluation notice always comes first, and success comes only after it is answered.
        Assert.StartsWith("The evaluation version of PhotoShield only allows you to send 1 email picture.", App.Answer("OK"))
        Assert.Equal("The Email completed successfully.", App.Answer("OK", 30))
        Return Directory.GetDirectories(Outbox).Except(before).Single()
    End Function

    ''' <summary>
    ''' Clicks Web with the size indexes given (4 across) and chooses a new empty folder; returns it
    ''' once the click, whose last step opens index.html, has ended without an error.
    ''' </summary>
    Private Shared Function Web(thumb As Integer, full As Integer) As String
        ' The folder is named after both indexes, so each call in a loop gets its own empty
        ' folder.
        Dim album As String = Photos.Folder("album" & thumb & full)
        Dim click As IAsyncResult = App.OnUi(Function(f)
                                                 f.optWeb.Checked = True
                                                 f.cmbWebThumbSize.SelectedIndex = thumb
                                                 f.cmbWebFullSize.SelectedIndex = full
                                                 f.cmbWebAcross.SelectedIndex = 3
                                                 Return f.BeginInvoke(Sub() f.btnWeb.PerformClick())
                                             End Function)
        ' The order of the boxes is the folder prompt, the folder chooser, the evaluation notice
        ' and then success.
        Assert.StartsWith("Please select an empty folder for the web site files.", App.Answer("OK"))
        App.ChooseFolder(album)
        Assert.StartsWith("The evaluation version of PhotoShield only allows you to use 1 picture for the Web.", App.Answer("OK", 30))
        Assert.Equal("The Web completed successfully.", App.Answer("OK", 30))
        ' Waits until the posted click, including its opening of index.html, has returned on the
        ' UI thread.
        App.Main().EndInvoke(click)
        Return album
    End Function

    Private Shared Function SizeOf(file As String) As Size
        ' The Using block frees the file at once, because Image.FromFile holds it open until the
        ' image is disposed.
        Using img As Image = Image.FromFile(file)
            Return img.Size
        End Using
    End Function
End Class
