Imports AspenTech.Visualisation.CommonShell
Imports FlarenetFramework
''' <summary>
''' Event Arguments of Update Dynamic Status Event
''' </summary>
Public Class UpdateDynamicStatusEventArgs
    Inherits EventArgs

End Class

''' <summary>
''' Event definition: UpdateDynamicStatusEvent to update the dynamic status in the Shell
''' </summary>
Public Class UpdateDynamicStatusEvent
    Inherits RoutedCompositePresentationEvent(Of UpdateDynamicStatusEventArgs)
    ''' <summary>
    ''' Set in the constructor so every instance routes as bubbled without the publisher choosing
    ''' it. Each event in this file does the same.
    ''' </summary>
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub
End Class

''' <summary>
''' Event Arguments of Update Messages Event
''' </summary>
Public Class UpdateMessagesEventArgs
    Inherits EventArgs

End Class

''' <summary>
''' Event definition: UpdateMessagesEvent to add status messages to Shell output window
''' </summary>
Public Class UpdateMessagesEvent
    Inherits RoutedCompositePresentationEvent(Of UpdateMessagesEventArgs)
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub
End Class
''' <summary>
''' Event Arguments of Update Navigation Pane Node Event
''' </summary>
Public Class UpdateNavigationPaneNodeEventArgs
    Inherits EventArgs
    Private m_PipeName As String
    Private m_OldName As String

    ''' <summary>
    ''' If never set, NodeOperation holds the zero value of Common.en_NodeOperator, and both name
    ''' fields stay Nothing.
    ''' </summary>
    Private m_Operation As Common.en_NodeOperator
    Public Property PipeName() As String
        Get
            Return m_PipeName
        End Get
        Set(ByVal value As String)
            m_PipeName = value
        End Set
    End Property

    Public Property NodeOperation() As Common.en_NodeOperator
        Get
            Return m_Operation
        End Get
        Set(ByVal value As Common.en_NodeOperator)
            m_Operation = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing unless the publisher sets it. It is stored separately from PipeName.
    ''' </summary>
    Public Property OldName() As String
        Get
            Return m_OldName
        End Get
        Set(ByVal value As String)
            m_OldName = value
        End Set
    End Property
End Class
''' <summary>
''' UpdateNavigationPaneNodeEvent is triggered when user edit in Data Logger View
''' </summary>
Public Class UpdateNavigationPaneNodeEvent
    Inherits RoutedCompositePresentationEvent(Of UpdateNavigationPaneNodeEventArgs)
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub
End Class

''' <summary>
''' Event Arguments of Delete Pipe Nodes Event
''' </summary>
Public Class DeletePipeNodesEventArgs
    Inherits EventArgs

End Class
''' <summary>
''' Event that deletes pipe nodes in the Data Logger Navigation Pane
''' </summary>
Public Class DeletePipeNodesEvent
    Inherits RoutedCompositePresentationEvent(Of DeletePipeNodesEventArgs)
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub
End Class
''' <summary>
''' Event that deletes all nodes of the Data Logger Tree 
''' </summary>
Public Class DeleteAllDataLoggerNodesEvent
    Inherits RoutedCompositePresentationEvent(Of EventArgs)
    ''' <summary>
    ''' The payload is a plain EventArgs, so this event carries no data beyond its own type.
    ''' </summary>
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub

End Class
''' <summary>
''' Event that expands the Data Logger Tree 
''' </summary>
Public Class ExpendDataLoggerNodesEvent
    Inherits RoutedCompositePresentationEvent(Of EventArgs)
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub

End Class
''' <summary>
''' Event that Selects a Child Node Item in Data Logger Navigation Pane
''' </summary>
Public Class SelectDataLoggerChildNodeEvent
    Inherits RoutedCompositePresentationEvent(Of String)
    ''' <summary>
    ''' The payload is a String, not an EventArgs type. That string is all a subscriber receives.
    ''' </summary>
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub

End Class
''' <summary>
''' Event Arguments of Disable Pipe nodes in Data Logger Navigation Pane
''' </summary>
Public Class DisablePipeNodesEventArgs
    Inherits EventArgs

End Class
''' <summary>
''' Event to disable the pipes.
''' </summary>
Public Class DisablePipeNodesEvent
    Inherits RoutedCompositePresentationEvent(Of DisablePipeNodesEventArgs)
    Public Sub New()
        Me.RoutingStrategy = CompositeEventRoutingStrategy.Bubble
    End Sub
End Class
