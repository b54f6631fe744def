' Declares nine bubbling events for dynamic data, data logger, plot legend and related updates.
' Six carry no data, either through an empty args class or plain EventArgs;
' UpdatePlotLegendEventArgs holds an old and a new string, and two events carry a bare String.
' Each constructor only sets Bubble routing, so how an event behaves beyond that comes from the
' shell base class and its subscribers.
Imports AspenTech.Visualisation.CommonShell

Public Class UpdateDynamicDataEventArgs
  Inherits EventArgs

End Class

''' <summary>
''' UpdateDynamicDataEventArgs has no members, so this event is a pure signal.
''' </summary>
Public Class UpdateDynamicDataEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of UpdateDynamicDataEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class


Public Class UpdateDataLoggerUIEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub
End Class


Public Class DeleteDataLoggerVariablesEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class

''' <summary>
''' Pairs the value being replaced with its replacement, so one event carries both; each is Nothing
''' until the publisher sets it.
''' </summary>
Public Class UpdatePlotLegendEventArgs
  Inherits EventArgs

  Private m_oldValue As String

  Property OldValue As String
    Get
      Return m_oldValue
    End Get
    Set(value As String)
      m_oldValue = value
    End Set
  End Property

  Private m_newValue As String

  Property NewValue As String
    Get
      Return m_newValue
    End Get
    Set(value As String)
      m_newValue = value
    End Set
  End Property

End Class


Public Class UpdatePlotLegendEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of UpdatePlotLegendEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub
End Class

Public Class UpdateDataLoggerSampleIntervalEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class

''' <summary>
''' The payload is the String itself, handed straight to subscribers without an args class.
''' </summary>
Public Class UpdateDataLoggerNameEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of String)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class

Public Class OnDynamicStopClicked
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class

Public Class OnIntegratorIntervalChanged
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()

    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class

''' <summary>
''' Also takes a bare String payload, so subscribers must know what text publishers send.
''' </summary>
Public Class SwitchPhasesClicked
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of String)

  Sub New()

    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class
