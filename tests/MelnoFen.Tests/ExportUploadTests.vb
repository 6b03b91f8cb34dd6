''' <summary>
''' Checks TA01's export of the listed grid to an .xls file and its daily upload of XML files to a
''' server. ListedForm seeds one CS_ATTENDANCE row and one matching AUTHEN_EVENT_LOG row for a
''' person and day, opens the list tab and lists that day, so each test starts from a single grid
''' row. The upload test reads the sent files under the folder named by MELNOFEN_RUN. It then stops
''' the server through its pid file to check what the form keeps when sending fails.
''' </summary>
Public Class ExportUploadTests

    ''' <summary>TA01 with the listed row of one person on a day (yyyy-MM-dd, shown as dd/MM/yyyy of the Thai year).</summary>
    Private Shared Function ListedForm(ByVal day As String, ByVal thaiDay As String, ByVal pcode As String) As TA01
        ' @p6 is reused for all three OT columns, so each holds 1 hour; status 5 and holiday "*"
        ' give the export cells worth checking.
        Query("INSERT INTO CS_ATTENDANCE (BRANCH, SCAN_DATE, PCODE, PNAME, SCAN_TIME1, SCAN_IO1, OT1_HOUR, OT2_HOUR, OT3_HOUR, STATUS_CODE, HOLIDAY_FLAG) " &
              "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p6, @p6, @p7, @p8)", "1", day, pcode, "พนักงาน " & pcode, day & " 08:15:00", "IN", 1D, "5", "*")
        Query("INSERT INTO AUTHEN_EVENT_LOG (BRANCH, PCODE, EVENT_TIME, USER_NAME) VALUES (@p0, @p1, @p2, @p3)", "1", pcode, day & " 08:15:00", "พนักงาน " & pcode)
        Dim form As TA01 = OpenTA01(1)
        form.TbxDATE.Text = thaiDay
        form.BtnList.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub ExportWritesTheGridAsShownToAnXlsFile()
        Dim form As TA01 = ListedForm("2026-12-20", "20/12/2569", "X01")
        Dim file As String = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".xls")
        form.SaveFileDialog1.FileName = file
        ' Export reports completion and then asks whether to open the document; answering No keeps
        ' the file unopened so the test can read it.
        Assert.Equal({"Export Completed.", "ต้องการเปิดเอกสารเดี๋ยวนี้หรือไม่?"}, Answer(AddressOf form.BtnExport.PerformClick, DialogResult.No))
        ' After the export, the holiday column's editor is still ResChk.
        Assert.Same(form.ResChk, form.AdvBandedGridView1.Columns("HOLIDAY_FLAG").ColumnEdit)
        Using stream As New FileStream(file, FileMode.Open)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            ' Row 0 holds the captions and row 1 the data; every cell is read as a string, so even
            ' the scan count comes out as the text 0.
            Dim captions = sheet.GetRow(0).Cells.Select(Function(c) c.StringCellValue).ToList
            Dim cells = sheet.GetRow(1).Cells.Select(Function(c) c.StringCellValue).ToList
            ' 37 exported columns, of which the first five are checked in order.
            Assert.Equal(37, captions.Count)
            Assert.Equal({"รหัส", "ชื่อ-สกุล", "ลงเวลา 1", "เข้า/ออก 1", "ครั้ง 1"}, captions.Take(5))
            Assert.Equal({"X01", "พนักงาน X01", "08:15:00", "IN", "0"}, cells.Take(5))
            ' The status is exported as its caption, not as the code 5.
            Assert.Equal("สาย", cells(captions.IndexOf("สถานะ")))
            Assert.Equal("*", cells(captions.IndexOf("วันหยุด")))
            ' One header row plus the single listed row.
            Assert.Equal(2, sheet.PhysicalNumberOfRows)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub UploadSendsTheDaysXmlFilesAndKeepsThemWhenTheServerIsDown()
        Dim form As TA01 = ListedForm("2026-12-21", "21/12/2569", "Y01")
        Dim run As String = Environment.GetEnvironmentVariable("MELNOFEN_RUN")
        Dim names() As String = {"2026-12-21_1_AUTHEN_LOG.XML", "2026-12-21_1_ATTENDANCE.XML"}
        ' Upload is hidden on the form, so Press raises its Click directly.
        Assert.Equal({"ส่งบันทึกประจำวันเรียบร้อยแล้ว"}, Answer(Sub() Press(form.BtnUpload)))
        For Each name As String In names
            ' After a successful send, no copy of the file is left in the temp folder.
            Assert.False(File.Exists(Path.Combine(Path.GetTempPath, name)))
            Dim data As New DataSet
            ' Each file is DataSet XML holding the one seeded log row or attendance row.
            data.ReadXml(Path.Combine(run, "ftp/httpdocs/CS_XML/PAYROLL", name))
            Assert.Equal(1, data.Tables(0).Rows.Count)
        Next
        Dim attendance As New DataSet
        attendance.ReadXml(Path.Combine(run, "ftp/httpdocs/CS_XML/PAYROLL", names(1)))
        Assert.Equal("Y01", attendance.Tables("CS_ATTENDANCE").Rows(0)("PCODE"))

        ' Killing the server makes the next upload fail; the pause gives the process time to exit
        ' first.
        Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(run, "ftp.pid")))).Kill()
        Threading.Thread.Sleep(500)
        Dim texts As List(Of String) = Answer(Sub() Press(form.BtnUpload))
        Assert.Single(texts)
        Assert.NotEqual("ส่งบันทึกประจำวันเรียบร้อยแล้ว", texts(0))
        ' After the failed send, the log file is left in the temp folder.
        Assert.True(File.Exists(Path.Combine(Path.GetTempPath, names(0))))
        form.Close()
    End Sub

End Class
