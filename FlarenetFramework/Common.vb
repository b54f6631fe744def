Namespace Common

  ''' <summary>
  ''' Which part of the program a screen belongs to. FlarenetScreenSubject starts at PipeNetwork.
  ''' </summary>
  Public Enum en_ScreenParent
    DataLogger
    PipeNetwork
  End Enum

  ''' <summary>
  ''' What to do with a navigation pane node. The zero value, Add, is what a publisher that does
  ''' not set it asks for.
  ''' </summary>
  Public Enum en_NodeOperator
    Add
    Rename
    Delete
  End Enum

  ''' <summary>
  ''' The material of a pipe class.
  ''' </summary>
  Public Enum en_Material
    CarbonSteel
    StainlessSteel
  End Enum

End Namespace
