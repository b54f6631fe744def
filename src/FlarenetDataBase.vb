''' <summary>
''' Different Databases with Common Shell. Enumeration is used get specific database from Common Shell
''' </summary>
Public Enum FlarenetDataBase
    ''' <summary>
    ''' Explicit values keep each database's number fixed if members are reordered.
    ''' </summary>
    Components = 0
    Fittings = 1
    Pipe = 2
End Enum
