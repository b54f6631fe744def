''' <summary>
''' Declares an args class with no members and a bubbling event using it, so subscribers receive a
''' signal with no data.
''' </summary>
Public Class CalcOptionsEditedEventArgs
  Inherits EventArgs

End Class

Public Class CalcOptionsEditedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of CalcOptionsEditedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
