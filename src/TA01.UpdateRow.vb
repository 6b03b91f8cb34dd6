' Saves the edits for one attendance record from the detail editors. The click handler first
' rejects overtime when the status is empty. It then copies the editor values into the focused
' grid's DataTable row and updates the matching CS_ATTENDANCE row, keyed by branch, date and
' PCODE. Finally it runs the CS_DAILY_DAYOFF_PCODE stored procedure for the same person and date.
' Both database steps share the form-level sqlconn and open and close it in turn, and each catches
' its own errors, so the stored procedure runs even when the update fails.
Imports System.Data.SqlClient

Partial Public Class TA01
    Inherits System.Windows.Forms.Form

    Private Sub BtnUpdateRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdateRow.Click

        ' Val returns 0 for empty or non-numeric text, so "1.5", "" and "2" sum to 3.5, which is
        ' above 0. VB's And does not short-circuit, so both sides are always evaluated. Going by
        ' the message, an empty status stands for the normal status, which may not carry overtime.
        If Val(GTbxOT1.Text.Trim) + Val(GTbxOT2.Text.Trim) + Val(GTbxOT3.Text.Trim) > 0 And GLueStatus.EditValue = "" Then
            MessageBox.Show("สถานะจะต้องไม่เท่ากับ [ปกติ]", "Error!", MessageBoxButtons.OK)
            GLueStatus.Focus()
            Exit Sub
        End If

        Dim row As DataRow
        ' The grid row is only copied back when a data row is focused (group rows and the invalid
        ' handle -999999 are negative). The database update below runs either way.
        If AdvBandedGridView1.FocusedRowHandle >= 0 Then

            ' The grid handle follows the view's sorting and grouping, so GetDataSourceRowIndex
            ' maps it to the index in DataTable2. Using the handle directly would write into the
            ' wrong row when the view is sorted.
            row = DataTable2.Rows(AdvBandedGridView1.GetDataSourceRowIndex(AdvBandedGridView1.FocusedRowHandle))

            row("SHIFT") = GTbxSHIFT.Text
            row("OT1_HOUR") = GlobalFunction.ParamText(GTbxOT1.Text)
            row("OT2_HOUR") = GlobalFunction.ParamText(GTbxOT2.Text)
            row("OT3_HOUR") = GlobalFunction.ParamText(GTbxOT3.Text)
            ' The total is kept only in the grid row. The UPDATE below has no OT column, so this
            ' value never reaches the database from this handler.
            row("OT") = GlobalFunction.ParamText(GTbxOT_TOTAL.Text)
            row("OT_PLUS") = GlobalFunction.ParamText(GTbxOT_PLUS.Text)
            row("OFF_HOUR") = GlobalFunction.ParamText(GTbxOFF_HOUR.Text)
            ' The status goes in as the raw EditValue, while the database parameter passes it
            ' through ParamText.
            row("STATUS_CODE") = GLueStatus.EditValue  'สถานะ
            row("REMARK") = GlobalFunction.ParamText(GTbxREMARK.Text)  'หมายเหตุ

            row("SCAN_TIME1") = GlobalFunction.ParamText(GTbxSCAN_TIME1.Text)
            row("SCAN_IO1") = GlobalFunction.ParamText(GTbxSCAN_IO1.Text)
            row("SCAN_TIME2") = GlobalFunction.ParamText(GTbxSCAN_TIME2.Text)
            row("SCAN_IO2") = GlobalFunction.ParamText(GTbxSCAN_IO2.Text)
            row("SCAN_TIME3") = GlobalFunction.ParamText(GTbxSCAN_TIME3.Text)
            row("SCAN_IO3") = GlobalFunction.ParamText(GTbxSCAN_IO3.Text)
            row("SCAN_TIME4") = GlobalFunction.ParamText(GTbxSCAN_TIME4.Text)
            row("SCAN_IO4") = GlobalFunction.ParamText(GTbxSCAN_IO4.Text)
            row("SCAN_TIME5") = GlobalFunction.ParamText(GTbxSCAN_TIME5.Text)
            row("SCAN_IO5") = GlobalFunction.ParamText(GTbxSCAN_IO5.Text)
            row("SCAN_TIME6") = GlobalFunction.ParamText(GTbxSCAN_TIME6.Text)
            row("SCAN_IO6") = GlobalFunction.ParamText(GTbxSCAN_IO6.Text)
            row("SCAN_TIME7") = GlobalFunction.ParamText(GTbxSCAN_TIME7.Text)
            row("SCAN_IO7") = GlobalFunction.ParamText(GTbxSCAN_IO7.Text)

            ' An empty count becomes 0 in the grid row. The database parameter for the same box
            ' becomes DBNull instead, so the grid and the table can differ until the data is
            ' reloaded.
            row("SCAN_COUNT1") = IIf(Tbxcount1.Text.Trim = "", 0, Tbxcount1.Text.Trim)
            row("SCAN_COUNT2") = IIf(Tbxcount2.Text.Trim = "", 0, Tbxcount2.Text.Trim)
            row("SCAN_COUNT3") = IIf(Tbxcount3.Text.Trim = "", 0, Tbxcount3.Text.Trim)
            row("SCAN_COUNT4") = IIf(Tbxcount4.Text.Trim = "", 0, Tbxcount4.Text.Trim)
            row("SCAN_COUNT5") = IIf(Tbxcount5.Text.Trim = "", 0, Tbxcount5.Text.Trim)
            row("SCAN_COUNT6") = IIf(Tbxcount6.Text.Trim = "", 0, Tbxcount6.Text.Trim)
            row("SCAN_COUNT7") = IIf(Tbxcount7.Text.Trim = "", 0, Tbxcount7.Text.Trim)

            ' Moving the splitter to 0 collapses the first panel, and this happens only when a
            ' grid row was actually updated.
            SplitContainer1.SplitterDistance = 0
        End If

        Try
            ' Open throws if sqlconn is already open. The Catch below turns that into a message
            ' box and nothing is written.
            sqlconn.Open()
            Dim sqlcomm As SqlCommand = sqlconn.CreateCommand
            ' The WHERE clause limits the update to one person on one date in one branch. If no
            ' row matches, ExecuteNonQuery changes nothing and no error is raised.
            sqlcomm.CommandText = " update CS_ATTENDANCE " & _
                                  " set OT1_HOUR = @OT1_HOUR " & _
                                  "   , OT2_HOUR = @OT2_HOUR " & _
                                  "   , OT3_HOUR = @OT3_HOUR " & _
                                  "   , OT_PLUS = @OT_PLUS " & _
                                  "   , OFF_HOUR = @OFF_HOUR " & _
                                  "   , SHIFT = @SHIFT " & _
                                  "   , STATUS_CODE = @STATUS_CODE " & _
                                  "   , REMARK = @REMARK " & _
                                  "   , SCAN_TIME1 = @SCAN_TIME1 " & _
                                  "   , SCAN_IO1 = @SCAN_IO1 " & _
                                  "   , SCAN_TIME2 = @SCAN_TIME2 " & _
                                  "   , SCAN_IO2 = @SCAN_IO2 " & _
                                  "   , SCAN_TIME3 = @SCAN_TIME3 " & _
                                  "   , SCAN_IO3 = @SCAN_IO3 " & _
                                  "   , SCAN_TIME4 = @SCAN_TIME4 " & _
                                  "   , SCAN_IO4 = @SCAN_IO4 " & _
                                  "   , SCAN_TIME5 = @SCAN_TIME5 " & _
                                  "   , SCAN_IO5 = @SCAN_IO5 " & _
                                  "   , SCAN_TIME6 = @SCAN_TIME6 " & _
                                  "   , SCAN_IO6 = @SCAN_IO6 " & _
                                  "   , SCAN_TIME7 = @SCAN_TIME7 " & _
                                  "   , SCAN_IO7 = @SCAN_IO7 " & _
                                  "   , SCAN_COUNT1 = @SCAN_COUNT1 " & _
                                  "   , SCAN_COUNT2 = @SCAN_COUNT2 " & _
                                  "   , SCAN_COUNT3 = @SCAN_COUNT3 " & _
                                  "   , SCAN_COUNT4 = @SCAN_COUNT4 " & _
                                  "   , SCAN_COUNT5 = @SCAN_COUNT5 " & _
                                  "   , SCAN_COUNT6 = @SCAN_COUNT6 " & _
                                  "   , SCAN_COUNT7 = @SCAN_COUNT7 " & _
                                  "   , [USER_ID] = @USER_ID " & _
                                  "   , UPDATE_TIME = getdate() " & _
                                  " WHERE BRANCH = @BRANCH  " & _
                                  "   and SCAN_DATE = @SCAN_DATE " & _
                                  "   and PCODE = @PCODE "

            ' The branch is fixed at "1" here and again for the stored procedure, so both steps
            ' address the same key.
            sqlcomm.Parameters.AddWithValue("@BRANCH", "1")
            ' The date text is trimmed before conversion here. The scan-time parameters below
            ' convert the untrimmed TbxDATE text.
            sqlcomm.Parameters.AddWithValue("@SCAN_DATE", DateFunction.ThDate2DBDate(TbxDATE.Text.Trim))
            sqlcomm.Parameters.AddWithValue("@PCODE", GTbxPCODE.Text)

            sqlcomm.Parameters.AddWithValue("@OT1_HOUR", GlobalFunction.ParamText(GTbxOT1.Text))
            sqlcomm.Parameters.AddWithValue("@OT2_HOUR", GlobalFunction.ParamText(GTbxOT2.Text))
            sqlcomm.Parameters.AddWithValue("@OT3_HOUR", GlobalFunction.ParamText(GTbxOT3.Text))
            sqlcomm.Parameters.AddWithValue("@OT_PLUS", GlobalFunction.ParamText(GTbxOT_PLUS.Text))
            sqlcomm.Parameters.AddWithValue("@OFF_HOUR", GlobalFunction.ParamText(GTbxOFF_HOUR.Text))
            sqlcomm.Parameters.AddWithValue("@SHIFT", GlobalFunction.ParamText(GTbxSHIFT.Text))
            sqlcomm.Parameters.AddWithValue("@STATUS_CODE", GlobalFunction.ParamText(GLueStatus.EditValue))
            sqlcomm.Parameters.AddWithValue("@REMARK", GlobalFunction.ParamText(GTbxREMARK.Text))

            ' An empty time box sends DBNull; otherwise the converted date, a space and the time
            ' text are joined into one string for the server to convert. IIf evaluates both
            ' branches, so ThDate2DBDate runs even when the box is empty, and any exception it
            ' throws lands in the Catch.
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME1", IIf(GTbxSCAN_TIME1.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME1.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO1", GlobalFunction.ParamText(GTbxSCAN_IO1.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME2", IIf(GTbxSCAN_TIME2.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME2.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO2", GlobalFunction.ParamText(GTbxSCAN_IO2.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME3", IIf(GTbxSCAN_TIME3.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME3.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO3", GlobalFunction.ParamText(GTbxSCAN_IO3.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME4", IIf(GTbxSCAN_TIME4.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME4.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO4", GlobalFunction.ParamText(GTbxSCAN_IO4.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME5", IIf(GTbxSCAN_TIME5.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME5.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO5", GlobalFunction.ParamText(GTbxSCAN_IO5.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME6", IIf(GTbxSCAN_TIME6.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME6.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO6", GlobalFunction.ParamText(GTbxSCAN_IO6.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_TIME7", IIf(GTbxSCAN_TIME7.Text.Trim = "", DBNull.Value, GlobalFunction.ParamText(DateFunction.ThDate2DBDate(TbxDATE.Text) & " " & GTbxSCAN_TIME7.Text)))
            sqlcomm.Parameters.AddWithValue("@SCAN_IO7", GlobalFunction.ParamText(GTbxSCAN_IO7.Text))

            ' A non-empty count is sent as its untrimmed text, and SQL Server converts it to the
            ' column type. Text it cannot convert fails the whole UPDATE.
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT1", IIf(Tbxcount1.Text.Trim = "", DBNull.Value, Tbxcount1.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT2", IIf(Tbxcount2.Text.Trim = "", DBNull.Value, Tbxcount2.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT3", IIf(Tbxcount3.Text.Trim = "", DBNull.Value, Tbxcount3.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT4", IIf(Tbxcount4.Text.Trim = "", DBNull.Value, Tbxcount4.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT5", IIf(Tbxcount5.Text.Trim = "", DBNull.Value, Tbxcount5.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT6", IIf(Tbxcount6.Text.Trim = "", DBNull.Value, Tbxcount6.Text))
            sqlcomm.Parameters.AddWithValue("@SCAN_COUNT7", IIf(Tbxcount7.Text.Trim = "", DBNull.Value, Tbxcount7.Text))

            ' USER_ID records who made the change, while UPDATE_TIME is set on the server by
            ' getdate() rather than from the client clock.
            sqlcomm.Parameters.AddWithValue("@USER_ID", Configuration.LoginUser)

            sqlcomm.ExecuteNonQuery()

            ' The success message follows any ExecuteNonQuery that does not throw, including one
            ' that matched zero rows.
            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")
        Catch ex As Exception
            ' The cursor is reset here and again in Finally, so it is restored on both paths.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            ' Closing in Finally is what lets the stored-procedure block open the same connection
            ' again, whether the update succeeded or not.
            sqlconn.Close()
        End Try

        '#################### Daily Transaction ####################
        Try
            ' This block runs even after a failed update, so the stored procedure then processes
            ' whatever CS_ATTENDANCE already holds for this person and date.
            sqlconn.Open()
            Dim SqlComm As SqlCommand = sqlconn.CreateCommand
            SqlComm.Connection = sqlconn
            ' With CommandType.StoredProcedure, CommandText is taken as the procedure name, and
            ' the brackets quote it as an identifier.
            SqlComm.CommandType = CommandType.StoredProcedure
            SqlComm.CommandText = "[CS_DAILY_DAYOFF_PCODE]"
            SqlComm.Parameters.AddWithValue("@BRANCH", "1")
            ' The same trimmed, converted date as the SCAN_DATE key above is used, so the
            ' procedure works on the record just updated.
            SqlComm.Parameters.AddWithValue("@PROCESS_DATE", DateFunction.ThDate2DBDate(TbxDATE.Text.Trim))
            SqlComm.Parameters.AddWithValue("@PCODE", GTbxPCODE.Text)
            SqlComm.Parameters.AddWithValue("@USER_ID", Configuration.LoginUser)
            ' No message is shown when the procedure succeeds; only an exception is reported,
            ' through the Catch below.
            SqlComm.ExecuteNonQuery()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            sqlconn.Close()
        End Try
        '#################### Daily Transaction ####################

    End Sub

End Class
