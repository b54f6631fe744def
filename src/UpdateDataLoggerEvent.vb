' Declares three bubbling events. Two carry plain EventArgs with no data, and one carries a bare
' Boolean as its payload.
Imports FlarenetFramework

Public Class OnSolveMethodEndEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub
End Class

Public Class DeleteDynamicDataEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub
End Class

''' <summary>
''' The payload is a Boolean itself, so subscribers receive the flag without an args wrapper.
''' </summary>
Public Class DisableControlOfPipeDetailResultEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of Boolean)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
