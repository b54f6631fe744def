' Declares events about unit operations changed from an editor or from a grid or manager, plus a
' data-free refresh event for the dynamic source screen. The editor args carry the operation kind,
' the editor as Object and a list of UnitOperationBase; the grid-or-manager args carry only an
' untyped Nodes value. All three events bubble.
Imports FlarenetFramework

Public Class NodeUpdatedFromEditorEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Starts as Modified, so a publisher that only fills Nodes reports a modification.
    ''' </summary>
    Private _operation As NodeEditOperation = NodeEditOperation.Modified
    ''' <summary>
    ''' Typed Object, so subscribers must cast to whichever editor type they expect.
    ''' </summary>
    Private _editor As Object
    ''' <summary>
    ''' Created empty, so Nodes is not Nothing unless a publisher assigns Nothing; subscribers can
    ''' add to it or loop over it straight away.
    ''' </summary>
    Private _nodes As New List(Of FlarenetFramework.UnitOperationBase)

    Property Operation As NodeEditOperation
        Set(value As NodeEditOperation)
            _operation = value
        End Set
        Get
            Return _operation
        End Get
    End Property


    Property Editor As Object
        Set(value As Object)
            _editor = value
        End Set
        Get
            Return _editor
        End Get
    End Property

    Property Nodes As List(Of FlarenetFramework.UnitOperationBase)
        Set(value As List(Of FlarenetFramework.UnitOperationBase))
            _nodes = value
        End Set
        Get
            Return _nodes
        End Get
    End Property


End Class

Public Class NodeUpdatedFromEditorEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of NodeUpdatedFromEditorEventArgs)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub
End Class

Public Class UpdateDynamicSourceScreenEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub
End Class

Public Class NodeUpdatedFromGridOrManagerEventArgs
    Inherits EventArgs

    Private _operation As NodeEditOperation = NodeEditOperation.Modified
    Private _nodes As Object

    ''' <summary>
    ''' Untyped, so a publisher may pass one node or a whole collection, and subscribers must check
    ''' the runtime type before use.
    ''' </summary>
    Property Nodes As Object
        Set(value As Object)
            _nodes = value
        End Set
        Get
            Return _nodes
        End Get
    End Property

End Class

Public Class NodeUpdatedFromGridOrManagerEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of NodeUpdatedFromGridOrManagerEventArgs)

    Sub New()
        RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub
End Class
