''' <summary>
''' Plays the debugger's part: shows the image file named on the command line in the visualizer
''' that the visualizer assembly registers for that image's type.
''' </summary>
Module Program

    Sub Main(ByVal args As String())
        Dim img As Image = Image.FromFile(args(0))

        For Each attr As DebuggerVisualizerAttribute In GetType(PreviewForm).Assembly.GetCustomAttributes(GetType(DebuggerVisualizerAttribute), False)
            If attr.Target Is img.GetType() Then
                Dim host As New VisualizerDevelopmentHost(img, Type.GetType(attr.VisualizerTypeName, True))
                host.ShowVisualizer()
            End If
        Next
    End Sub

End Module
