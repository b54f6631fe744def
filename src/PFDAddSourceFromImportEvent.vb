' Declares a bubbling event whose args describe a source to add to the PFD from an import: a name,
' a drag data type and a drag icon bitmap. Publishers set the three properties; the type and icon
' start as Nothing, so subscribers must allow for them being unset.
Imports FlarenetFramework
Imports System.Drawing

Public Class PFDAddSourceFromImportEventArgs
    Inherits EventArgs

    Private _name As String
    Private _DragDataType As Type = Nothing
    Private _DragDataIcon As Bitmap = Nothing


    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a System.Type, not an instance, so subscribers can compare against it or create an
    ''' object of that kind.
    ''' </summary>
    Public Property DragDataType() As Type
        Get
            Return _DragDataType
        End Get
        Set(ByVal Value As Type)
            _DragDataType = Value
        End Set
    End Property

    Public Property DragDataIcon() As Bitmap
        Get
            Return _DragDataIcon
        End Get
        Set(ByVal Value As Bitmap)
            _DragDataIcon = Value
        End Set
    End Property

End Class
Public Class PFDAddSourceFromImportEvent
    Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of PFDAddSourceFromImportEventArgs)

    Sub New()
        MyBase.RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble
    End Sub


End Class
