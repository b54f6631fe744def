Imports AspenTech.Visualisation.CommonShell
Imports FlarenetFramework
Imports FlarenetFramework.Common
Imports Microsoft.Practices.Composite.Events
Imports Xunit

''' <summary>
''' Every fact that publishes builds its own EventAggregator, so no subscriber from one fact sees
''' another fact's publications. The one shared state is FlarenetApplication.Instance.CurrentCase,
''' which PublishedNodes overwrites before each use and leaves set afterwards.
''' </summary>
Public Class JobTests

  ''' <summary>
  ''' A unit operation that is not a Pipe, used to show that node publishing passes over other kinds
  ''' of unit operation.
  ''' </summary>
  Private Class Valve
    Inherits UnitOperationBase
  End Class

  ''' <summary>
  ''' Publishes the payload through a fresh aggregator as a module would, and returns what the
  ''' subscriber received.
  ''' </summary>
  Private Shared Function RoundTrip(Of TEvent As {New, RoutedCompositePresentationEvent(Of TPayload)}, TPayload)(payload As TPayload) As TPayload
    ' A fresh aggregator means the only subscriber is the one added below, so any extra or missing
    ' delivery shows up in the Single check.
    Dim aggregator As IEventAggregator = New EventAggregator()
    Dim received As New List(Of TPayload)
    ' GetEvent is called twice, and both calls must hand back the same event object. The stub
    ' aggregator caches one instance per event type on the first call. If it made a new one each
    ' time, received would stay empty and Assert.Single would fail.
    aggregator.GetEvent(Of TEvent)().Subscribe(Sub(p) received.Add(p))
    aggregator.GetEvent(Of TEvent)().Publish(payload)
    ' Assert.Single fails on zero deliveries and on two or more. Assert.Equal then checks that the
    ' delivered payload equals the published one, which covers Boolean and String payloads as well
    ' as args objects.
    Assert.Equal(payload, Assert.Single(received))
    ' The delivered payload is returned so callers can read its fields back, as the database and
    ' pipe-class checks do.
    Return received(0)
  End Function

  Private Shared Function PublishedNodes(currentCase As FlarenetCase) As List(Of String)
    Dim aggregator As IEventAggregator = New EventAggregator()
    Dim nodes As New List(Of String)
    aggregator.GetEvent(Of UpdateNavigationPaneNodeEvent)().Subscribe(
      Sub(e)
        ' The assertion runs inside the subscriber, so a wrong operation throws out of Publish and
        ' out of ShowPipeSubNodes, failing the calling fact.
        Assert.Equal(en_NodeOperator.Add, e.NodeOperation)
        nodes.Add(e.PipeName)
      End Sub)
    ' This must come before ShowPipeSubNodes, because the facts below show that the published
    ' names follow whichever case is current at that call.
    FlarenetApplication.Instance.CurrentCase = currentCase
    FlarenetPaneNames.ShowPipeSubNodes(aggregator)
    Return nodes
  End Function

  <Fact>
  Public Sub StandardPanesAreRequested()
    Dim aggregator As IEventAggregator = New EventAggregator()
    Dim shown As New List(Of String)
    ' Each pane becomes one string, for example "PalettePanel PFDPalettePane DockedRight 122x10".
    ' Width and Height are Doubles, and whole values print without decimals.
    aggregator.GetEvent(Of ShowScreenEvent)().Subscribe(Sub(e) shown.Add($"{e.ScreenFactoryKey} {e.PaneName} {e.InitialLocation} {e.InitialSize.Width}x{e.InitialSize.Height}"))
    FlarenetPaneNames.ShowPFDPalettePane(aggregator)
    FlarenetPaneNames.ShowPFDPane(aggregator)
    FlarenetPaneNames.ShowErrorListPane(aggregator)
    FlarenetPaneNames.ShowTracePane(aggregator)
    ' The expected order matches the four calls above, because the stub's Publish calls each
    ' subscriber straight away, before the next Show call runs.
    Assert.Equal({"PalettePanel PFDPalettePane DockedRight 122x10", "PFDScreen PFDPane Document 100x100",
                  "ErrorListPanel ErrorListPane DockedBottom 100x150", "TracePanel TracePane DockedBottom 100x150"}, shown)
  End Sub

  <Fact>
  Public Sub OneNodePerPipeInOrderOtherUnitOperationsSkipped()
    Dim currentCase As New FlarenetCase()
    currentCase.UnitOpManager.UnitOpertionObjects.Add(New Pipe With {.Name = "P-2"})
    currentCase.UnitOpManager.UnitOpertionObjects.Add(New Valve With {.Name = "V-1"})
    currentCase.UnitOpManager.UnitOpertionObjects.Add(New Pipe With {.Name = "P-1"})
    ' The Valve is dropped, and P-2 stays ahead of P-1, so nodes follow the order in which
    ' operations were added, not the order of their names.
    Assert.Equal({"P-2", "P-1"}, PublishedNodes(currentCase))
  End Sub

  <Fact>
  Public Sub EmptyCasePublishesNothing()
    ' With no unit operations, not one node event is published, so the subscriber's Add check
    ' never runs.
    Assert.Empty(PublishedNodes(New FlarenetCase()))
  End Sub

  <Fact>
  Public Sub ScreenSubjectsCarryWhatWasSet()
    Dim logger As New DataLoggerObject()
    Dim subject As New FlarenetScreenSubject(FlarenetNavigationGroupKeys.InputAndResultsGroup) With {.PipeName = "P-1", .MyDataLogger = logger}
    ' Before ScreenParent is set, it reads PipeNetwork.
    Assert.Equal(en_ScreenParent.PipeNetwork, subject.ScreenParent)
    subject.ScreenParent = en_ScreenParent.DataLogger
    Assert.Equal({"InputAndResults", "P-1", "DataLogger"}, {subject.NavigationGroupKey, subject.PipeName, subject.ScreenParent.ToString()})
    ' Assert.Same passes only if the subject holds the very logger instance it was given.
    Assert.Same(logger, subject.MyDataLogger)
    Dim uri As New Uri("http://localhost/help")
    Assert.Same(uri, New BrowserScreenSubject With {.Uri = uri}.Uri)
  End Sub

  <Fact>
  Public Sub EveryScreenFactoryKeyIsDistinct()
    ' GetFields returns the public fields, constants included, and GetValue(Nothing) reads each
    ' one as a shared value.
    Dim keys = GetType(FlarenetScreenFactoryKeys).GetFields().Select(Function(f) CStr(f.GetValue(Nothing))).ToList()
    ' The count is pinned, so adding or removing a screen factory key means changing 29 here.
    Assert.Equal(29, keys.Count)
    ' If any two fields held the same string, Distinct would return fewer items than keys, for
    ' example 28 against 29.
    Assert.Equal(keys.Count, keys.Distinct().Count())
  End Sub

  <Fact>
  Public Sub PFDNotificationsReachSubscribers()
    ' RoundTrip's constraint requires TEvent to be a routed event of TPayload, so each line here
    ' also fixes that event's payload type at build time.
    RoundTrip(Of PFDPaletteButtonMouseDownEvent, PFDPaletteButtonMouseDownEventArgs)(New PFDPaletteButtonMouseDownEventArgs With {.DragItem = "Pipe"})
    RoundTrip(Of PFDAddSourceFromImportEvent, PFDAddSourceFromImportEventArgs)(New PFDAddSourceFromImportEventArgs With {.Name = "S-1", .DragDataType = GetType(Pipe)})
    RoundTrip(Of PFDDeleteSouceFromImportEvent, PFDDeleteSouceFromImportEventArgs)(New PFDDeleteSouceFromImportEventArgs With {.UO = New Pipe()})
    RoundTrip(Of PFDRefreshUnitOperationTextEvent, PFDRefreshUnitOperationTextEventArgs)(New PFDRefreshUnitOperationTextEventArgs())
    RoundTrip(Of PFDResetValuesOnXYAxisEvent, PFDResetValuesOnXYAxisEventArgs)(New PFDResetValuesOnXYAxisEventArgs())
    ' Events that carry no data use a plain EventArgs payload.
    RoundTrip(Of DisablePFDButtonEvent, EventArgs)(New EventArgs())
  End Sub

  <Fact>
  Public Sub DataLoggerAndDynamicsNotificationsReachSubscribers()
    RoundTrip(Of UpdateDynamicStatusEvent, UpdateDynamicStatusEventArgs)(New UpdateDynamicStatusEventArgs())
    RoundTrip(Of UpdateMessagesEvent, UpdateMessagesEventArgs)(New UpdateMessagesEventArgs())
    RoundTrip(Of UpdateNavigationPaneNodeEvent, UpdateNavigationPaneNodeEventArgs)(New UpdateNavigationPaneNodeEventArgs With {.PipeName = "P-2", .OldName = "P-1", .NodeOperation = en_NodeOperator.Rename})
    RoundTrip(Of DeletePipeNodesEvent, DeletePipeNodesEventArgs)(New DeletePipeNodesEventArgs())
    RoundTrip(Of DeleteAllDataLoggerNodesEvent, EventArgs)(New EventArgs())
    RoundTrip(Of ExpendDataLoggerNodesEvent, EventArgs)(New EventArgs())
    RoundTrip(Of SelectDataLoggerChildNodeEvent, String)("Logger 1")
    RoundTrip(Of DisablePipeNodesEvent, DisablePipeNodesEventArgs)(New DisablePipeNodesEventArgs())
    RoundTrip(Of UpdateDynamicDataEvent, UpdateDynamicDataEventArgs)(New UpdateDynamicDataEventArgs())
    RoundTrip(Of UpdateDataLoggerUIEvent, EventArgs)(New EventArgs())
    RoundTrip(Of DeleteDataLoggerVariablesEvent, EventArgs)(New EventArgs())
    RoundTrip(Of UpdatePlotLegendEvent, UpdatePlotLegendEventArgs)(New UpdatePlotLegendEventArgs With {.OldValue = "a", .NewValue = "b"})
    RoundTrip(Of UpdateDataLoggerSampleIntervalEvent, EventArgs)(New EventArgs())
    RoundTrip(Of UpdateDataLoggerNameEvent, String)("Logger 2")
    RoundTrip(Of OnDynamicStopClicked, EventArgs)(New EventArgs())
    RoundTrip(Of OnIntegratorIntervalChanged, EventArgs)(New EventArgs())
    RoundTrip(Of SwitchPhasesClicked, String)("Vapour")
    RoundTrip(Of OnSolveMethodEndEvent, EventArgs)(New EventArgs())
    RoundTrip(Of DeleteDynamicDataEvent, EventArgs)(New EventArgs())
    ' A Boolean payload is compared by value in RoundTrip's Assert.Equal.
    RoundTrip(Of DisableControlOfPipeDetailResultEvent, Boolean)(True)
    RoundTrip(Of AddDataLoggerChildNodeEvent, AddDataLoggerChildNodeEventArgs)(New AddDataLoggerChildNodeEventArgs With {.MyDataLogger = New DataLoggerObject()})
    ' This event shares its payload type with AddDataLoggerChildNodeEvent; the fact below checks
    ' that the two still deliver separately.
    RoundTrip(Of AddDataLoggerChildNodeWhenLoadEvent, AddDataLoggerChildNodeEventArgs)(New AddDataLoggerChildNodeEventArgs())
    RoundTrip(Of DeleteDataLoggerChildNodeEvent, String)("Logger 1")
    RoundTrip(Of ChangeTheSeriesOfPlot, ChangeTheSeriesOfPlotEventArgs)(New ChangeTheSeriesOfPlotEventArgs With {.SelectedProperty = "Pressure", .ScrParent = en_ScreenParent.DataLogger})
  End Sub

  <Fact>
  Public Sub TheTwoAddDataLoggerEventsStayApart()
    Dim aggregator As IEventAggregator = New EventAggregator()
    Dim added As New List(Of AddDataLoggerChildNodeEventArgs)
    Dim loaded As New List(Of AddDataLoggerChildNodeEventArgs)
    ' The stub keys events by event type, not by payload type, so each of these events has its own
    ' subscriber list.
    aggregator.GetEvent(Of AddDataLoggerChildNodeEvent)().Subscribe(Sub(e) added.Add(e))
    aggregator.GetEvent(Of AddDataLoggerChildNodeWhenLoadEvent)().Subscribe(Sub(e) loaded.Add(e))
    Dim onAdd As New AddDataLoggerChildNodeEventArgs()
    Dim onLoad As New AddDataLoggerChildNodeEventArgs()
    aggregator.GetEvent(Of AddDataLoggerChildNodeEvent)().Publish(onAdd)
    aggregator.GetEvent(Of AddDataLoggerChildNodeWhenLoadEvent)().Publish(onLoad)
    ' Each list must hold exactly its own object, showing that neither publication reached the
    ' other event's subscriber.
    Assert.Same(onAdd, Assert.Single(added))
    Assert.Same(onLoad, Assert.Single(loaded))
  End Sub

  <Fact>
  Public Sub EditorAndNodeNotificationsReachSubscribers()
    RoundTrip(Of NodeUpdatedFromEditorEvent, NodeUpdatedFromEditorEventArgs)(New NodeUpdatedFromEditorEventArgs With {.Operation = NodeEditOperation.Deleted, .Nodes = New List(Of UnitOperationBase) From {New Pipe()}})
    RoundTrip(Of NodeUpdatedFromGridOrManagerEvent, NodeUpdatedFromGridOrManagerEventArgs)(New NodeUpdatedFromGridOrManagerEventArgs With {.Nodes = New Pipe()})
    RoundTrip(Of UpdateDynamicSourceScreenEvent, EventArgs)(New EventArgs())
    RoundTrip(Of SourceUOIgnoredChangedEvent, SourceUOIgnoredChangedEventArgs)(New SourceUOIgnoredChangedEventArgs())
    RoundTrip(Of ShowUnitOperationsEditorEvent, ShowUnitOperationsEditorEventArgs)(New ShowUnitOperationsEditorEventArgs With {.IsDynamicSource = "True"})
    RoundTrip(Of ActiveTheDynamicTabEvent, EventArgs)(New EventArgs())
  End Sub

  <Fact>
  Public Sub OnlyTheEditorAndDynamicTabEventsRouteDirect()
    ' Only types whose direct base is a constructed RoutedCompositePresentationEvent are picked. A
    ' class that derives from another event class would not be counted.
    Dim routed = GetType(FlarenetPaneNames).Assembly.GetTypes().Where(
      Function(t) t.BaseType IsNot Nothing AndAlso t.BaseType.IsGenericType AndAlso t.BaseType.GetGenericTypeDefinition() Is GetType(RoutedCompositePresentationEvent(Of ))).ToList()
    ' The number of routed event types is pinned, so adding or removing an event means changing 43
    ' here.
    Assert.Equal(43, routed.Count)
    For Each t In routed
      Dim expected = If(t Is GetType(ShowUnitOperationsEditorEvent) OrElse t Is GetType(ActiveTheDynamicTabEvent),
                        CompositeEventRoutingStrategy.Direct, CompositeEventRoutingStrategy.Bubble)
      ' The type name is put on both sides so that a failure message names the event.
      ' RoutingStrategy is read through a late-bound call on Object, and each event type must have
      ' a parameterless constructor.
      Assert.Equal($"{t.Name} {expected}", $"{t.Name} {Activator.CreateInstance(t).RoutingStrategy}")
    Next
  End Sub

  <Fact>
  Public Sub DatabaseOptionsAndScenarioNotificationsReachSubscribers()
    ' The value passed to the constructor is read back from the payload the subscriber received.
    Assert.Equal(FlarenetDataBase.Fittings, RoundTrip(Of DataBaseUpdatedEvent, DataBaseUpdatedEventArgs)(New DataBaseUpdatedEventArgs(FlarenetDataBase.Fittings)).DataBase)
    Assert.True(RoundTrip(Of EnableDatabaseNavigatorViewEvent, EnableDatabaseNavigatorViewEventArgs)(New EnableDatabaseNavigatorViewEventArgs(True)).Status)
    ' In VB, "8""" is the text 8 followed by one double-quote character.
    Dim pipeClass = RoundTrip(Of PipeClassUpdatedEvent, PipeClassUpdatedEventArgs)(New PipeClassUpdatedEventArgs("8""", en_Material.StainlessSteel))
    ' Material is compared as its name, so both values fit in one string array.
    Assert.Equal({"8""", "StainlessSteel"}, {pipeClass.Nominal, pipeClass.Material.ToString()})
    RoundTrip(Of CalcOptionsEditedEvent, CalcOptionsEditedEventArgs)(New CalcOptionsEditedEventArgs())
    RoundTrip(Of PreferencesEditedEvent, PreferencesEditedEventArgs)(New PreferencesEditedEventArgs())
    Assert.True(RoundTrip(Of SavePhasePropertiesChangedEvent, SavePhasePropertiesChangedEventArgs)(New SavePhasePropertiesChangedEventArgs(True)).Status)
    RoundTrip(Of CurrentScenarioChangedEvent, CurrentScenarioChangedEventArgs)(New CurrentScenarioChangedEventArgs())
  End Sub

End Class
