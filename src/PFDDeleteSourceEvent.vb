' Declares a bubbling event whose args carry one UnitOperationBase in UO, which stays Nothing
' until the publisher assigns it.
Imports FlarenetFramework

Public Class PFDDeleteSouceFromImportEventArgs
    Inherits EventArgs

    Private _uo As UnitOperationBase

    Property UO() As UnitOperationBase
        Get
            Return _uo
        End Get
        Set(ByVal Value As UnitOperationBase)
            _uo = Value
        End Set
    End Property

End Class

Public Class PFDDeleteSouceFromImportEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PFDDeleteSouceFromImportEventArgs)

    Sub New()
        MyBase.RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub


End Class
