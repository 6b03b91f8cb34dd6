' Stand-in for the Crystal Reports engine and viewer (a plain stand-in, not the real product: it
' renders nothing). A report's layout is a text resource that lists its sections and parameters,
' one "section NAME" or "parameter NAME" a line; the viewer shows a report's resource name and
' parameter values as plain text.

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        ReadOnly Property Name As String
        Property Value As Object
    End Interface

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(1)
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
        Public ReadOnly Property Name As String

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Public ReadOnly Property Name As String Implements IParameterField.Name
        Public Property Value As Object Implements IParameterField.Value

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New List(Of ParameterFieldDefinition)
    End Class

    Public Class ReportDocument
        Inherits Component

        Private _reportDefinition As ReportDefinition
        Private ReadOnly _dataDefinition As New DataDefinition

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

        ''' <summary>Reads the layout named by FullResourceName from the assembly of the report's class.</summary>
        Private Sub Load()
            If _reportDefinition IsNot Nothing Then Return
            ' Unlike the real engine, which loads a compiled .rpt layout, this stub reads the
            ' manifest resource of the report class's assembly as plain text lines and keeps only
            ' the section and parameter names it finds.
            Dim stream As Stream = [GetType]().Assembly.GetManifestResourceStream(FullResourceName)
            If stream Is Nothing Then Throw New FileNotFoundException("Report layout not found: " & FullResourceName)
            _reportDefinition = New ReportDefinition
            Using reader As New StreamReader(stream)
                Do While reader.Peek >= 0
                    Dim item() As String = reader.ReadLine.Trim.Split(New Char() {" "c}, 2)
                    If item(0) = "section" Then _reportDefinition.Sections.Add(New Section(item(1)))
                    If item(0) = "parameter" Then _dataDefinition.ParameterFields.Add(New ParameterFieldDefinition(item(1)))
                Loop
            End Using
        End Sub

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Load()
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Load()
                Return _dataDefinition
            End Get
        End Property

        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            Dim field As ParameterFieldDefinition = DataDefinition.ParameterFields.Find(Function(p) p.Name = name)
            If field Is Nothing Then Throw New ArgumentException("Invalid parameter field name: " & name)
            field.Value = value
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Unlike the real viewer, which renders the report's pages, this stub is a read-only text box
    ''' that shows only the resource name and each parameter as "name = value".
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits TextBox

        Private _reportSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                Dim report As ReportDocument = TryCast(value, ReportDocument)
                If report Is Nothing Then
                    Text = ""
                    Return
                End If
                Dim lines As New List(Of String) From {report.ResourceName}
                For Each field As IParameterField In report.DataDefinition.ParameterFields
                    lines.Add(field.Name & " = " & Convert.ToString(field.Value))
                Next
                Text = String.Join(Environment.NewLine, lines)
            End Set
        End Property
    End Class

End Namespace
