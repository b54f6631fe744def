''' <summary>
''' Holds the shared string keys that name each kind of screen to the shell's screen factory; a key
''' travels in ShowScreenEventArgs.ScreenFactoryKey, as FlarenetPaneNames does with the three panel
''' keys and PFDScreenKey.
''' </summary>
Public Class FlarenetScreenFactoryKeys
  ''' <summary>
  ''' Panel keys used by FlarenetPaneNames for docked panes; each value is the field name without
  ''' the Key suffix.
  ''' </summary>
  Public Shared ReadOnly PalettePanelKey As String = "PalettePanel"
  Public Shared ReadOnly ErrorListPanelKey As String = "ErrorListPanel"
  Public Shared ReadOnly TracePanelKey As String = "TracePanel"

  ''' <summary>
  ''' Screen keys are compared as strings, so changing a value here changes which screen a request
  ''' made with that key reaches.
  ''' </summary>
  Public Shared ReadOnly PFDScreenKey As String = "PFDScreen"
  Public Shared ReadOnly ProfileScreenKey As String = "ProfileScreen"
  Public Shared ReadOnly FlowMapScreenKey As String = "FlowMapScreen"
  Public Shared ReadOnly ComponentsScreenKey As String = "ComponentsScreen"
  Public Shared ReadOnly ScenariosScreenKey As String = "ScenariosScreen"
  Public Shared ReadOnly PipesScreenKey As String = "PipesScreen"
  Public Shared ReadOnly SourcesScreenKey As String = "SourcesScreen"
  Public Shared ReadOnly NodesScreenKey As String = "NodesScreen"
  Public Shared ReadOnly KODrumsScreenKey As String = "KODrumsScreen"
  Public Shared ReadOnly SourceSummaryScreenKey As String = "SourceSummaryScreen"
  ''' <summary>
  ''' Three database screen keys, kept distinct from the ComponentsScreen and PipesScreen keys above
  ''' so the two kinds of screen are told apart.
  ''' </summary>
  Public Shared ReadOnly ComponentsDataBaseScreenKey As String = "ComponentsDataBaseScreen"
  Public Shared ReadOnly PipeScheduleDataBaseScreenKey As String = "PipeScheduleDataBaseScreen"
  Public Shared ReadOnly PipeFittingsDataBaseScreenKey As String = "PipeFittingsDataBaseScreen"
  Public Shared ReadOnly PressureFlowSummaryScreenKey As String = "PressureFlowSummaryScreen"
  Public Shared ReadOnly PhysicalPropertiesScreenKey As String = "PhysicalPropertiesScreen"
  Public Shared ReadOnly CompositionsScreenKey As String = "CompositionsScreen"
  Public Shared ReadOnly ScenarioSummaryScreenKey As String = "ScenarioSummaryScreen"
  Public Shared ReadOnly MessagesScreenKey As String = "MessagesScreen"
  Public Shared ReadOnly PipeDetailResultScreenKey As String = "PipeDetailResultScreen"
  ''' <summary>
  ''' A parent key and a separate child key, so a data logger screen and its child screens resolve
  ''' to different factories.
  ''' </summary>
  Public Shared ReadOnly DataLoggerScreenKey As String = "DataLoggerScreen"
  Public Shared ReadOnly DataLoggerChildScreenKey As String = "DataLoggerChildScreen"
  Public Shared ReadOnly DynamicVariablesScreenKey As String = "DynamicVariablesScreen"
  Public Shared ReadOnly StripChartScreenKey As String = "StripChartScreen"
  Public Shared ReadOnly HistoricalScreenKey As String = "HistoricalScreen"
  Public Shared ReadOnly DynamicSourcesScreenKey As String = "DynamicSourcesScreen"
  Public Shared ReadOnly BrowserScreenKey As String = "BrowserScreen"

End Class
