''' <summary>
''' Shared read-only string keys naming two navigation groups.
''' </summary>
Public Class FlarenetNavigationGroupKeys

  Public Shared ReadOnly InputAndResultsGroup As String = "InputAndResults"
  Public Shared ReadOnly DatabasesGroup As String = "Databases"

End Class
