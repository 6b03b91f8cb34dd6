' Handles the toolbar and grid events of the attendance form for one process date. Saving sends
' each edited row of DataTable2 back to CS_ATTENDANCE in one transaction on the shared sqlconn,
' which is opened and closed within the click. Export and the report work from the same grid and
' the TbxDATE date, with branch fixed at "1". The detail panel above the grid opens when
' SplitContainer1's splitter is set to 85 and is filled from the focused row. Clicking or moving
' focus in the grid clears the panel and sets the splitter back to 0.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class TA01
    Inherits System.Windows.Forms.Form

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If TbxDATE.Text.Trim = "" Then
            MsgBox("กรุณากรอก Process Date ก่อนสั่งบันทึก")
            TbxDATE.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Try
            Dim Row_effect As Integer = 0
            ' sqlconn is opened here and closed in Finally, so it must be closed when the click
            ' starts. An already open connection makes Open throw, and the Catch shows that
            ' message.
            sqlconn.Open()
            Dim sqlTran As SqlTransaction
            sqlTran = sqlconn.BeginTransaction
            Dim sql As String
            Dim sqlstmt As SqlCommand = sqlconn.CreateCommand()
            ' The command must carry the transaction. SqlClient rejects commands on a connection
            ' that has a pending local transaction unless they are enlisted in it.
            sqlstmt.Transaction = sqlTran
            sqlstmt.Connection = sqlconn

            Dim crow As DataRow

            sql = " update CS_ATTENDANCE  " & _
                "set OT1_HOUR = @OT1_HOUR    , OT2_HOUR = @OT2_HOUR    , OT3_HOUR = @OT3_HOUR    , " & _
                "OT_PLUS = @OT_PLUS    , OFF_HOUR = @OFF_HOUR    , STATUS_CODE = @STATUS_CODE    , " & _
                "REMARK = @REMARK    , [USER_ID] = @USER_ID    , UPDATE_TIME = getdate()  " & _
                "WHERE BRANCH = @BRANCH     and SCAN_DATE = @SCAN_DATE    and PCODE = @PCODE "

            sqlstmt.CommandText = sql

            ' Branch, date and user are the same for every row, so they get their values once. The
            ' other parameters are declared here with type and size, and they only get values
            ' inside the loop, so one command is reused for all rows.
            sqlstmt.Parameters.AddWithValue("@BRANCH", "1")
            sqlstmt.Parameters.AddWithValue("@SCAN_DATE", ThDate2DBDate(TbxDATE.Text.Trim))
            sqlstmt.Parameters.Add("@PCODE", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@OT1_HOUR", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@OT2_HOUR", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@OT3_HOUR", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@OT_PLUS", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@OFF_HOUR", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@STATUS_CODE", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.Add("@REMARK", SqlDbType.VarChar, 255)
            sqlstmt.Parameters.AddWithValue("@USER_ID", LoginUser)


            For Each crow In DataTable2.Rows
                If crow.RowState = DataRowState.Modified Then
                    sqlstmt.Parameters("@PCODE").Value = crow("PCODE")
                    sqlstmt.Parameters("@OT1_HOUR").Value = crow("OT1_HOUR")
                    sqlstmt.Parameters("@OT2_HOUR").Value = crow("OT2_HOUR")
                    sqlstmt.Parameters("@OT3_HOUR").Value = crow("OT3_HOUR")
                    sqlstmt.Parameters("@OT_PLUS").Value = crow("OT_PLUS")
                    sqlstmt.Parameters("@OFF_HOUR").Value = crow("OFF_HOUR")
                    ' STATUS_CODE alone is passed as a string through ParamText. The other columns
                    ' are handed over as their raw DataRow values, DBNull included.
                    sqlstmt.Parameters("@STATUS_CODE").Value = ParamText(crow("STATUS_CODE").ToString())
                    sqlstmt.Parameters("@REMARK").Value = crow("REMARK")
                    sqlstmt.ExecuteNonQuery()
                    ' Counts statements sent, not rows the database reports as changed, because
                    ' the result of ExecuteNonQuery is not read. For example, 3 edited rows give a
                    ' count of 3 even if one PCODE matched nothing.
                    Row_effect += 1
                End If
            Next

            ' An exception anywhere in the loop skips both this line and AcceptChanges, so the
            ' rows stay Modified and a later save sends them again.
            sqlTran.Commit()
            ' Resets every row to Unchanged after the commit, so the next save sends only edits
            ' made after this point.
            DataTable2.AcceptChanges()

            MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว โดยมีการแก้ไขทั้งสิ้น " & Row_effect & " แถว")

        Catch ex As Exception
            ' The cursor is restored before the message box so the wait cursor is not shown while
            ' the error is on screen. Finally sets it again in either case.
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
            ' Runs on both success and failure, so the connection is closed again before the next
            ' click opens it.
            sqlconn.Close()
        End Try
    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' HOLIDAY_FLAG is exported with its ResChk editor detached. The editor is put back
            ' only after the export and the optional open have finished.
            AdvBandedGridView1.Columns("HOLIDAY_FLAG").ColumnEdit = Nothing
            AdvBandedGridView1.ExportToXls(SaveFileDialog1.FileName)
            MsgBox("Export Completed.")
            ' Button2 makes No the default, so pressing Enter does not launch the file. Answering
            ' Yes opens it through Process.Start with whatever program is associated with the
            ' file.
            If MessageBox.Show("ต้องการเปิดเอกสารเดี๋ยวนี้หรือไม่?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Process.Start(SaveFileDialog1.FileName)
            End If
            AdvBandedGridView1.Columns("HOLIDAY_FLAG").ColumnEdit = ResChk
        End If
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        ' Uses the same fixed branch "1" and TbxDATE date as the save, so the report covers the
        ' rows shown in the grid.
        ReportViewerMini1.AddParameterWithValue("BRANCH", "1")
        ReportViewerMini1.AddParameterWithValue("SCAN_DATE", ThDate2DBDate(TbxDATE.Text.Trim))
        ' SHOW_ALL is the inverse of the checkbox: checked sends "0" and unchecked sends "1".
        ReportViewerMini1.AddParameterWithValue("SHOW_ALL", IIf(ChkShowAll.Checked = True, "0", "1"))

        ReportViewerMini1.ViewReport()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' The button toggles the panel. A non-zero splitter distance means the panel is open, so
        ' it is collapsed; otherwise the panel opens to 85 and is filled.
        If SplitContainer1.SplitterDistance <> 0 Then
            SplitContainer1.SplitterDistance = 0
        Else
            ' Group rows and the invalid row handle (-999999) are negative. The panel opens only
            ' when a data row is focused.
            If AdvBandedGridView1.FocusedRowHandle >= 0 Then
                SplitContainer1.SplitterDistance = 85

                ' Values are copied once, when the panel opens, and a DBNull cell becomes an empty
                ' string. Nothing here writes the text boxes back to the row or to DataTable2.
                GTbxPCODE.Text = AdvBandedGridView1.GetFocusedRowCellValue("PCODE").ToString
                GTbxPNAME.Text = AdvBandedGridView1.GetFocusedRowCellValue("PNAME").ToString
                GTbxSHIFT.Text = AdvBandedGridView1.GetFocusedRowCellValue("SHIFT").ToString
                GTbxOT1.Text = AdvBandedGridView1.GetFocusedRowCellValue("OT1_HOUR").ToString
                GTbxOT2.Text = AdvBandedGridView1.GetFocusedRowCellValue("OT2_HOUR").ToString
                GTbxOT3.Text = AdvBandedGridView1.GetFocusedRowCellValue("OT3_HOUR").ToString
                GTbxOT_TOTAL.Text = AdvBandedGridView1.GetFocusedRowCellValue("OT").ToString
                GTbxOT_PLUS.Text = AdvBandedGridView1.GetFocusedRowCellValue("OT_PLUS").ToString
                GTbxOFF_HOUR.Text = AdvBandedGridView1.GetFocusedRowCellValue("OFF_HOUR").ToString
                ' The lookup editor gets the status code as a string, so its key values must match
                ' that string form.
                GLueStatus.EditValue = AdvBandedGridView1.GetFocusedRowCellValue("STATUS_CODE").ToString
                GTbxREMARK.Text = AdvBandedGridView1.GetFocusedRowCellValue("REMARK").ToString

                GTbxSCAN_TIME1.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME1").ToString
                GTbxSCAN_IO1.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO1").ToString

                GTbxSCAN_TIME2.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME2").ToString
                GTbxSCAN_IO2.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO2").ToString

                GTbxSCAN_TIME3.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME3").ToString
                GTbxSCAN_IO3.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO3").ToString

                GTbxSCAN_TIME4.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME4").ToString
                GTbxSCAN_IO4.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO4").ToString

                GTbxSCAN_TIME5.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME5").ToString
                GTbxSCAN_IO5.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO5").ToString

                GTbxSCAN_TIME6.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME6").ToString
                GTbxSCAN_IO6.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO6").ToString

                GTbxSCAN_TIME7.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_TIME7").ToString
                GTbxSCAN_IO7.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_IO7").ToString

                ' The seven count boxes are paired by number with the seven scan time and IO pairs
                ' above.
                Tbxcount1.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT1").ToString
                Tbxcount2.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT2").ToString
                Tbxcount3.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT3").ToString
                Tbxcount4.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT4").ToString
                Tbxcount5.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT5").ToString
                Tbxcount6.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT6").ToString
                Tbxcount7.Text = AdvBandedGridView1.GetFocusedRowCellValue("SCAN_COUNT7").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears only when GridControl2 has focus. The same field list is repeated in
    ''' FocusedRowChanged below, so a field added to the panel must be cleared in both places.
    ''' </summary>
    Private Sub AdvBandedGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvBandedGridView1.Click
        If GridControl2.IsFocused Then
            GTbxPCODE.Text = ""
            GTbxPNAME.Text = ""
            GTbxSHIFT.Text = ""
            GTbxOT1.Text = ""
            GTbxOT2.Text = ""
            GTbxOT3.Text = ""
            GTbxOT_TOTAL.Text = ""
            GTbxOT_PLUS.Text = ""
            GTbxOFF_HOUR.Text = ""
            GLueStatus.EditValue = Nothing
            GTbxREMARK.Text = ""
            GTbxSCAN_TIME1.Text = ""
            GTbxSCAN_IO1.Text = ""
            GTbxSCAN_TIME2.Text = ""
            GTbxSCAN_IO2.Text = ""
            GTbxSCAN_TIME3.Text = ""
            GTbxSCAN_IO3.Text = ""
            GTbxSCAN_TIME4.Text = ""
            GTbxSCAN_IO4.Text = ""
            GTbxSCAN_TIME5.Text = ""
            GTbxSCAN_IO5.Text = ""
            GTbxSCAN_TIME6.Text = ""
            GTbxSCAN_IO6.Text = ""
            GTbxSCAN_TIME7.Text = ""
            GTbxSCAN_IO7.Text = ""
            Tbxcount1.Text = ""
            Tbxcount2.Text = ""
            Tbxcount3.Text = ""
            Tbxcount4.Text = ""
            Tbxcount5.Text = ""
            Tbxcount6.Text = ""
            Tbxcount7.Text = ""

            SplitContainer1.SplitterDistance = 0
        End If
    End Sub

    ''' <summary>
    ''' Also fires on keyboard navigation, so moving to another row collapses the panel instead of
    ''' leaving the previous row's values on screen.
    ''' </summary>
    Private Sub AdvBandedGridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles AdvBandedGridView1.FocusedRowChanged
        If GridControl2.IsFocused Then
            GTbxPCODE.Text = ""
            GTbxPNAME.Text = ""
            GTbxSHIFT.Text = ""
            GTbxOT1.Text = ""
            GTbxOT2.Text = ""
            GTbxOT3.Text = ""
            GTbxOT_TOTAL.Text = ""
            GTbxOT_PLUS.Text = ""
            GTbxOFF_HOUR.Text = ""
            GLueStatus.EditValue = Nothing
            GTbxREMARK.Text = ""
            GTbxSCAN_TIME1.Text = ""
            GTbxSCAN_IO1.Text = ""
            GTbxSCAN_TIME2.Text = ""
            GTbxSCAN_IO2.Text = ""
            GTbxSCAN_TIME3.Text = ""
            GTbxSCAN_IO3.Text = ""
            GTbxSCAN_TIME4.Text = ""
            GTbxSCAN_IO4.Text = ""
            GTbxSCAN_TIME5.Text = ""
            GTbxSCAN_IO5.Text = ""
            GTbxSCAN_TIME6.Text = ""
            GTbxSCAN_IO6.Text = ""
            GTbxSCAN_TIME7.Text = ""
            GTbxSCAN_IO7.Text = ""
            Tbxcount1.Text = ""
            Tbxcount2.Text = ""
            Tbxcount3.Text = ""
            Tbxcount4.Text = ""
            Tbxcount5.Text = ""
            Tbxcount6.Text = ""
            Tbxcount7.Text = ""

            SplitContainer1.SplitterDistance = 0
        End If
    End Sub

End Class
