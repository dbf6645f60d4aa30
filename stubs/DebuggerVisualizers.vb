' Stand-in for the debugger's visualizer API (the debugger itself is the host and is not
' rebuilt here). It holds only what the visualizer and the example call.

''' <summary>What the visualizer uses to show its window.</summary>
Public Interface IDialogVisualizerService
    Function ShowDialog(ByVal form As Form) As DialogResult
End Interface

''' <summary>What hands the visualizer the inspected object.</summary>
Public Interface IVisualizerObjectProvider
    Function GetObject() As Object
End Interface

''' <summary>Base of a visualizer that shows the object in a modal window.</summary>
Public MustInherit Class DialogDebuggerVisualizer
    Protected Friend MustOverride Sub Show(ByVal windowService As IDialogVisualizerService, ByVal objectProvider As IVisualizerObjectProvider)
End Class

''' <summary>Runs a visualizer on an object outside the debugger.</summary>
Public Class VisualizerDevelopmentHost
    Implements IDialogVisualizerService, IVisualizerObjectProvider

    Private ReadOnly objectToVisualize As Object
    Private ReadOnly visualizerType As Type

    Public Sub New(ByVal objectToVisualize As Object, ByVal visualizerType As Type)
        Me.objectToVisualize = objectToVisualize
        Me.visualizerType = visualizerType
    End Sub

    Public Sub ShowVisualizer()
        Dim visualizer As DialogDebuggerVisualizer = Activator.CreateInstance(Me.visualizerType)
        visualizer.Show(Me, Me)
    End Sub

    Public Function ShowDialog(ByVal form As Form) As DialogResult Implements IDialogVisualizerService.ShowDialog
        Return form.ShowDialog()
    End Function

    Public Function GetObject() As Object Implements IVisualizerObjectProvider.GetObject
        Return Me.objectToVisualize
    End Function
End Class
