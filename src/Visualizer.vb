<Assembly: DebuggerVisualizer(GetType(Visualizer), Target:=GetType(Bitmap), Description:="Image Visualizer")>

''' <summary>
''' What the debugger calls on an inspected image: shows it in a PreviewForm.
''' </summary>
Public Class Visualizer
    Inherits DialogDebuggerVisualizer

    Protected Overrides Sub Show(ByVal windowService As IDialogVisualizerService, ByVal objectProvider As IVisualizerObjectProvider)
        Using frm As New PreviewForm
            frm.picPreview.Image = objectProvider.GetObject()
            windowService.ShowDialog(frm)
        End Using
    End Sub

End Class
