''' <summary>
''' Exercises TA01's database paths end to end: importing a scanner workbook into AUTHEN_EVENT_LOG,
''' listing, editing and saving CS_ATTENDANCE rows, and reprocessing logged scans into attendance
''' rows. Browse builds an .xls file in the temp folder and drives the form's file button. AddScans
''' and the shared Query helper seed rows directly, and Answer closes and collects the message boxes
''' each action raises. Each test opens its own TA01 through OpenTA01 on the tab whose buttons it
''' presses, and closes it at the end. Each test uses its own PCODEs and days, so seeded rows from
''' different tests do not mix.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Writes a scanner sheet: a header line, then the given rows (numbers as number cells), and
    ''' browses TA01's Excel File to it through the open-file dialog; returns the dialog's messages.
    ''' </summary>
    Private Shared Function Browse(ByVal form As TA01, ByVal ParamArray rows()() As String) As List(Of String)
        ' HSSFWorkbook writes the binary .xls format, which matches the .xls extension given to
        ' the file below.
        Dim book As New HSSFWorkbook
        Dim sheet = book.CreateSheet("Sheet1")
        ' The header has five fixed columns followed by twenty time columns, numbered 1 to 20, for
        ' 25 captions in all; data rows may be shorter, and their trailing cells are then simply
        ' absent.
        Dim header() As String = {"รหัส", "ID", "ชื่อ", "แผนก", "วันที่"}.Concat(Enumerable.Range(1, 20).Select(Function(n) "เวลา " & n)).ToArray
        For Each line() As String In {header}.Concat(rows)
            ' PhysicalNumberOfRows counts the rows created so far, so the header lands at row 0
            ' and each line goes directly below the one before.
            Dim row = sheet.CreateRow(sheet.PhysicalNumberOfRows)
            For c As Integer = 0 To line.Length - 1
                Dim number As Double
                ' Text that parses as Double becomes a numeric cell, so IDs such as 101 are stored
                ' as numbers while codes, names, dates and times such as 07:55:00 stay text; the
                ' import is therefore exercised with numeric ID cells.
                If Double.TryParse(line(c), number) Then row.CreateCell(c).SetCellValue(number) Else row.CreateCell(c).SetCellValue(line(c))
            Next
        Next
        ' The GUID name keeps each run's file apart; the name is set on the dialog before the
        ' click because Answer accepts the dialog with whatever file name it already holds.
        form.OpenFileDialog1.FileName = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".xls")
        ' The stream is closed before the browse, so the file is fully written when the form reads
        ' it.
        Using stream As New FileStream(form.OpenFileDialog1.FileName, FileMode.Create)
            book.Write(stream)
        End Using
        ' The Excel File editor holds one embedded Button that opens the dialog; Single fails the
        ' test if there are none or several.
        Return Answer(AddressOf form.BTbxExcelFile.Controls.OfType(Of Button).Single.PerformClick)
    End Function

    ''' <summary>
    ''' Inserts one AUTHEN_EVENT_LOG row per given time for branch 1, with a user name built from
    ''' the code, so that reprocessing has raw scans to fold.
    ''' </summary>
    Private Shared Sub AddScans(ByVal pcode As String, ByVal ParamArray times() As String)
        For Each time As String In times
            Query("INSERT INTO AUTHEN_EVENT_LOG (BRANCH, PCODE, EVENT_TIME, USER_NAME) VALUES (@p0, @p1, @p2, @p3)", "1", pcode, time, "คน " & pcode)
        Next
    End Sub

    <Fact>
    Public Sub ImportSendsTheDayAndTheNextAndShowsTheComputedRows()
        Dim form As TA01 = OpenTA01()
        ' The process date is typed with the Buddhist-era year, as the form displays it.
        form.TbxDATE.Text = "07/12/2569"
        ' Browse must raise no message. T02 has an evening line and a next-day line, and T03
        ' carries all twenty times on a day that is neither the process day nor the next.
        Assert.Empty(Browse(form,
            {"T01", "101", "ทดสอบ หนึ่ง", "ผลิต", "07/12/2569", "07:55:00", "07:57:00", "12:00:00", "13:00:00", "18:10:00"},
            {"T02", "102", "ทดสอบ สอง", "ผลิต", "07/12/2569 00:00:00", "20:30:00"},
            {"T02", "102", "ทดสอบ สอง", "ผลิต", "08/12/2569", "05:40:00"},
            {"T03", "103", "ทดสอบ สาม", "ผลิต", "09/12/2569"}.Concat(Enumerable.Range(1, 20).Select(Function(n) "08:" & n.ToString("00") & ":00")).ToArray))
        Assert.Equal(form.OpenFileDialog1.FileName, form.BTbxExcelFile.Text)
        ' DataTable1 keeps the header line as a Deleted row, so table indexes run one ahead of the
        ' grid: the grid shows 4 rows, while table row 4 is the last data line.
        Assert.Equal(DataRowState.Deleted, form.DataTable1.Rows(0).RowState)
        ' Grid row 0 is the first data line, and SCAN_TIME5 holds its fifth time, 18:10:00.
        Assert.Equal({"T01", "101", "07:55:00", "18:10:00"}, {form.GridControl1.Rows(0).Cells("PCODE").Value, form.GridControl1.Rows(0).Cells("USER_ID").Value,
            form.GridControl1.Rows(0).Cells("SCAN_TIME1").Value, form.GridControl1.Rows(0).Cells("SCAN_TIME5").Value})
        ' T02's first line has a single time, so its later slots stay DBNull.
        Assert.Equal(DBNull.Value, form.DataTable1.Rows(1)("SCAN_TIME6"))
        ' Table row 4 is T03, whose nineteenth and twentieth cells come from the generated 08:01
        ' to 08:20 series.
        Assert.Equal({"08:19:00", "08:20:00"}, {form.DataTable1.Rows(4)("SCAN_TIME19"), form.DataTable1.Rows(4)("SCAN_TIME20")})
        Assert.Equal(4, form.GridControl1.Rows.Count)
        ' Three rows are imported from four data lines: T01's line and T02's two lines; T03's day
        ' is not sent, as the log count at the end confirms.
        Assert.Equal({"Import Completed. (Total 3 rows)"}, Answer(AddressOf form.BtnImport.PerformClick))
        ' After a successful import the form switches to the second tab.
        Assert.Same(form.XtraTabPage2, form.XtraTabControl1.SelectedTabPage)
        Dim rows = form.DataTable2.Rows
        ' T02's two lines on consecutive days fold into one attendance row, and T03 yields none.
        Assert.Equal({"T01", "T02"}, rows.Cast(Of DataRow).Select(Function(r) r("PCODE")))
        ' 07:55 and 07:57 fold into the first slot with a count of 2, leaving four slots (07:55,
        ' 12:00, 13:00, 18:10) from five scans.
        Assert.Equal({"ทดสอบ หนึ่ง", "DAY", "07:55:00", 2, 4, 1D, ""}, {rows(0)("PNAME"), rows(0)("SHIFT"), rows(0)("SCAN_TIME1"), rows(0)("SCAN_COUNT1"), rows(0)("SCANS"), rows(0)("OT1_HOUR"), rows(0)("STATUS_CODE")})
        ' T02 is classed NIGHT; its next-morning scan is kept in NEXT_DAY_TIME rather than in a
        ' slot.
        Assert.Equal({"NIGHT", #12/8/2026 5:40:00 AM#, 0.5D, "5"}, {rows(1)("SHIFT"), rows(1)("NEXT_DAY_TIME"), rows(1)("OT1_HOUR"), rows(1)("STATUS_CODE")})
        ' The grid shows the caption of status 5 rather than the code.
        Assert.Equal("สาย", form.GridControl2.Rows(1).Cells("STATUS_CODE").FormattedValue)
        ' None of T03's scans reached the log.
        Assert.Equal(0, Query("SELECT COUNT(*) FROM AUTHEN_EVENT_LOG WHERE PCODE = @p0", "T03").Rows(0)(0))
        form.Close()
    End Sub

    <Fact>
    Public Sub ImportOfAnUnreadableEventTimeWritesNothing()
        Dim form As TA01 = OpenTA01()
        form.TbxDATE.Text = "10/12/2569"
        ' The second line's date cell is text that is not a date.
        Browse(form, {"U01", "201", "ก", "ข", "10/12/2569", "08:00:00"}, {"U02", "202", "ค", "ง", "วันนี้", "08:00:00"})
        ' The import must raise exactly one message, and it must not be the completion text.
        Dim texts As List(Of String) = Answer(AddressOf form.BtnImport.PerformClick)
        Assert.Single(texts)
        Assert.DoesNotContain("Import Completed", texts(0))
        ' Neither line is written, so the valid U01 line is not kept on its own: the import writes
        ' all of its lines or none.
        Assert.Equal(0, Query("SELECT COUNT(*) FROM AUTHEN_EVENT_LOG WHERE PCODE IN (@p0, @p1)", "U01", "U02").Rows(0)(0))
        form.Close()
    End Sub

    <Fact>
    Public Sub BrowseOfAFileThatIsNotAWorkbookShowsAMessageAndAnEmptyTable()
        Dim form As TA01 = OpenTA01()
        ' GetTempFileName creates the file; the CSV text written into it is not a workbook the
        ' reader can open.
        form.OpenFileDialog1.FileName = Path.GetTempFileName
        File.WriteAllText(form.OpenFileDialog1.FileName, "PCODE,EVENT_TIME")
        ' The failed browse must raise exactly one message box.
        Assert.Single(Answer(AddressOf form.BTbxExcelFile.Controls.OfType(Of Button).Single.PerformClick))
        Assert.Equal(0, form.DataTable1.Rows.Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub ListEditUpdateRowAndSave()
        ' Only SCAN_TIME1 and SCAN_TIME7 are filled, with zero overtime and off hours; parameters
        ' bind to @p0 onward in argument order.
        Dim insert As String = "INSERT INTO CS_ATTENDANCE (BRANCH, SCAN_DATE, PCODE, PNAME, SCAN_TIME1, SCAN_IO1, SCAN_TIME7, SCAN_IO7, SCAN_COUNT7, " &
            "OT1_HOUR, OT2_HOUR, OT3_HOUR, OT_PLUS, OFF_HOUR, STATUS_CODE) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, 0, 0, 0, 0, 0, @p9)"
        Query(insert, "1", "2026-12-13", "L01", "ลูกจ้าง หนึ่ง", "2026-12-13 08:00:00", "IN", "2026-12-13 19:00:00", "IN", 1, "")
        ' L02 has no seventh scan, so DBNull sends SQL NULL for its time, IO and count.
        Query(insert, "1", "2026-12-13", "L02", "ลูกจ้าง สอง", "2026-12-13 07:50:00", "IN", DBNull.Value, DBNull.Value, DBNull.Value, "")
        ' Tab index 1 holds the list, the grid and the edit panel.
        Dim form As TA01 = OpenTA01(1)
        form.TbxDATE.Text = "13/12/2569"
        form.BtnList.PerformClick()
        Assert.Equal(2, form.DataTable2.Rows.Count)

        ' Focusing row 0 (L01) before Edit makes Edit copy that row into the edit panel.
        form.GridControl2.CurrentCell = form.GridControl2.Rows(0).Cells(0)
        form.BtnEdit.PerformClick()
        ' The stored datetime is shown as time of day only.
        Assert.Equal("19:00:00", form.GTbxSCAN_TIME7.Text)
        form.GTbxOT1.Text = "1.5"
        form.GLueStatus.EditValue = "19"
        ' UpdateRow writes the edited row to the database straight away, as the query below shows.
        Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว"}, Answer(AddressOf form.BtnUpdateRow.PerformClick))
        Dim row As DataRow = form.DataTable2.Rows(0)
        Assert.Equal({1.5D, "19", "19:00:00"}, {row("OT1_HOUR"), row("STATUS_CODE"), row("SCAN_TIME7")})
        Dim saved As DataRow = Query("SELECT OT1_HOUR, STATUS_CODE, SCAN_TIME7, HOLIDAY_FLAG, USER_ID FROM CS_ATTENDANCE WHERE PCODE = @p0", "L01").Rows(0)
        ' The saved row keeps SCAN_TIME7 as a full datetime, and it has HOLIDAY_FLAG "*" and the
        ' login user even though the insert set neither.
        Assert.Equal({1.5D, "19", #12/13/2026 7:00:00 PM#, "*", LoginUser}, saved.ItemArray)

        ' Setting REMARK directly in the table marks row 1 as modified, so Save has a change to
        ' pick up.
        form.DataTable2.Rows(1)("REMARK") = "ลากิจครึ่งวัน"
        ' Save is hidden on the form, so Press raises its Click; the message reports two edited
        ' rows.
        Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว โดยมีการแก้ไขทั้งสิ้น 2 แถว"}, Answer(Sub() Press(form.BtnSave)))
        Assert.Equal("ลากิจครึ่งวัน", Query("SELECT REMARK FROM CS_ATTENDANCE WHERE PCODE = @p0", "L02").Rows(0)(0))
        ' After saving, the row's changes are accepted and it returns to Unchanged.
        Assert.Equal(DataRowState.Unchanged, form.DataTable2.Rows(1).RowState)

        ' An empty process date stops Save with a prompt.
        form.TbxDATE.Text = ""
        Assert.Equal({"กรุณากรอก Process Date ก่อนสั่งบันทึก"}, Answer(Sub() Press(form.BtnSave)))
        form.Close()
    End Sub

    <Fact>
    Public Sub ReprocessFoldsScansAndSetsShiftOvertimeLatenessAndDayOff()
        ' 08:30 and 08:33, three minutes apart, fold into slot 1 with a count of 2, while 08:40
        ' starts slot 2; 16:00 is the third slot, giving IN, OUT, IN.
        AddScans("R01", "2026-12-06 08:30:00", "2026-12-06 08:33:00", "2026-12-06 08:40:00", "2026-12-06 16:00:00")
        ' R02 starts at 19:50 and runs into the next morning, so it becomes a NIGHT row.
        AddScans("R02", "2026-12-06 19:50:00", "2026-12-07 06:15:00", "2026-12-07 13:00:00")
        ' R99 has an attendance row but no scans, and it must not be in the list after
        ' reprocessing.
        Query("INSERT INTO CS_ATTENDANCE (BRANCH, SCAN_DATE, PCODE) VALUES (@p0, @p1, @p2)", "1", "2026-12-06", "R99")
        Dim form As TA01 = OpenTA01(1)
        form.TbxDATE.Text = "06/12/2569"
        ' Reprocess asks for confirmation; answering Cancel leaves one message and an empty list.
        Assert.Single(Answer(AddressOf form.BtnReprocess.PerformClick, DialogResult.Cancel))
        Assert.Equal(0, form.DataTable2.Rows.Count)

        ' With the default OK reply, the last message is the completion text.
        Assert.Equal("ประมวลผลใหม่เรียบร้อยแล้ว", Answer(AddressOf form.BtnReprocess.PerformClick).Last)
        Dim rows = form.DataTable2.Rows
        Assert.Equal({"R01", "R02"}, rows.Cast(Of DataRow).Select(Function(r) r("PCODE")))
        Assert.Equal({"DAY", 3, 2, 1, "IN", "OUT", "IN", 0D, "5", "*"}, {rows(0)("SHIFT"), rows(0)("SCANS"), rows(0)("SCAN_COUNT1"), rows(0)("SCAN_COUNT2"),
            rows(0)("SCAN_IO1"), rows(0)("SCAN_IO2"), rows(0)("SCAN_IO3"), rows(0)("OT1_HOUR"), rows(0)("STATUS_CODE"), rows(0)("HOLIDAY_FLAG")})
        ' R02 has one scan slot; its 06:15 scan on the next morning goes to NEXT_DAY_TIME, with
        ' one overtime hour and the normal status.
        Assert.Equal({"NIGHT", 1, #12/7/2026 6:15:00 AM#, 1D, ""}, {rows(1)("SHIFT"), rows(1)("SCANS"), rows(1)("NEXT_DAY_TIME"), rows(1)("OT1_HOUR"), rows(1)("STATUS_CODE")})

        ' A day that does not exist: the message must name the converted Gregorian date, so the
        ' year is converted before the date is checked.
        form.TbxDATE.Text = "31/02/2569"
        Assert.Contains("2026-02-31", Answer(AddressOf form.BtnReprocess.PerformClick).Last)
        form.Close()
    End Sub

End Class
