''' <summary>
''' Declares an empty args class and a bubbling event using it, so the event is a pure signal.
''' </summary>
Public Class PFDResetValuesOnXYAxisEventArgs
  Inherits EventArgs

End Class

Public Class PFDResetValuesOnXYAxisEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PFDResetValuesOnXYAxisEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
