''' <summary>
''' Checks report wiring: ViewReport hands the report file and its parameters to ReportViewerMini1,
''' and reflection checks the PER report classes. Each PER##_Report property that returns a Section
''' or parameter field is matched by name to the item it returns, and each CachedPER##_Report is
''' checked to build a new report of its own number on every call.
''' </summary>
Public Class ReportTests

    <Fact>
    Public Sub ViewReportShowsTA01ReportWithItsParameters()
        Dim form As TA01 = OpenTA01(2)
        form.TbxDATE.Text = "01/02/2569"
        form.ChkShowAll.Checked = True
        form.BtnViewReport.PerformClick()
        ' The viewer's first child control lists the report file and then one parameter per line.
        Dim lines() As String = form.ReportViewerMini1.Controls(0).Text.Split({Environment.NewLine}, StringSplitOptions.None)
        ' A checked ShowAll gives SHOW_ALL = 0, and an unchecked one gives 1.
        Assert.Equal({"TA01_Report.rpt", "BRANCH = 1", "SCAN_DATE = 2026-02-01", "SHOW_ALL = 0"}, lines)
        form.ChkShowAll.Checked = False
        form.BtnViewReport.PerformClick()
        Assert.EndsWith("SHOW_ALL = 1", form.ReportViewerMini1.Controls(0).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub EveryPERAccessorReadsTheItemOfItsNameAndEachCachedReportIsNew()
        Dim types() As Type = GetType(TA01).Assembly.GetTypes
        ' In a Like pattern each # matches one digit, so PER01_Report matches.
        Dim reports = types.Where(Function(t) t.Name Like "PER##_Report").ToList
        Assert.Equal(16, reports.Count)
        For Each reportType As Type In reports
            Dim report As ReportDocument = CType(Activator.CreateInstance(reportType), ReportDocument)
            Dim accessors = reportType.GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).
                Where(Function(p) p.PropertyType Is GetType(Section) OrElse p.PropertyType Is GetType(IParameterField)).ToList
            ' There is one accessor for each section and each parameter field.
            Assert.Equal(report.ReportDefinition.Sections.Count + report.DataDefinition.ParameterFields.Count, accessors.Count)
            For Each accessor As PropertyInfo In accessors
                Dim item As Object = accessor.GetValue(report)
                ' Parameter accessors carry a Parameter_ prefix before the field's name.
                Dim name As String = If(TypeOf item Is Section, CType(item, Section).Name, "Parameter_" & CType(item, IParameterField).Name)
                Assert.Equal(accessor.Name, name)
            Next
        Next
        Dim cached = types.Where(Function(t) t.Name Like "CachedPER##_Report").ToList
        Assert.Equal(15, cached.Count)
        For Each cachedType As Type In cached
            Dim source As ICachedReport = CType(Activator.CreateInstance(cachedType), ICachedReport)
            Dim first As ReportDocument = source.CreateReport
            ' Substring(6) drops the Cached prefix, so CachedPER01_Report must build a
            ' PER01_Report.
            Assert.Equal(cachedType.Name.Substring(6), first.GetType.Name)
            ' Each CreateReport call returns a new instance.
            Assert.NotSame(first, source.CreateReport)
        Next
    End Sub

End Class
