' Stand-in for the host shell (AspenTech.Visualisation.CommonShell): only the types and members that
' src/ uses, so that its events and pane helpers build and run. The shell itself is not rebuilt.
Imports Microsoft.Practices.Composite.Events

Namespace Global.AspenTech.Visualisation.CommonShell

  Public Enum CompositeEventRoutingStrategy
    Bubble
    Direct
  End Enum

  Public Class RoutedCompositePresentationEvent(Of TPayload)
    Inherits CompositePresentationEvent(Of TPayload)

    Public Property RoutingStrategy As CompositeEventRoutingStrategy
  End Class

  Public Class ScreenSubject
    Public Property NavigationGroupKey As String
  End Class

  Public Enum ScreenLocation
    DockedRight
    DockedBottom
    Document
  End Enum

  Public Class ShowScreenEventArgs
    Inherits EventArgs

    Public Property ScreenFactoryKey As String
    Public Property PaneName As String
    Public Property InitialLocation As ScreenLocation
    Public Property InitialSize As System.Windows.Size
  End Class

  Public Class ShowScreenEvent
    Inherits RoutedCompositePresentationEvent(Of ShowScreenEventArgs)
  End Class

End Namespace
