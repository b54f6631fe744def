''' <summary>
''' Declares an empty args class and a bubbling event using it, so subscribers get a bare signal
''' with no payload.
''' </summary>
Public Class CurrentScenarioChangedEventArgs
  Inherits EventArgs

End Class

Public Class CurrentScenarioChangedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of CurrentScenarioChangedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
