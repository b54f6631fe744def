''' <summary>
''' Defines a bubbling shell event whose args carry a data logger object; the constructor sets
''' Bubble routing, and publishers fill MyDataLogger before publishing.
''' </summary>
Public Class AddDataLoggerChildNodeEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of AddDataLoggerChildNodeEventArgs)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub

End Class

Public Class AddDataLoggerChildNodeEventArgs
    Inherits EventArgs


    Private m_dataLoggerObject As FlarenetFramework.DataLoggerObject
    ''' <summary>
    ''' Nothing checks the value, so subscribers get whatever the publisher assigned, including
    ''' Nothing.
    ''' </summary>
    Property MyDataLogger() As FlarenetFramework.DataLoggerObject
        Get
            Return m_dataLoggerObject
        End Get
        Set(value As FlarenetFramework.DataLoggerObject)
            m_dataLoggerObject = value
        End Set
    End Property

End Class
