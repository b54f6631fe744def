''' <summary>
''' Declares an empty args class and a bubbling event using it, so subscribers receive a signal
''' without any data.
''' </summary>
Public Class PFDRefreshUnitOperationTextEventArgs
  Inherits EventArgs

End Class

Public Class PFDRefreshUnitOperationTextEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PFDRefreshUnitOperationTextEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
