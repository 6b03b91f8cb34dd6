Imports System.Globalization
Imports System.Data.SqlClient

Partial Public Class TA01
    Inherits System.Windows.Forms.Form

    Private Sub ReadExcelFile(ByVal StrFilePath As String, ByRef objdt As DataTable)
        Dim objExcelConnection As New OleDb.OleDbConnection
        Dim objExcelDataAdapter As OleDb.OleDbDataAdapter
        Dim objCommand As OleDb.OleDbCommand
        Dim StrQuery As String = ""

        Try
            ' HDR=No makes OLE DB name the columns F1, F2 and so on, which the query below relies
            ' on. IMEX=1 reads mixed-type columns as text. The ACE OLE DB 12.0 provider must be
            ' installed on the machine.
            objExcelConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & StrFilePath & ";Extended Properties=""Excel 8.0;HDR=No;IMEX=1"""
            ' สังเกต Extended Properties=""Excel 8.0;HDR=Yes;IMEX=1   Extended Properties Excel บอกให้รู้ว่าใช้เวอร์ช่อนไหน Hdr = Yes คือ มีหัวคอลั่ม
            ' Imex หมายถึง Import หรือ Export

            ' objdt is ByRef, so the caller's table is replaced by a new one before the file is
            ' opened. If opening or reading fails, a message box appears and objdt stays empty.
            objdt = New DataTable
            objExcelConnection.Open()

            StrQuery = " SELECT F1 AS PCODE, F2 AS USER_ID, F3 AS USER_NAME, F4 AS DEPARTMENT, F5 AS EVENT_TIME " & vbCrLf _
            & " " & vbTab & ", F6 AS SCAN_TIME1, F7 AS SCAN_TIME2, F8 AS SCAN_TIME3, F9 AS SCAN_TIME4 " & vbCrLf _
            & " " & vbTab & ", F10 AS SCAN_TIME5, F11 AS SCAN_TIME6, F12 AS SCAN_TIME7, F13 AS SCAN_TIME8 " & vbCrLf _
            & " " & vbTab & ", F14 AS SCAN_TIME9, F15 AS SCAN_TIME10, F16 AS SCAN_TIME11, F17 AS SCAN_TIME12 " & vbCrLf _
            & " " & vbTab & ", F18 AS SCAN_TIME13, F19 AS SCAN_TIME14, F20 AS SCAN_TIME15, F21 AS SCAN_TIME16 " & vbCrLf _
            & " " & vbTab & ", F22 AS SCAN_TIME17, F23 AS SCAN_TIME18, F24 AS SCAN_TIME19, F25 AS SCAN_TIME20 " & vbCrLf _
            & " From [Sheet1$] "
            objCommand = New OleDb.OleDbCommand(StrQuery, objExcelConnection)
            objExcelDataAdapter = New OleDb.OleDbDataAdapter(objCommand)

            objExcelDataAdapter.Fill(objdt)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            objExcelConnection.Close()
            objExcelConnection = Nothing
            objExcelDataAdapter = Nothing
            objCommand = Nothing
        End Try
    End Sub

    Private Sub TA01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This re-enables the menu entry for this screen once the form closes.
        MainMenu.NavTA01.Enabled = True
    End Sub

    Private Sub TA01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        sqlconn.ConnectionString = GetSqlConnString()

        TbxDATE.Text = THDateNow()

        Dim table As DataTable = New DataTable
        table.Columns.Add("STATUS_CODE")
        table.Columns.Add("STATUS_NAME")
        ' An empty STATUS_CODE stands for the normal status. Codes 17 and 18 are not in this list,
        ' so stored rows with those codes show no name in the lookups.
        table.Rows.Add(New String() {"", "ปกติ"})
        table.Rows.Add(New String() {"1", "ลากิจ"})
        table.Rows.Add(New String() {"2", "ลาป่วย"})
        table.Rows.Add(New String() {"3", "ขาด"})
        table.Rows.Add(New String() {"4", "พักงาน"})
        table.Rows.Add(New String() {"5", "สาย"})
        table.Rows.Add(New String() {"6", "ลืม"})
        table.Rows.Add(New String() {"7", "ปนง."})
        table.Rows.Add(New String() {"8", "เข้า รพ."})
        table.Rows.Add(New String() {"9", "ลาคลอด"})
        table.Rows.Add(New String() {"10", "อุปสมบท"})
        table.Rows.Add(New String() {"11", "ทหาร"})
        table.Rows.Add(New String() {"12", "พนักงานออก"})
        table.Rows.Add(New String() {"13", "สแกนไม่ติด"})
        table.Rows.Add(New String() {"14", "พักร้อน"})
        table.Rows.Add(New String() {"15", "ไม่แจ้ง OT"})
        table.Rows.Add(New String() {"16", "ปฏิบัติงานนอกสถานที่"})
        table.Rows.Add(New String() {"19", "OT"})
        table.Rows.Add(New String() {"20", "โอทีเที่ยง"})
        table.Rows.Add(New String() {"99", "ABNORMAL"})

        ' The same table feeds both the grid's lookup editor and the standalone lookup.
        ResLueStatus.DataSource = table
        GLueStatus.Properties.DataSource = table

        ' A distance of 0 collapses the first panel of the split container when the form opens.
        SplitContainer1.SplitterDistance = 0

        ReportViewerMini1.InitReport(New TA01_Report)
    End Sub

    Private Sub BTbxExcelFile_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BTbxExcelFile.ButtonClick
        If e.Button Is BTbxExcelFile.Properties.Buttons(0) Then 'Find Button
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                BTbxExcelFile.Text = OpenFileDialog1.FileName
                Call ReadExcelFile(BTbxExcelFile.Text.Trim, DataTable1)
                If DataTable1.Rows.Count > 0 Then
                    ' HDR=No loads the sheet's header line as the first data row, so it is dropped
                    ' here. Delete only marks it Deleted, which is why later loops check RowState.
                    DataTable1.Rows.Item(0).Delete()
                End If

                GridControl1.DataSource = DataTable1
                ' The format string takes effect only when EVENT_TIME is loaded as a date value.
                ' Text values are shown as read.
                GridView1.Columns("EVENT_TIME").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
            End If
        End If
    End Sub

    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImport.Click
        Me.Cursor = Cursors.WaitCursor

        'ปรับ Data ก่อน Import
        'DataTable1 คือ Temp ที่ Load Excel เข้ามา
        'DataTable2 คือ Temp ที่สร้าง ไว้ Bind Grid
        Try
            Dim iCnt As Integer = 0
            ' Clone copies the columns only. Matching rows are then copied in with ImportRow.
            Dim data As DataTable = DataTable1.Clone

            For Each row As DataRow In DataTable1.Rows
                If row.RowState <> DataRowState.Deleted Then
                    If row("EVENT_TIME").ToString <> "" Then
                        ' A value that will not parse throws here, before the connection opens, so
                        ' nothing reaches the database.
                        Dim objDateTime As DateTime = DateTime.Parse(ThDate2DBDate(row("EVENT_TIME").ToString), New CultureInfo("en-US"))

                        'Import เฉพาะวันที่ที่เลือกเท่านั้น
                        Dim tmpDate As String = objDateTime.ToString("dd/MM/yyyy")
                        ' This is a text comparison against the dd/MM/yyyy form, so TbxDATE must
                        ' hold exactly that form or no row matches.
                        If TbxDATE.Text.Trim = tmpDate Then
                            data.ImportRow(row)
                        End If
                        ' Rows dated the day after the selected date are kept as well. One row
                        ' cannot match both tests, so nothing is imported twice.
                        If TbxDATE.Text.Trim = objDateTime.AddDays(-1).ToString("dd/MM/yyyy") Then
                            data.ImportRow(row)
                        End If
                    End If
                End If
            Next

            ' This sets every copied row to Unchanged before the send loop.
            data.AcceptChanges()

            'Import via SP 
            sqlconn.Open()
            Dim trans As SqlTransaction
            ' Every row insert and the attendance calculation share this transaction. Commit is
            ' reached only if all of them succeed, and otherwise nothing is committed.
            trans = sqlconn.BeginTransaction

            Dim cmd As SqlCommand = sqlconn.CreateCommand
            cmd.Connection = sqlconn
            cmd.Transaction = trans
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[CS_IMPORT_AUTHEN_LOG]"
            ' The branch is fixed at "1" here, in the calculation call and in the list query.
            cmd.Parameters.AddWithValue("@p_BRANCH", "1")
            cmd.Parameters.Add("@p_PCODE", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_USER_ID", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_USER_NAME", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_DEPARTMENT", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_EVENT_TIME", SqlDbType.DateTime)
            cmd.Parameters.Add("@p_SCANTIME1", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME2", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME3", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME4", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME5", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME6", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME7", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME8", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME9", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME10", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME11", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME12", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME13", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME14", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME15", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME16", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME17", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME18", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME19", SqlDbType.VarChar)
            cmd.Parameters.Add("@p_SCANTIME20", SqlDbType.VarChar)
            ' The parameter set is built once, and the loop below overwrites the values for each
            ' row.
            cmd.Parameters.AddWithValue("@p_UPDATE_USER", LoginUser)

            For Each row As DataRow In data.Rows
                If row.RowState <> DataRowState.Deleted Then
                    ' EVENT_TIME is parsed again here the same way as in the filter loop, so both
                    ' agree on the date.
                    Dim objDateTime As DateTime = DateTime.Parse(ThDate2DBDate(row("EVENT_TIME").ToString), New CultureInfo("en-US"))
                    cmd.Parameters("@p_PCODE").Value = row("PCODE")
                    cmd.Parameters("@p_USER_ID").Value = row("USER_ID")
                    cmd.Parameters("@p_USER_NAME").Value = row("USER_NAME")
                    cmd.Parameters("@p_DEPARTMENT").Value = row("DEPARTMENT")
                    cmd.Parameters("@p_EVENT_TIME").Value = objDateTime
                    ' Empty cells are sent as DBNull rather than as empty strings.
                    cmd.Parameters("@p_SCANTIME1").Value = IIf(row("SCAN_TIME1").ToString = "", DBNull.Value, row("SCAN_TIME1"))
                    cmd.Parameters("@p_SCANTIME2").Value = IIf(row("SCAN_TIME2").ToString = "", DBNull.Value, row("SCAN_TIME2"))
                    cmd.Parameters("@p_SCANTIME3").Value = IIf(row("SCAN_TIME3").ToString = "", DBNull.Value, row("SCAN_TIME3"))
                    cmd.Parameters("@p_SCANTIME4").Value = IIf(row("SCAN_TIME4").ToString = "", DBNull.Value, row("SCAN_TIME4"))
                    cmd.Parameters("@p_SCANTIME5").Value = IIf(row("SCAN_TIME5").ToString = "", DBNull.Value, row("SCAN_TIME5"))
                    cmd.Parameters("@p_SCANTIME6").Value = IIf(row("SCAN_TIME6").ToString = "", DBNull.Value, row("SCAN_TIME6"))
                    cmd.Parameters("@p_SCANTIME7").Value = IIf(row("SCAN_TIME7").ToString = "", DBNull.Value, row("SCAN_TIME7"))
                    cmd.Parameters("@p_SCANTIME8").Value = IIf(row("SCAN_TIME8").ToString = "", DBNull.Value, row("SCAN_TIME8"))
                    cmd.Parameters("@p_SCANTIME9").Value = IIf(row("SCAN_TIME9").ToString = "", DBNull.Value, row("SCAN_TIME9"))
                    cmd.Parameters("@p_SCANTIME10").Value = IIf(row("SCAN_TIME10").ToString = "", DBNull.Value, row("SCAN_TIME10"))
                    cmd.Parameters("@p_SCANTIME11").Value = IIf(row("SCAN_TIME11").ToString = "", DBNull.Value, row("SCAN_TIME11"))
                    cmd.Parameters("@p_SCANTIME12").Value = IIf(row("SCAN_TIME12").ToString = "", DBNull.Value, row("SCAN_TIME12"))
                    cmd.Parameters("@p_SCANTIME13").Value = IIf(row("SCAN_TIME13").ToString = "", DBNull.Value, row("SCAN_TIME13"))
                    cmd.Parameters("@p_SCANTIME14").Value = IIf(row("SCAN_TIME14").ToString = "", DBNull.Value, row("SCAN_TIME14"))
                    cmd.Parameters("@p_SCANTIME15").Value = IIf(row("SCAN_TIME15").ToString = "", DBNull.Value, row("SCAN_TIME15"))
                    cmd.Parameters("@p_SCANTIME16").Value = IIf(row("SCAN_TIME16").ToString = "", DBNull.Value, row("SCAN_TIME16"))
                    cmd.Parameters("@p_SCANTIME17").Value = IIf(row("SCAN_TIME17").ToString = "", DBNull.Value, row("SCAN_TIME17"))
                    cmd.Parameters("@p_SCANTIME18").Value = IIf(row("SCAN_TIME18").ToString = "", DBNull.Value, row("SCAN_TIME18"))
                    cmd.Parameters("@p_SCANTIME19").Value = IIf(row("SCAN_TIME19").ToString = "", DBNull.Value, row("SCAN_TIME19"))
                    cmd.Parameters("@p_SCANTIME20").Value = IIf(row("SCAN_TIME20").ToString = "", DBNull.Value, row("SCAN_TIME20"))

                    cmd.ExecuteNonQuery()
                    iCnt += 1
                End If
            Next

            Dim da As SqlDataAdapter
            da = New SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.Transaction = trans
            da.SelectCommand.Connection = sqlconn
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.CommandText = "[CS_TIME_ATTENDANCE_EXEC]"
            ' The calculation runs for the selected date only, although rows for the next day were
            ' also sent.
            da.SelectCommand.Parameters.AddWithValue("@PROCESS_DATE", ThDate2DBDate(TbxDATE.Text.Trim))
            da.SelectCommand.Parameters.AddWithValue("@BRANCH", "1")
            da.SelectCommand.Parameters.AddWithValue("@USER", LoginUser)

            ' Fill appends to existing rows, so the table is cleared first to avoid mixing in old
            ' results.
            DataTable2.Clear()
            da.Fill(DataTable2)

            XtraTabControl1.SelectedTabPage = XtraTabPage2

            ' DataTable2 is filled before this commit, so the grid shows results read inside the
            ' transaction.
            trans.Commit()
            MsgBox("Import Completed. (Total " & iCnt & " rows)")

        Catch ex As System.Exception
            ' The cursor is reset before the message box so the box does not show a wait cursor.
            ' Finally resets it again.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            ' Close also runs when Open failed. Closing an already closed connection raises no
            ' error.
            sqlconn.Close()
        End Try
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        BTbxExcelFile.Text = ""
        ' This clears the loaded spreadsheet rows but keeps their columns. The results grid is
        ' left unchanged.
        DataTable1.Clear()
    End Sub

    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        Try
            ' The connection is not opened here. Fill opens a closed connection itself and closes
            ' it again afterwards.
            Dim da As SqlDataAdapter
            da = New SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand
            ' The LEFT JOIN keeps attendance rows with no employee record, which show when their
            ' own BRANCH matches. Rows from another branch show when the employee's branch is
            ' @BRANCH. Style 103 gives dd/mm/yyyy. Style 114 cut to 8 characters gives hh:mi:ss.
            ' The OT column is NULL if any of the three OT hours is NULL.
            da.SelectCommand.CommandText = " SELECT BRANCH, A.PCODE, A.PNAME, CONVERT(VARCHAR(10), SCAN_DATE, 103) SCAN_DATE " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME1, 114) SCAN_TIME1 " _
             & " " & vbTab & ", SCAN_IO1, ISNULL(SCAN_COUNT1, 0) SCAN_COUNT1 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME2, 114) SCAN_TIME2 " _
             & " " & vbTab & ", SCAN_IO2, ISNULL(SCAN_COUNT2, 0) SCAN_COUNT2 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME3, 114) SCAN_TIME3 " _
             & " " & vbTab & ", SCAN_IO3, ISNULL(SCAN_COUNT3, 0) SCAN_COUNT3 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME4, 114) SCAN_TIME4 " _
             & " " & vbTab & ", SCAN_IO4, ISNULL(SCAN_COUNT4, 0) SCAN_COUNT4 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME5, 114) SCAN_TIME5 " _
             & " " & vbTab & ", SCAN_IO5, ISNULL(SCAN_COUNT5, 0) SCAN_COUNT5 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME6, 114) SCAN_TIME6 " _
             & " " & vbTab & ", SCAN_IO6, ISNULL(SCAN_COUNT6, 0) SCAN_COUNT6 " _
             & " " & vbTab & ", CONVERT(VARCHAR(8), SCAN_TIME7, 114) SCAN_TIME7 " _
             & " " & vbTab & ", SCAN_IO7, ISNULL(SCAN_COUNT7, 0) SCAN_COUNT7, NEXT_DAY_TIME " _
             & " " & vbTab & ", SCANS, SHIFT, OT1_HOUR, OT2_HOUR, OT3_HOUR, OT_PLUS, OFF_HOUR, STATUS_CODE " _
             & " " & vbTab & ", HOLIDAY_FLAG, REMARK, A.[USER_ID], A.UPDATE_TIME " & vbTab & ", OT1_HOUR+OT2_HOUR+OT3_HOUR OT " _
             & " FROM CS_ATTENDANCE  A LEFT JOIN CS_EMPLOYEE E ON A.PCODE = E.PCODE " _
             & " WHERE (BRANCH = @BRANCH OR E.EMPLOYEE_BRANCH = @BRANCH)  AND SCAN_DATE = @SCAN_DATE " _
             & " ORDER BY A.PCODE "
            da.SelectCommand.Parameters.AddWithValue("@BRANCH", "1")
            da.SelectCommand.Parameters.AddWithValue("@SCAN_DATE", ThDate2DBDate(TbxDATE.Text.Trim))

            DataTable2.Clear()
            da.Fill(DataTable2)

        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear2.Click
        ' This clears only the results grid and leaves the loaded spreadsheet rows in place.
        DataTable2.Clear()
    End Sub

End Class
