Imports AspenTech.Visualisation.CommonShell
Imports FlarenetFramework
Imports FlarenetInfrastructure
Imports Microsoft.Practices.Composite.Events

''' <summary>
''' What a module of the shell does with the library: asks for the standard panes, then lists the
''' pipes of the current case, one named on the command line each.
''' </summary>
Module Program

  Sub Main(args As String())
    Dim aggregator As IEventAggregator = New EventAggregator()
    aggregator.GetEvent(Of ShowScreenEvent)().Subscribe(
      Sub(e) Console.WriteLine("show {0} as {1}, {2}, {3} x {4}", e.ScreenFactoryKey, e.PaneName, e.InitialLocation, e.InitialSize.Width, e.InitialSize.Height))
    aggregator.GetEvent(Of UpdateNavigationPaneNodeEvent)().Subscribe(Sub(e) Console.WriteLine("node {0}", e.PipeName))

    FlarenetPaneNames.ShowPFDPalettePane(aggregator)
    FlarenetPaneNames.ShowPFDPane(aggregator)
    FlarenetPaneNames.ShowErrorListPane(aggregator)
    FlarenetPaneNames.ShowTracePane(aggregator)

    Dim currentCase As New FlarenetCase()
    For Each pipeName In args
      currentCase.UnitOpManager.UnitOpertionObjects.Add(New Pipe With {.Name = pipeName})
    Next
    FlarenetApplication.Instance.CurrentCase = currentCase
    FlarenetPaneNames.ShowPipeSubNodes(aggregator)
  End Sub

End Module
