Imports AspenTech.Visualisation.CommonShell

''' <summary>
''' Screen subjects carrying the data a screen needs when opened: FlarenetScreenSubject adds a pipe
''' name, a screen parent and a data logger to the shell's ScreenSubject, and BrowserScreenSubject
''' adds a Uri. The navigation group key can be given through the second constructor; the
''' parameterless one leaves it as ScreenSubject sets it.
''' </summary>
Public Class FlarenetScreenSubject
  Inherits ScreenSubject

  Private m_PipeName As String
  ''' <summary>
  ''' Defaults to PipeNetwork, so a subject whose ScreenParent is never set reports that parent.
  ''' </summary>
  Private m_ScreenParent As FlarenetFramework.Common.en_ScreenParent = FlarenetFramework.Common.en_ScreenParent.PipeNetwork

  Private m_DataLogger As FlarenetFramework.DataLoggerObject

  Public Sub New()

  End Sub

  Public Property MyDataLogger() As FlarenetFramework.DataLoggerObject
    Get
      Return m_DataLogger
    End Get
    Set(value As FlarenetFramework.DataLoggerObject)
      m_DataLogger = value
    End Set
  End Property

  ''' <summary>
  ''' Writes the inherited NavigationGroupKey; FlarenetNavigationGroupKeys holds values of this
  ''' kind.
  ''' </summary>
  Public Sub New(navGroupKey As String)
    NavigationGroupKey = navGroupKey
  End Sub

  Public Property PipeName As String
    Get
      Return m_PipeName
    End Get
    Set(value As String)
      m_PipeName = value
    End Set
  End Property

  Public Property ScreenParent As FlarenetFramework.Common.en_ScreenParent
    Get
      Return m_ScreenParent
    End Get
    Set(value As FlarenetFramework.Common.en_ScreenParent)
      m_ScreenParent = value
    End Set
  End Property

End Class

Public Class BrowserScreenSubject
  Inherits AspenTech.Visualisation.CommonShell.ScreenSubject
  Private _Uri As Uri
  Public Property Uri As System.Uri
    Get
      Return _Uri
    End Get
    Set(value As System.Uri)
      _Uri = value
    End Set
  End Property
End Class
