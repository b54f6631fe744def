''' <summary>
''' The one application. CurrentCase is the case that the modules work on; it is Nothing until set.
''' </summary>
Public Class FlarenetApplication

  Public Shared ReadOnly Property Instance As New FlarenetApplication

  Private Sub New()

  End Sub

  Public Property CurrentCase As FlarenetCase

End Class

Public Class FlarenetCase

  Public ReadOnly Property UnitOpManager As New UnitOpManager

End Class

''' <summary>
''' Holds the case's unit operations in the order they were added.
''' </summary>
Public Class UnitOpManager

  Public ReadOnly Property UnitOpertionObjects As New List(Of UnitOperationBase)

End Class
