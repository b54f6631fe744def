''' <summary>
''' Args holding a factory key, a pipe name and a pane key as plain settable strings; none is
''' checked, and each stays Nothing until a publisher assigns it.
''' </summary>
Public Class DataGridRowDoubleClickEventArgs
  Inherits EventArgs

  Private m_FactoryKey As String
  Private m_PipeName As String
  Private m_PaneKey As String

  Public Property FactoryKey As String
    Get
      Return m_FactoryKey
    End Get
    Set(value As String)
      m_FactoryKey = value
    End Set
  End Property

  Public Property PipeName As String
    Get
      Return m_PipeName
    End Get
    Set(value As String)
      m_PipeName = value
    End Set
  End Property

  Public Property PaneKey As String
    Get
      Return m_PaneKey
    End Get
    Set(value As String)
      m_PaneKey = value
    End Set
  End Property

End Class
