' Wraps a Crystal Reports report definition that is identified by fixed resource names, and
' exposes its first five sections as typed properties. Each section accessor reads
' ReportDefinition.Sections by position on every call, so it relies on the loaded report holding
' at least five sections in that order.
Imports System.ComponentModel

Public Class A_ATT001
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The setter discards any value, so the resource name always stays the same.
    ''' </summary>
    Public Overrides Property ResourceName() As [String]
        Get
            Return "A_ATT001.rpt"
        End Get
        Set(ByVal value As [String])
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As [Boolean]
        Get
            ' The getter always returns True, and assignments are ignored.
            Return True
        End Get
        Set(ByVal value As [Boolean])
            ' Do nothing


        End Set
    End Property

    Public Overrides Property FullResourceName() As [String]
        Get
            ' This is the namespace-qualified form of ResourceName, and its setter likewise
            ' discards values.
            Return "PremiumTime.A_ATT001.rpt"
        End Get
        Set(ByVal value As [String])
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, because the value is read
    ''' from the loaded definition each time.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section, and Section2 through Section5 follow at indexes 1 to
            ' 4.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
