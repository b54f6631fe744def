' Replacement: a small working stand-in for the composite event aggregator
' (Microsoft.Practices.Composite.Events), which no registry here serves. Written from the calls in
' this repo: the aggregator hands out one event per event type, and an event calls each
' subscriber with the payload that was published.
Namespace Global.Microsoft.Practices.Composite.Events

  Public Interface IEventAggregator
    Function GetEvent(Of TEventType As New)() As TEventType
  End Interface

  Public Class EventAggregator
    Implements IEventAggregator

    Private ReadOnly _events As New Dictionary(Of Type, Object)

    Public Function GetEvent(Of TEventType As New)() As TEventType Implements IEventAggregator.GetEvent
      Dim existing As Object = Nothing
      If Not _events.TryGetValue(GetType(TEventType), existing) Then
        existing = New TEventType()
        _events.Add(GetType(TEventType), existing)
      End If
      Return DirectCast(existing, TEventType)
    End Function
  End Class

  Public Class CompositePresentationEvent(Of TPayload)
    Private ReadOnly _subscribers As New List(Of Action(Of TPayload))

    Public Sub Subscribe(action As Action(Of TPayload))
      _subscribers.Add(action)
    End Sub

    Public Sub Publish(payload As TPayload)
      For Each subscriber In _subscribers.ToArray()
        subscriber(payload)
      Next
    End Sub
  End Class

End Namespace
