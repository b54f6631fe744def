''' <summary>
''' Bubbling event that reuses AddDataLoggerChildNodeEventArgs, so its subscribers get the same data
''' logger payload as the add event.
''' </summary>
Public Class AddDataLoggerChildNodeWhenLoadEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of AddDataLoggerChildNodeEventArgs)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub

End Class
