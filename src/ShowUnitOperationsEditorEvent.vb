' Declares two events with Direct routing instead of Bubble. One carries a list of unit operations
' and a string flag for the editor; the other carries plain EventArgs. The args start with an
' empty list and an empty string.
Imports FlarenetFramework

Public Class ShowUnitOperationsEditorEventArgs
  Inherits EventArgs

  ''' <summary>
  ''' Created empty, so Operations can be used without a publisher supplying a list.
  ''' </summary>
  Private _operations As New List(Of UnitOperationBase)
  Private _isDynamicSource As String = ""

  Property Operations() As List(Of UnitOperationBase)
    Set(value As List(Of FlarenetFramework.UnitOperationBase))
      _operations = value
    End Set
    Get
      Return _operations
    End Get
  End Property

  ''' <summary>
  ''' A String, not a Boolean, starting empty; subscribers have to compare against the exact text
  ''' publishers put here.
  ''' </summary>
  Property IsDynamicSource() As String
    Set(value As String)
      _isDynamicSource = value
    End Set
    Get
      Return _isDynamicSource
    End Get
  End Property

End Class

Public Class ShowUnitOperationsEditorEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of ShowUnitOperationsEditorEventArgs)

  Sub New()
    ' Direct routing, unlike the Bubble routing of the other events in this set.
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Direct
  End Sub
End Class

Public Class ActiveTheDynamicTabEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of EventArgs)

  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Direct
  End Sub
End Class
