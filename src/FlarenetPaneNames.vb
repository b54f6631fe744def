' Names the shell's fixed panes and opens each one by publishing a ShowScreenEvent through the
' aggregator the caller passes in. Each Show method pairs a panel or screen key from
' FlarenetScreenFactoryKeys with a pane name from here, plus a starting dock location and size, so
' the shell's subscriber knows what to create and where. ShowPipeSubNodes instead walks the
' current case's pipes and publishes one navigation-node update for each pipe name. The class
' keeps no state between calls.
Imports AspenTech.Visualisation.CommonShell
Imports Microsoft.Practices.Composite.Events

Public Class FlarenetPaneNames

  ''' <summary>
  ''' With no As clause these fields are typed Object; each holds the pane name that one Show method
  ''' below publishes.
  ''' </summary>
  Public Shared ReadOnly PFDPalettePane = "PFDPalettePane"
  Public Shared ReadOnly PFDPane = "PFDPane"
  Public Shared ReadOnly ErrorListPane = "ErrorListPane"
  Public Shared ReadOnly TracePane = "TracePane"

  Public Shared Sub ShowPFDPalettePane(aggregator As IEventAggregator)
    Dim eventArgs = New ShowScreenEventArgs
    eventArgs.ScreenFactoryKey = FlarenetScreenFactoryKeys.PalettePanelKey
    eventArgs.PaneName = PFDPalettePane

    eventArgs.InitialLocation = ScreenLocation.DockedRight
    ' Windows.Size takes width first, so this asks for a pane 122 wide and 10 high.
    eventArgs.InitialSize = New Windows.Size(122, 10)
    ' Publishing only hands the args to ShowScreenEvent subscribers; the pane itself is built by
    ' whichever subscriber handles it.
    aggregator.GetEvent(Of ShowScreenEvent)().Publish(eventArgs)
  End Sub

  Public Shared Sub ShowPFDPane(aggregator As IEventAggregator)
    Dim eventArgs = New ShowScreenEventArgs
    eventArgs.ScreenFactoryKey = FlarenetScreenFactoryKeys.PFDScreenKey
    eventArgs.PaneName = PFDPane

    ' Document places the PFD in the main document area instead of a docked side.
    eventArgs.InitialLocation = ScreenLocation.Document
    eventArgs.InitialSize = New Windows.Size(100, 100)
    aggregator.GetEvent(Of ShowScreenEvent)().Publish(eventArgs)
  End Sub

  Public Shared Sub ShowErrorListPane(aggregator As IEventAggregator)
    Dim eventArgs = New ShowScreenEventArgs
    eventArgs.ScreenFactoryKey = FlarenetScreenFactoryKeys.ErrorListPanelKey
    eventArgs.PaneName = ErrorListPane

    ' The error list and trace panes share the bottom dock and the same 100 by 150 starting size.
    eventArgs.InitialLocation = ScreenLocation.DockedBottom
    eventArgs.InitialSize = New Windows.Size(100, 150)
    aggregator.GetEvent(Of ShowScreenEvent)().Publish(eventArgs)
  End Sub

  Public Shared Sub ShowTracePane(aggregator As IEventAggregator)
    Dim eventArgs = New ShowScreenEventArgs
    eventArgs.ScreenFactoryKey = FlarenetScreenFactoryKeys.TracePanelKey
    eventArgs.PaneName = TracePane

    eventArgs.InitialLocation = ScreenLocation.DockedBottom
    eventArgs.InitialSize = New Windows.Size(100, 150)
    aggregator.GetEvent(Of ShowScreenEvent)().Publish(eventArgs)
  End Sub


  ''' <summary>
  ''' Reads FlarenetApplication.Instance.CurrentCase directly, so a current case must exist before
  ''' this is called.
  ''' </summary>
  Public Shared Sub ShowPipeSubNodes(aggregator As IEventAggregator)

    ' OfType keeps only Pipe objects, so a case holding three pipes and two other unit operations
    ' publishes three events; with no pipes the loop publishes nothing.
    For Each PipeName As String In From p As FlarenetFramework.Pipe In FlarenetFramework.FlarenetApplication.Instance.CurrentCase.UnitOpManager.UnitOpertionObjects.OfType(Of FlarenetFramework.Pipe)() Select p.Name

      ' A fresh args object per pipe, so each published event carries only its own PipeName.
      Dim args = New UpdateNavigationPaneNodeEventArgs()
      args.PipeName = PipeName
      aggregator.GetEvent(Of UpdateNavigationPaneNodeEvent).Publish(args)

    Next

  End Sub

End Class
