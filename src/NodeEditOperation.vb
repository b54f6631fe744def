''' <summary>
''' Describes possible Node Operations
''' </summary>
Public Enum NodeEditOperation
    ''' <summary>
    ''' Values are implicit: Created is 0, Modified 1, Deleted 2. The default is Created.
    ''' </summary>
    Created
    Modified
    Deleted
End Enum
