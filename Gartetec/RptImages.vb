Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel


''' <summary>
''' Typed wrapper over the embedded RptImages.rpt. Sections are fetched by position, so the section
''' order in the .rpt and the indexes below must change together.
''' </summary>
Public Class RptImages
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The setter discards any value, so the resource name stays fixed to the .rpt file name.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptImages.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True; the setter discards any value.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must equal the manifest name of the embedded RptImages.rpt, including the "Gartetec."
    ''' prefix. Renaming the file or its namespace without updating this string breaks the lookup.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Gartetec.RptImages.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Sections"

    ''' <summary>
    ''' Gets the Section1 section.
    ''' </summary>
    ''' <value>The Section1 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is whichever section comes first in the .rpt; the property name does not
            ' select it.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section2 section.
    ''' </summary>
    ''' <value>The Section2 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section11 section.
    ''' </summary>
    ''' <value>The Section11 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section11 sits at index 2, so the numbers in these names are not positions. Adding
            ' or removing a section in the .rpt shifts every later index.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section17 section.
    ''' </summary>
    ''' <value>The Section17 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section17() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section6 section.
    ''' </summary>
    ''' <value>The Section6 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section3 section.
    ''' </summary>
    ''' <value>The Section3 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section7 section.
    ''' </summary>
    ''' <value>The Section7 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section4 section.
    ''' </summary>
    ''' <value>The Section4 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section5 section.
    ''' </summary>
    ''' <value>The Section5 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 8 is the highest used, so the .rpt must keep at least nine sections for this
            ' getter to resolve.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


#End Region

End Class
