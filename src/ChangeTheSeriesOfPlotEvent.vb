' Declares a bubbling event whose args carry a selected property name as a String and an
' en_ScreenParent value. Publishers set both before publishing; if they are left unset,
' subscribers see Nothing for the string.
Imports FlarenetFramework
Imports FlarenetFramework.Common


Public Class ChangeTheSeriesOfPlot
  Inherits AspenTech.Visualisation.CommonShell.RoutedCompositePresentationEvent(Of ChangeTheSeriesOfPlotEventArgs)

  Sub New()

    RoutingStrategy = AspenTech.Visualisation.CommonShell.CompositeEventRoutingStrategy.Bubble

  End Sub

End Class

Public Class ChangeTheSeriesOfPlotEventArgs
  Inherits EventArgs

  Private m_selectedProperty As String
  ''' <summary>
  ''' If never set, this holds the enum's default zero value rather than a parent the publisher
  ''' chose.
  ''' </summary>
  Private m_scrParent As en_ScreenParent

  Property SelectedProperty As String
    Get
      Return m_selectedProperty
    End Get
    Set(value As String)
      m_selectedProperty = value
    End Set
  End Property

  Property ScrParent As en_ScreenParent
    Get
      Return m_scrParent
    End Get
    Set(value As en_ScreenParent)
      m_scrParent = value
    End Set
  End Property
End Class
