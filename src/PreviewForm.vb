' Shows an already loaded image in a scrollable panel, with toolbar buttons to switch between
' fitting it to the panel and showing it at actual size, turn or mirror it, and save it. Every
' transform replaces the picture box's image and then calls CentreImage, which repositions the
' box. ShowInfo refreshes the size and format text in the status label. All of these read
' picPreview.Image, so it must hold an image before the form loads.
Imports System.IO

Public Class PreviewForm

#Region " Private Methods "
    ''' <summary>
    ''' Stretch docks the box to fill the panel and zooms the image to fit while keeping its aspect
    ''' ratio. Otherwise the box takes the image's own size and starts at the origin so the panel
    ''' can scroll it.
    ''' </summary>
    Private Sub SetStretch()
        If Me.tsbStretch.Checked Then
            Me.picPreview.Dock = DockStyle.Fill
            Me.picPreview.SizeMode = PictureBoxSizeMode.Zoom
            Me.picPreview.Location = New Point(0, 0)
        Else
            Me.picPreview.Dock = DockStyle.None
            Me.picPreview.Location = New Point(0, 0)
            Me.picPreview.SizeMode = PictureBoxSizeMode.AutoSize
        End If

        CentreImage()
    End Sub

    ''' <summary>
    ''' Centres each axis only where the image is smaller than the panel. For example, a
    ''' 500-pixel-wide image in an 800-pixel panel gets x = 150. A larger axis keeps its current
    ''' offset for scrolling.
    ''' </summary>
    Private Sub CentreImage()
        If Not Me.tsbStretch.Checked Then
            Dim x As Integer
            Dim y As Integer

            If Me.picPreview.Width < Me.pnlImageContainer.Width Then
                x = (Me.pnlImageContainer.Width - Me.picPreview.Width) \ 2
            Else
                x = Me.picPreview.Left
            End If

            If Me.picPreview.Height < Me.pnlImageContainer.Height Then
                y = (Me.pnlImageContainer.Height - Me.picPreview.Height) \ 2
            Else
                y = Me.picPreview.Top
            End If

            Me.picPreview.Location = New Point(x, y)
        End If
    End Sub

    Private Sub ShowInfo()
        ' Throws if no image is loaded. Stripping "Format" turns a value such as Format24bppRgb
        ' into 24bppRgb.
        With Me.picPreview.Image
            Me.tslblImageInfo.Text = "Size: " & .Width & " x " & .Height & " pixels. Format: " & Replace(.PixelFormat.ToString(), "Format", "")
        End With
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub PreviewForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Switching stretch on and then off leaves the form unstretched, with the box sized to the
        ' image and centred.
        Me.tsbStretch.Checked = True
        SetStretch()
        Me.tsbStretch.Checked = False
        SetStretch()

        ShowInfo()
    End Sub

    Private Sub pnlImageContainer_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles pnlImageContainer.Resize
        CentreImage()
    End Sub

    Private Sub tsbRotLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRotLeft.Click
        Dim img As Image

        ' Turned on a copy: once it has drawn an image, Mono's libgdiplus 6.1 leaves a flip undone
        ' and crashes on turning a 24-bit one.
        img = Me.picPreview.Image.Clone()
        ' Rotating swaps width and height, so the location is reset before centring. For example,
        ' a 300-pixel-high image centred at y = 100 in a 500-pixel panel becomes 600 pixels high
        ' and would otherwise keep y = 100 instead of starting at 0.
        img.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Me.picPreview.Image = img
        Me.picPreview.Location = New Point(0, 0)
        CentreImage()
        ' The dimensions changed, so the size shown in the status label is refreshed.
        ShowInfo()
    End Sub

    Private Sub tsbRotRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRotRight.Click
        Dim img As Image

        img = Me.picPreview.Image.Clone()
        img.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Me.picPreview.Image = img
        Me.picPreview.Location = New Point(0, 0)
        CentreImage()
        ShowInfo()
    End Sub

    Private Sub tsbMirror_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbMirror.Click
        Dim img As Image

        img = Me.picPreview.Image.Clone()
        ' Mirroring keeps the dimensions, so there is no location reset or info refresh.
        img.RotateFlip(RotateFlipType.RotateNoneFlipX)
        Me.picPreview.Image = img
        CentreImage()
    End Sub

    Private Sub tsbFlip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbFlip.Click
        Dim img As Image

        img = Me.picPreview.Image.Clone()
        ' Rotating 180 degrees and then flipping horizontally gives a vertical flip.
        img.RotateFlip(RotateFlipType.Rotate180FlipX)
        Me.picPreview.Image = img
        CentreImage()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Dim dlg As New SaveFileDialog
        With dlg
            .AddExtension = True
            ' With AddExtension set, a name typed without an extension gets .jpg.
            .DefaultExt = "jpg"
            .Filter = "JPEG files (*.jpg)|*.jpg|GIF files (*.gif)|*.gif|PNG files (*.png)|*.png|Bitmap files (*.bmp)|*.bmp|TIFF files (*.tif)|*.tif;*.tiff"
            .FilterIndex = 0
            .OverwritePrompt = True
            .ShowHelp = False
            .Title = "Save image"
            .ValidateNames = True

            If .ShowDialog() = DialogResult.OK Then
                ' The extension is lower-cased, so .JPG and .Tiff still match. Any other extension
                ' only shows a warning, and nothing is written.
                Select Case LCase(Path.GetExtension(.FileName))
                    Case ".jpg"
                        Me.picPreview.Image.Save(.FileName, Imaging.ImageFormat.Jpeg)
                    Case ".gif"
                        Me.picPreview.Image.Save(.FileName, Imaging.ImageFormat.Gif)
                    Case ".png"
                        Me.picPreview.Image.Save(.FileName, Imaging.ImageFormat.Png)
                    Case ".bmp"
                        Me.picPreview.Image.Save(.FileName, Imaging.ImageFormat.Bmp)
                    Case ".tif", ".tiff"
                        Me.picPreview.Image.Save(.FileName, Imaging.ImageFormat.Tiff)
                    Case Else
                        MsgBox("Unknown image format: " & Path.GetExtension(.FileName), MsgBoxStyle.Exclamation)
                End Select
            End If
        End With
    End Sub

    Private Sub tsbStretch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbStretch.Click
        SetStretch()
    End Sub

    Private Sub pnlImageContainer_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles pnlImageContainer.Scroll
        ' Repaints the panel and its picture box at once while it scrolls.
        Me.pnlImageContainer.Refresh()
    End Sub

    Private Sub tsbAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAbout.Click
        Dim message As New System.Text.StringBuilder

        ' The version shown is the file version read from the running assembly's file.
        message.Append("SylaVik v" & FileVersionInfo.GetVersionInfo(Me.GetType().Assembly.Location).FileVersion & vbCrLf)
        message.Append(vbCrLf)
        message.Append("Copyright © Jordan Sample, 2007" & vbCrLf)
        message.Append(vbCrLf)
        message.Append("I can be contacted at the following address:" & vbCrLf)
        message.Append("  contact@imagetools.example" & vbCrLf)
        message.Append(vbCrLf)
        message.Append("For updates and other products, visit my web site:" & vbCrLf)
        message.Append("  www.imagetools.example")

        MsgBox(message.ToString(), MsgBoxStyle.Information)
    End Sub

#End Region

End Class
