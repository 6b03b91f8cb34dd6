''' <summary>
''' Exercises TA01 without the database: opening it from the main menu, its defaults, the edit
''' panel's derived totals, editing the focused grid row, and the clear buttons. FormWithRows adds
''' two unsaved rows to DataTable2 on the list tab, fills overtime, status and scan fields on the
''' second, and focuses it. The edit tests drive Edit, UpdateRow and grid focus changes on those
''' rows.
''' </summary>
Public Class TA01Tests

    <Fact>
    Public Sub NavTA01OpensTA01AndIsEnabledAgainWhenItCloses()
        ' The My.Forms default instances are used, so the TA01 checked below is the one the menu
        ' opened.
        Dim menu As MainMenu = MelnoFen.My.MyProject.Forms.MainMenu
        menu.Show()
        menu.NavTA01.PerformClick()
        Dim form As TA01 = MelnoFen.My.MyProject.Forms.TA01
        Assert.True(form.Visible)
        ' The menu entry stays disabled while TA01 is open and is enabled again when TA01 closes.
        Assert.False(menu.NavTA01.Enabled)
        form.Close()
        Assert.True(menu.NavTA01.Enabled)
        menu.Close()
    End Sub

    <Fact>
    Public Sub OpensWithTodayAndTheStatuses()
        Dim form As TA01 = OpenTA01()
        Dim buddhist As New CultureInfo("th-TH")
        buddhist.DateTimeFormat.Calendar = New ThaiBuddhistCalendar
        ' The default date is today in the Thai Buddhist calendar.
        Assert.Equal(Today.ToString("dd/MM/yyyy", buddhist), form.TbxDATE.Text)
        Assert.Equal(20, CType(form.ResLueStatus.DataSource, DataTable).Rows.Count)
        form.GLueStatus.EditValue = "16"
        Assert.Equal("ปฏิบัติงานนอกสถานที่", form.GLueStatus.Text)
        ' A splitter distance of 0 keeps the edit panel closed.
        Assert.Equal(0, form.SplitContainer1.SplitterDistance)
        form.Close()
    End Sub

    <Fact>
    Public Sub OTTotalAndOffHoursFollowTheirInputs()
        Dim form As TA01 = OpenTA01(1)
        form.GTbxOT1.Text = "2"
        form.GTbxOT2.Text = ""
        form.GTbxOT3.Text = "1.5"
        ' The empty OT2 counts as 0, so 2 + 0 + 1.5 = 3.5.
        Assert.Equal("3.5", form.GTbxOT_TOTAL.Text)
        form.GLueStatus.EditValue = "2"
        ' Status 2 fills in 8 off hours.
        Assert.Equal("8", form.GTbxOFF_HOUR.Text)
        form.GTbxOFF_HOUR.Text = "4"
        form.GLueStatus.EditValue = "5"
        form.GLueStatus.EditValue = "6"
        ' Passing through statuses 5 and 6 keeps the typed 4.
        Assert.Equal("4", form.GTbxOFF_HOUR.Text)
        form.GLueStatus.EditValue = "19"
        ' Status 19 resets off hours to 0.
        Assert.Equal("0", form.GTbxOFF_HOUR.Text)
        form.Close()
    End Sub

    Private Shared Function FormWithRows() As TA01
        Dim form As TA01 = OpenTA01(1)
        ' Rows.Add fills the first four columns in order, from PCODE to the first IN.
        form.DataTable2.Rows.Add("A01", "สมชาย ใจดี", "08:00:00", "IN")
        form.DataTable2.Rows.Add("A02", "สมหญิง รักงาน", "07:55:00", "IN")
        Dim row As DataRow = form.DataTable2.Rows(1)
        row("OT1_HOUR") = 2D
        row("STATUS_CODE") = "5"
        row("SCAN_TIME7") = "17:30:00"
        row("SCAN_COUNT1") = 2
        form.GridControl2.CurrentCell = form.GridControl2.Rows(1).Cells(0)
        Return form
    End Function

    <Fact>
    Public Sub EditShowsTheFocusedRowAndAClickOnTheGridClearsIt()
        Dim form As TA01 = FormWithRows()
        form.BtnEdit.PerformClick()
        ' Edit opens the panel to 85 pixels, and the first time box must lie within its visible
        ' height.
        Assert.Equal(85, form.SplitContainer1.SplitterDistance)
        Assert.Equal("A02", form.GTbxPCODE.Text)
        Assert.Equal("สาย", form.GLueStatus.Text)
        Assert.Equal("07:55:00", form.GTbxSCAN_TIME1.Text)
        Assert.InRange(form.GTbxSCAN_TIME1.Bottom, 0, form.SplitContainer1.Panel1.ClientSize.Height)
        ' Tbxcount1 shows SCAN_COUNT1, which is 2.
        Assert.Equal("2", form.Tbxcount1.Text)
        ' A second Edit closes the panel again.
        form.BtnEdit.PerformClick()
        Assert.Equal(0, form.SplitContainer1.SplitterDistance)

        form.BtnEdit.PerformClick()
        form.GridControl2.Focus()
        ' Moving focus to another row clears the edit fields and closes the panel.
        form.GridControl2.CurrentCell = form.GridControl2.Rows(0).Cells(0)
        Assert.Equal("", form.GTbxPCODE.Text)
        Assert.Equal(0, form.SplitContainer1.SplitterDistance)

        form.BtnEdit.PerformClick()
        Assert.Equal("A01", form.GTbxPCODE.Text)
        form.GridControl2.Focus()
        ' A click on the grid itself also clears the fields and closes the panel.
        Press(form.GridControl2)
        Assert.Equal("", form.GTbxPCODE.Text)
        Assert.Equal(0, form.SplitContainer1.SplitterDistance)
        form.Close()
    End Sub

    <Fact>
    Public Sub UpdateRowRefusesOTWithTheNormalStatus()
        Dim form As TA01 = FormWithRows()
        form.BtnEdit.PerformClick()
        ' The empty value is the normal status, which refuses overtime.
        form.GLueStatus.EditValue = ""
        form.GTbxOT1.Text = "1"
        Dim texts As List(Of String) = Answer(AddressOf form.BtnUpdateRow.PerformClick)
        Assert.Equal({"สถานะจะต้องไม่เท่ากับ [ปกติ]"}, texts)
        ' The refused update leaves the row Added, with its old OT1 of 2.
        Assert.Equal(DataRowState.Added, form.DataTable2.Rows(1).RowState)
        Assert.Equal(2D, form.DataTable2.Rows(1)("OT1_HOUR"))
        form.Close()
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyTheirTables()
        Dim form As TA01 = FormWithRows()
        form.DataTable1.Rows.Add("BR1")
        ' Clear2 empties only DataTable2; DataTable1 keeps its row.
        form.BtnClear2.PerformClick()
        Assert.Equal(0, form.DataTable2.Rows.Count)
        Assert.Equal(1, form.DataTable1.Rows.Count)
        form.XtraTabControl1.SelectedIndex = 0
        Application.DoEvents()
        form.BTbxExcelFile.Text = "scans.xls"
        ' Clear empties DataTable1 and also blanks the file name.
        form.BtnClear.PerformClick()
        Assert.Equal(0, form.DataTable1.Rows.Count)
        Assert.Equal("", form.BTbxExcelFile.Text)
        form.Close()
    End Sub

End Class
