''' <summary>
''' The values My.Settings.ConnType holds: 0 for the Access database, 1 for SQL Server.
''' </summary>
Public Enum ConnectionType
    ADO = 0
    SQLSERVER = 1
End Enum
