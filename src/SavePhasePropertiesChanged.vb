''' <summary>
''' Declares a bubbling event whose args carry one Boolean status, set through the constructor and
''' changeable later.
''' </summary>
Public Class SavePhasePropertiesChangedEventArgs
  Inherits EventArgs
  Private _Status As Boolean
  Public Sub New(status As Boolean)
    ' Goes through the property rather than the field, so any setter logic also runs here.
    Me.Status = status
  End Sub

  Public Property Status As Boolean
    Set(value As Boolean)
      _Status = value
    End Set
    Get
      Return _Status
    End Get
  End Property
End Class

Public Class SavePhasePropertiesChangedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of SavePhasePropertiesChangedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
