''' <summary>
''' Declares an empty args class and a bubbling event using it, so subscribers get a signal with no
''' payload.
''' </summary>
Public Class PreferencesEditedEventArgs
  Inherits EventArgs

End Class

Public Class PreferencesEditedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PreferencesEditedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
