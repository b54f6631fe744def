''' <summary>
''' Bubbling event whose payload is a bare String rather than an args class.
''' </summary>
Public Class DeleteDataLoggerChildNodeEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of String)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub

End Class
