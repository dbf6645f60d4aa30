Imports System.IO

Public Class PreviewFormTests

    <Fact>
    Sub ScrollsOverALargeImageAndKeepsASmallOneCentredOnResize()
        ' Scrolling to a point far past the image is clamped by the panel to its furthest
        ' position, which brings the image's bottom-right corner into view.
        Using frm = Open(New Bitmap(1000, 800))
            frm.pnlImageContainer.AutoScrollPosition = New Point(5000, 5000)
            ' The image's far corner is in view, inside the scroll bars.
            Dim view As Size = frm.pnlImageContainer.ClientSize
            Assert.InRange(frm.picPreview.Right, view.Width - SystemInformation.VerticalScrollBarWidth, view.Width)
            Assert.InRange(frm.picPreview.Bottom, view.Height - SystemInformation.HorizontalScrollBarHeight, view.Height)
        End Using

        Using frm = Open(New Bitmap(40, 30))
            ' Growing the form by odd amounts checks that the small image is centred again after a
            ' resize.
            frm.Size = New Size(frm.Width + 101, frm.Height + 51)
            Assert.Equal(Centred(frm, 40, 30), frm.picPreview.Location)
        End Using
    End Sub

    <Fact>
    Sub RotatesRightAndLeftSwappingTheSizeAndCentring()
        ' 24-bit, as a JPEG loads.
        Using frm = Open(Marked(Imaging.PixelFormat.Format24bppRgb))
            ' Rotating the 3 x 2 marked image right moves its red top-left pixel to the top-right
            ' of the 2 x 3 result, (1, 0).
            frm.tsbRotRight.PerformClick()
            Assert.Equal(New Point(1, 0), RedAt(frm))
            ' The label and the picture box both take the swapped size, and the 24-bit format
            ' survives the rotation.
            Assert.Equal("Size: 2 x 3 pixels. Format: 24bppRgb", frm.tslblImageInfo.Text)
            Assert.Equal(New Size(2, 3), frm.picPreview.Size)
            Assert.Equal(Centred(frm, 2, 3), frm.picPreview.Location)

            frm.tsbRotLeft.PerformClick()
            Assert.Equal(New Point(0, 0), RedAt(frm))
            Assert.Equal("Size: 3 x 2 pixels. Format: 24bppRgb", frm.tslblImageInfo.Text)
        End Using
    End Sub

    <Fact>
    Sub MirrorsLeftToRightAndFlipsTopToBottom()
        Using frm = Open(Marked())
            ' Mirroring moves red from (0, 0) to (2, 0); flipping then moves it to the bottom row,
            ' (2, 1), and the size stays 3 x 2.
            frm.tsbMirror.PerformClick()
            Assert.Equal(New Point(2, 0), RedAt(frm))
            frm.tsbFlip.PerformClick()
            Assert.Equal(New Point(2, 1), RedAt(frm))
            Assert.Equal(New Size(3, 2), frm.picPreview.Image.Size)
        End Using
    End Sub

    <Fact>
    Sub FitsToTheWindowAndBackToActualSize()
        Using frm = Open(New Bitmap(40, 30))
            ' The first click docks the picture box to fill the panel and zooms; the second click
            ' brings back actual size and centring.
            frm.tsbStretch.PerformClick()
            Assert.Equal(DockStyle.Fill, frm.picPreview.Dock)
            Assert.Equal(PictureBoxSizeMode.Zoom, frm.picPreview.SizeMode)
            Assert.Equal(frm.pnlImageContainer.ClientSize, frm.picPreview.Size)

            frm.tsbStretch.PerformClick()
            Assert.Equal(DockStyle.None, frm.picPreview.Dock)
            Assert.Equal(New Size(40, 30), frm.picPreview.Size)
            Assert.Equal(Centred(frm, 40, 30), frm.picPreview.Location)
        End Using
    End Sub

    <Fact>
    Sub CentresOnlyOnTheAxisThatFits()
        Using frm = Open(New Bitmap(401, 1000))
            frm.ClientSize = New Size(577, frm.ClientSize.Height)
            Assert.Equal(577, frm.pnlImageContainer.Width)
            ' The 401-wide image fits the 577-wide panel, so x = (577 - 401) \ 2 = 88; at 1000
            ' high it is taller than the panel, so y stays 0.
            Assert.Equal(New Point(88, 0), frm.picPreview.Location)

            ' Turned, the width no longer fits, so the old x offset is not kept.
            frm.tsbRotLeft.PerformClick()
            Assert.Equal(0, frm.picPreview.Left)
        End Using
    End Sub

    <Fact>
    Sub SavesTheRotatedImageInTheFormatOfTheTypedExtensionInAnyCase()
        ' The extension is upper case, so the save must pick the format without regard to case.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".PNG")
        Using frm = Open(Marked())
            frm.tsbRotRight.PerformClick()
            ' Answer also asserts that the save dialog was the only modal window to open.
            Answer(AddressOf frm.tsbSave.PerformClick, SaveAs(file))
        End Using
        Using saved = Image.FromFile(file)
            Assert.Equal(Imaging.ImageFormat.Png, saved.RawFormat)
            ' A 2 x 3 file shows that the rotated image was written, not the original 3 x 2.
            Assert.Equal(New Size(2, 3), saved.Size)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Sub RefusesAnUnknownExtensionAndWritesNothing()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xyz")
        Dim message As String = Nothing
        Using frm = Open(Marked())
            ' Two modal windows are expected in order: the save dialog, then a message box whose
            ' text is read as it closes.
            Answer(AddressOf frm.tsbSave.PerformClick, SaveAs(file),
                   Sub(box) message = CloseMessage(box))
        End Using
        Assert.Equal("Unknown image format: .xyz", message)
        Assert.False(IO.File.Exists(file))
    End Sub

    <Fact>
    Sub AboutShowsTheFileVersionAndContact()
        Dim message As String = Nothing
        Using frm = Open(Marked())
            Answer(AddressOf frm.tsbAbout.PerformClick,
                   Sub(box) message = CloseMessage(box))
        End Using
        ' The earlier parts each end a line, so they are matched with vbCrLf; the last part is
        ' matched without one.
        Assert.Contains(" v1.0.0.0" & vbCrLf, message)
        Assert.Contains("  contact@imagetools.example" & vbCrLf, message)
        Assert.Contains("  www.imagetools.example", message)
    End Sub

End Class
