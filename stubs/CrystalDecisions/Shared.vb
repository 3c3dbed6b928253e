' Stands for the shared types of Crystal Reports (assembly CrystalDecisions.Shared) that the
' program names: the parameter-field interface and the parameter field a report keeps, the export
' options type (named by a ToolboxBitmap attribute) and the request context of the cache interface.
Namespace Global.CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    ''' <summary>
    ''' One parameter of a report: its name and the value SetParameterValue gave it.
    ''' </summary>
    Public Class ParameterField
        Implements IParameterField

        Private _name As String
        Private _currentValue As Object

        Friend Sub New(ByVal name As String)
            _name = name
        End Sub

        Friend Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Friend Property CurrentValue() As Object
            Get
                Return _currentValue
            End Get
            Set(ByVal value As Object)
                _currentValue = value
            End Set
        End Property

    End Class

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace
