''' <summary>
''' Declares an empty args class and a bubbling event using it, a signal with no data.
''' </summary>
Public Class SourceUOIgnoredChangedEventArgs
  Inherits EventArgs
End Class

Public Class SourceUOIgnoredChangedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of SourceUOIgnoredChangedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
