''' <summary>
''' Unit operation types: a named abstract base that Pipe extends, and a separate DataLoggerObject.
''' </summary>
Public MustInherit Class UnitOperationBase

  Public Property Name As String

End Class

Public Class Pipe
  Inherits UnitOperationBase

End Class

Public Class DataLoggerObject

End Class
