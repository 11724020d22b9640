Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel


''' <summary>
''' Typed wrapper over the embedded SubRptActivites.rpt. It exposes eleven sections (indexes 0 to
''' 10) and three parameters, all looked up by position.
''' </summary>
Public Class SubRptActivites
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Assignments are discarded, so the name stays fixed to the .rpt file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SubRptActivites.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Must match the manifest name of the embedded resource; the "Gartetec." prefix is
            ' part of that name.
            Return "Gartetec.SubRptActivites.rpt"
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
    ''' Gets the GroupHeaderSection2 section.
    ''' </summary>
    ''' <value>The GroupHeaderSection2 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection2 is at index 2 and GroupHeaderSection1 at 5, so the digits in the
            ' names say nothing about position. Moving a group in the .rpt moves these indexes
            ' too.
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
    ''' Gets the Section20 section.
    ''' </summary>
    ''' <value>The Section20 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section20() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Gets the GroupHeaderSection1 section.
    ''' </summary>
    ''' <value>The GroupHeaderSection1 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section13 section.
    ''' </summary>
    ''' <value>The Section13 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Section18 section.
    ''' </summary>
    ''' <value>The Section18 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Gets the GroupFooterSection1 section.
    ''' </summary>
    ''' <value>The GroupFooterSection1 section.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupFooterSection1 at index 8 follows both group headers. Any section added or
            ' removed before it shifts this index and every later one.
            Return Me.ReportDefinition.Sections(8)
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
            Return Me.ReportDefinition.Sections(9)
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
            ' Index 10 is the last section used, so the .rpt must keep at least eleven sections.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property


#End Region

#Region "Parameters"

    ''' <summary>
    ''' Gets the Parameter_montrerQte parameter.
    ''' </summary>
    ''' <value>The Parameter_montrerQte parameter.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_montrerQte() As IParameterField
        Get
            ' Parameters are fetched by position, not by name. montrerQte must stay the first
            ' parameter field in the .rpt, or this property returns a different one.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Parameter_montrerPrix parameter.
    ''' </summary>
    ''' <value>The Parameter_montrerPrix parameter.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_montrerPrix() As IParameterField
        Get
            ' Second parameter field, index 1; reordering parameters in the .rpt changes which
            ' field this returns.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets the Parameter_montrerSousTotal parameter.
    ''' </summary>
    ''' <value>The Parameter_montrerSousTotal parameter.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_montrerSousTotal() As IParameterField
        Get
            ' Index 2 is the third and last parameter used, so the .rpt must define at least three
            ' parameter fields.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property


#End Region

End Class
