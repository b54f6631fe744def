' Declares a bubbling event whose args carry a Nominal string and an en_Material value. Both are
' fixed by the constructor and exposed read-only, so subscribers can't change them.
Imports AspenTech.Visualisation.CommonShell
Imports FlarenetFramework

''' <summary>
''' Unlike the other args classes it doesn't inherit EventArgs; the event's type parameter accepts
''' it anyway.
''' </summary>
Public Class PipeClassUpdatedEventArgs


  Private _Nominal As String
  Private _Material As FlarenetFramework.Common.en_Material

  Public ReadOnly Property Nominal As String
    Get
      Return _Nominal
    End Get
  End Property

  ''' <summary>
  ''' The material handed in at construction, readable by subscribers as Nominal is.
  ''' </summary>
  Public ReadOnly Property Material As FlarenetFramework.Common.en_Material
    Get
      Return _Material
    End Get
  End Property

  ''' <summary>
  ''' The only constructor, so both values have to be supplied when the args are created.
  ''' </summary>
  Public Sub New(nominal As String, material As FlarenetFramework.Common.en_Material)
    _Nominal = nominal
    _Material = material
  End Sub

End Class

Public Class PipeClassUpdatedEvent
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PipeClassUpdatedEventArgs)
  Sub New()
    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
  End Sub
End Class
