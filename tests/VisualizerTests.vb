''' <summary>
''' Checks that a visualizer run through the development host opens PreviewForm modally on the very
''' bitmap supplied.
''' </summary>
Public Class VisualizerTests

    <Fact>
    Sub TheDebuggerOpensTheImageInPreviewForm()
        Dim bmp As New Bitmap(401, 201)
        Dim shown As Image = Nothing
        Dim info As String = Nothing
        Answer(AddressOf New VisualizerDevelopmentHost(bmp, GetType(Visualizer)).ShowVisualizer,
               Sub(frm)
                   shown = DirectCast(frm, PreviewForm).picPreview.Image
                   info = DirectCast(frm, PreviewForm).tslblImageInfo.Text
                   frm.Close()
               End Sub)
        ' Same, not Equal: the host hands back its own reference, so the form must show the
        ' original bitmap.
        Assert.Same(bmp, shown)
        Assert.Equal("Size: 401 x 201 pixels. Format: 32bppArgb", info)
    End Sub

End Class
