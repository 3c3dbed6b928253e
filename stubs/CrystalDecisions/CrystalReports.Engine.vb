' Stands for the report engine of Crystal Reports (assembly CrystalDecisions.CrystalReports.Engine).
' Crystal is a renderer and is not rebuilt here: a report keeps what the program gives it (its
' file path, its data table, its parameter values and the text of its text objects) and
' CrystalDecisions.Windows.Forms.CrystalReportViewer shows those. No report design is read, so
' sections, text objects and parameter fields come into being when the program first reaches them.
Imports System.ComponentModel

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _reportDefinition As New ReportDefinition
        Private ReadOnly _dataDefinition As New DataDefinition
        Private _fileName As String = ""
        Private _dataSource As DataTable

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Keeps the report's path; the design in the file is not read.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            _fileName = filename
        End Sub

        ''' <summary>
        ''' Lets go of the loaded report and its data.
        ''' </summary>
        Public Sub Close()
            _fileName = ""
            _dataSource = Nothing
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            _dataSource = dataTable
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            _dataDefinition.ParameterFields.Named(name).CurrentValue = val
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Friend ReadOnly Property FileName() As String
            Get
                Return _fileName
            End Get
        End Property

        Friend ReadOnly Property DataSource() As DataTable
            Get
                Return _dataSource
            End Get
        End Property

        ''' <summary>
        ''' The name the viewer shows: the loaded file's name.
        ''' </summary>
        Friend Overridable ReadOnly Property ReportName() As String
            Get
                Return System.IO.Path.GetFileName(_fileName)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Base of the report classes generated for a report embedded in the program (A_ATT001,
    ''' crt_attendanceReport); they override the three resource names.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Private _resourceName As String = ""
        Private _newGenerator As Boolean
        Private _fullResourceName As String = ""

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return _resourceName
            End Get
            Set(ByVal value As String)
                _resourceName = value
            End Set
        End Property

        Public Overridable Property NewGenerator() As Boolean
            Get
                Return _newGenerator
            End Get
            Set(ByVal value As Boolean)
                _newGenerator = value
            End Set
        End Property

        Public Overridable Property FullResourceName() As String
            Get
                Return _fullResourceName
            End Get
            Set(ByVal value As String)
                _fullResourceName = value
            End Set
        End Property

        Friend Overrides ReadOnly Property ReportName() As String
            Get
                Return ResourceName
            End Get
        End Property

    End Class

    Public Class ReportDefinition

        Private ReadOnly _sections As New Sections
        Private ReadOnly _reportObjects As New ReportObjects

        Friend Sub New()
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return _sections
            End Get
        End Property

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return _reportObjects
            End Get
        End Property

    End Class

    Public Class DataDefinition

        Private ReadOnly _parameterFields As New ParameterFieldDefinitions

        Friend Sub New()
        End Sub

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return _parameterFields
            End Get
        End Property

    End Class

    Public Class Section

        Private ReadOnly _name As String

        Friend Sub New(ByVal name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The report's sections by position. With no design read, asking for a position gives a
    ''' section there (Section1, Section2, ...), the same one each time.
    ''' </summary>
    Public Class Sections

        Private ReadOnly _items As New List(Of Section)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Do While _items.Count <= index
                    _items.Add(New Section("Section" & (_items.Count + 1)))
                Loop
                Return _items(index)
            End Get
        End Property

    End Class

    Public MustInherit Class ReportObject

        Private ReadOnly _name As String

        Protected Sub New(ByVal name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

    End Class

    Public Class TextObject
        Inherits ReportObject

        Private _text As String = ""

        Friend Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The report's objects by name. With no design read, the first use of a name makes a text
    ''' object of that name, which then keeps the text the program gives it.
    ''' </summary>
    Public Class ReportObjects

        Private ReadOnly _items As New List(Of ReportObject)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                For Each obj As ReportObject In _items
                    If String.Equals(obj.Name, name, StringComparison.OrdinalIgnoreCase) Then
                        Return obj
                    End If
                Next
                Dim txt As New TextObject(name)
                _items.Add(txt)
                Return txt
            End Get
        End Property

        Friend ReadOnly Property Items() As List(Of ReportObject)
            Get
                Return _items
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The report's parameter fields in order. A field is named by the first SetParameterValue
    ''' that uses the name; asking for a position not given yet leaves an unnamed field there,
    ''' which the next new name fills.
    ''' </summary>
    Public Class ParameterFieldDefinitions

        Private ReadOnly _items As New List(Of CrystalDecisions.Shared.ParameterField)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As CrystalDecisions.Shared.ParameterField
            Get
                Do While _items.Count <= index
                    _items.Add(New CrystalDecisions.Shared.ParameterField(""))
                Loop
                Return _items(index)
            End Get
        End Property

        Friend Function Named(ByVal name As String) As CrystalDecisions.Shared.ParameterField
            For Each field As CrystalDecisions.Shared.ParameterField In _items
                If String.Equals(field.Name, name, StringComparison.OrdinalIgnoreCase) Then
                    Return field
                End If
            Next
            For Each field As CrystalDecisions.Shared.ParameterField In _items
                If field.Name = "" Then
                    field.Name = name
                    Return field
                End If
            Next
            Dim added As New CrystalDecisions.Shared.ParameterField(name)
            _items.Add(added)
            Return added
        End Function

        Friend ReadOnly Property Items() As List(Of CrystalDecisions.Shared.ParameterField)
            Get
                Return _items
            End Get
        End Property

    End Class

End Namespace
