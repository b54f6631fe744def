''' <summary>
''' Bubbling event whose payload is plain EventArgs, so it carries no data.
''' </summary>
Public Class DisablePFDButtonEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
