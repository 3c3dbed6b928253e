' Stands for System.Data.OleDb.OleDbType and OleDbSchemaGuid: the parameter type and the schema
' rowset the program names.
Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public NotInheritable Class OleDbSchemaGuid
        ''' <summary>
        ''' The tables rowset (OLE DB DBSCHEMA_TABLES).
        ''' </summary>
        Public Shared ReadOnly Tables As Guid = New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
