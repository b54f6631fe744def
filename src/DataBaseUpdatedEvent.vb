''' <summary>
''' Declares a bubbling event whose args take a FlarenetDataBase in the constructor and expose it
''' read-only.
''' </summary>
Public Class DataBaseUpdatedEventArgs
  Inherits EventArgs

  Private _dataBase As FlarenetDataBase

  ''' <summary>
  ''' Typed as Object, so subscribers must cast back to FlarenetDataBase to reach its members.
  ''' </summary>
  Public ReadOnly Property DataBase() As Object
    Get
      Return _dataBase
    End Get
  End Property

  Public Sub New(database As FlarenetDataBase)
    _dataBase = database
  End Sub

End Class

Public Class DataBaseUpdatedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of DataBaseUpdatedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
