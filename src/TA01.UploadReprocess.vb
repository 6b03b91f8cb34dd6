' Exports one day's authentication log and attendance rows for branch "1" as XML files and uploads
' them over FTP, reruns the attendance stored procedure for the chosen date, and keeps grid
' editors in step when overtime or status values change. Both database buttons take the date from
' TbxDATE, converted by DateFunction.ThDate2DBDate, and use the form's sqlconn connection. The
' upload writes each table to the temp folder, sends both files, and deletes each local copy right
' after its own upload. AuthenticationLOG describes a tab-delimited log record for FileHelpers
' parsing.
Imports System.IO
Imports FileHelpers
Partial Public Class TA01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A failure in the queries or file writing lands in the outer Catch, which shows the message.
    ''' The Finally resets the cursor on every exit path, including the Exit Sub calls.
    ''' </summary>
    Private Sub BtnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpload.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim DataTable1 As New DataTable
            Dim DataAdapter1 As New SqlClient.SqlDataAdapter
            DataAdapter1.SelectCommand = sqlconn.CreateCommand
            ' Style 20 renders EVENT_TIME as yyyy-mm-dd hh:mi:ss, and varchar(10) keeps only the
            ' yyyy-mm-dd part. So every event in the day matches a @DATE in yyyy-mm-dd form,
            ' whatever its time.
            DataAdapter1.SelectCommand.CommandText = " select BRANCH, EVENT_TIME, [USER_ID], [USER_NAME], DEPARTMENT, TERMINAL_ID  " & vbTab & _
                                ", TERMINAL_NAME, AUTHEN_TYPE, RESULT, FUNCTION_KEY, UPDATE_USER, UPDATE_TIME  " & _
                                "from AUTHEN_EVENT_LOG  " & _
                                "where CONVERT(varchar(10), EVENT_TIME, 20) = @DATE    " & _
                                "and BRANCH = @BRANCH "
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@DATE", DateFunction.ThDate2DBDate(TbxDATE.Text.Trim))
            ' The branch is fixed at "1" in every query on this form, and the file names carry the
            ' same "_1_" part.
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@BRANCH", "1")
            DataAdapter1.Fill(DataTable1)


            Dim DataTable2 As New DataTable
            Dim DataAdapter2 As New SqlClient.SqlDataAdapter
            DataAdapter2.SelectCommand = sqlconn.CreateCommand
            ' Style 103 yields dd/mm/yyyy, and style 114 yields hh:mi:ss:mmm, which VARCHAR(8)
            ' cuts to hh:mi:ss, so 14:05:09:123 becomes 14:05:09. OT adds the three overtime
            ' hours, so 1.5 + 2 + 0 gives 3.5.
            DataAdapter2.SelectCommand.CommandText = " SELECT BRANCH, PCODE, PNAME, CONVERT(VARCHAR(10), SCAN_DATE, 103) SCAN_DATE  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME1, 114) SCAN_TIME1  " & vbTab & _
                                ", SCAN_IO1  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME2, 114) SCAN_TIME2  " & vbTab & _
                                ", SCAN_IO2  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME3, 114) SCAN_TIME3  " & vbTab & _
                                ", SCAN_IO3  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME4, 114) SCAN_TIME4  " & vbTab & _
                                ", SCAN_IO4  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME5, 114) SCAN_TIME5  " & vbTab & _
                                ", SCAN_IO5  " & vbTab & _
                                ", CONVERT(VARCHAR(8), SCAN_TIME6, 114) SCAN_TIME6  " & vbTab & _
                                ", SCAN_IO6, NEXT_DAY_TIME  " & vbTab & _
                                ", SCANS, SHIFT, OT1_HOUR, OT2_HOUR, OT3_HOUR, OT_PLUS, OFF_HOUR, STATUS_CODE  " & vbTab & _
                                ", HOLIDAY_FLAG, REMARK, [USER_ID], UPDATE_TIME " & vbTab & _
                                ", OT1_HOUR+OT2_HOUR+OT3_HOUR OT  " & _
                                "FROM CS_ATTENDANCE   " & _
                                "WHERE BRANCH = @BRANCH and SCAN_DATE = @SCAN_DATE  " & _
                                "ORDER BY PCODE "
            ' Unlike the first query, this one compares SCAN_DATE directly rather than through a
            ' string conversion.
            DataAdapter2.SelectCommand.Parameters.AddWithValue("@SCAN_DATE", DateFunction.ThDate2DBDate(TbxDATE.Text.Trim))
            DataAdapter2.SelectCommand.Parameters.AddWithValue("@BRANCH", "1")

            DataAdapter2.Fill(DataTable2)

            ' The table name becomes the XML element name for each row, so it has to be set before
            ' WriteXml runs.
            DataTable1.TableName = "AUTHEN_EVENT_LOG"
            Dim semaphoreFilename1 As String = DateFunction.ThDate2DBDate(TbxDATE.Text.Trim) & "_1_AUTHEN_LOG.XML"
            Dim hFile1 As New FileStream(System.IO.Path.GetTempPath + semaphoreFilename1, FileMode.Create)
            Dim m_writer1 As New Xml.XmlTextWriter(hFile1, System.Text.Encoding.Unicode)
            ' WriteSchema puts the column schema in the file so the reader can rebuild the column
            ' types. FileMode.Create overwrites a file left from an earlier run for the same date.
            DataTable1.WriteXml(m_writer1, XmlWriteMode.WriteSchema)
            m_writer1.Close()

            DataTable2.TableName = "CS_ATTENDANCE"
            Dim semaphoreFilename2 As String = DateFunction.ThDate2DBDate(TbxDATE.Text.Trim) & "_1_ATTENDANCE.XML"
            Dim hFile2 As New FileStream(System.IO.Path.GetTempPath + semaphoreFilename2, FileMode.Create)
            Dim m_writer2 As New Xml.XmlTextWriter(hFile2, System.Text.Encoding.Unicode)
            DataTable2.WriteXml(m_writer2, XmlWriteMode.WriteSchema)
            m_writer2.Close()

            'Upload File To FTP Server
            Try
                ' The loop allows up to five connection attempts. A success leaves the loop at
                ' once, and each failure only decrements the counter.
                Dim count As Integer = 5
                While (count > 0)
                    Try
                        FtpConnection1.Connect() 'Connecto FTP Server
                        Exit While
                    Catch ex As Exception
                        count -= 1
                    End Try
                End While
                FtpConnection1.ServerDirectory = "/httpdocs/CS_XML/PAYROLL"
                ' Each temp file is removed only after its own upload returns, so a failed upload
                ' leaves that file in the temp folder.
                FtpConnection1.UploadFile(System.IO.Path.GetTempPath + semaphoreFilename1, semaphoreFilename1)
                File.Delete(System.IO.Path.GetTempPath + semaphoreFilename1)
                FtpConnection1.UploadFile(System.IO.Path.GetTempPath + semaphoreFilename2, semaphoreFilename2)
                File.Delete(System.IO.Path.GetTempPath + semaphoreFilename2)
            Catch Exp As Exception
                Me.Cursor = Cursors.Default
                MsgBox(Exp.Message)
                Exit Sub
            Finally
                ' This runs on both success and failure, so the connection is closed before either
                ' message box appears.
                If FtpConnection1.IsConnected Then
                    FtpConnection1.Close()
                End If
            End Try
            'Complete Upload File
            MsgBox("ส่งบันทึกประจำวันเรียบร้อยแล้ว")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnReprocess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReprocess.Click
        ' Cancel is the default button, so pressing Enter does not start the rerun.
        Dim r As DialogResult = MessageBox.Show("ข้อมูลที่มีอยู่เดิมจะถูกแทนที่ด้วยข้อมูลจากการประมวลผล ต้องการดำเนินการหรือไม่?", "ยืนยันการดำเนินการ", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If r = DialogResult.OK Then
            Try
                Dim DataAdapter1 As New SqlClient.SqlDataAdapter
                DataAdapter1.SelectCommand = sqlconn.CreateCommand
                DataAdapter1.SelectCommand.Connection = sqlconn
                DataAdapter1.SelectCommand.CommandType = CommandType.StoredProcedure
                DataAdapter1.SelectCommand.CommandText = "[CS_TIME_ATTENDANCE_EXEC]"
                DataAdapter1.SelectCommand.Parameters.AddWithValue("@PROCESS_DATE", DateFunction.ThDate2DBDate(TbxDATE.Text.Trim))
                DataAdapter1.SelectCommand.Parameters.AddWithValue("@BRANCH", "1")
                DataAdapter1.SelectCommand.Parameters.AddWithValue("@USER", Configuration.LoginUser)
                ' This refers to the form-level DataTable2, not the local table in
                ' BtnUpload_Click. Clearing it first keeps the procedure's result rows from being
                ' merged with rows the table already holds.
                DataTable2.Clear()
                DataAdapter1.Fill(DataTable2)
                MsgBox("ประมวลผลใหม่เรียบร้อยแล้ว")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number of each text and gives 0 for empty or non-numeric text, so
    ''' "1.5", "2" and "" give a total of 3.5.
    ''' </summary>
    Private Sub GTbxOT_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GTbxOT3.EditValueChanged, GTbxOT2.EditValueChanged, GTbxOT1.EditValueChanged
        GTbxOT_TOTAL.Text = Val(GTbxOT1.Text) + Val(GTbxOT2.Text) + Val(GTbxOT3.Text)
    End Sub

    Private Sub GLueStatus_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GLueStatus.EditValueChanged
        Dim statusCode As Object = GLueStatus.EditValue
        ' Codes 1–4 and 7–11 set off hours to 8, while 5 and 6 keep whatever value the editor
        ' already holds. Any other value sets 0.
        If statusCode = "1" OrElse statusCode = "2" OrElse statusCode = "3" OrElse statusCode = "4" OrElse statusCode = "7" OrElse statusCode = "8" OrElse statusCode = "9" OrElse statusCode = "10" OrElse statusCode = "11" Then
            GTbxOFF_HOUR.EditValue = 8.0
        ElseIf statusCode = "5" OrElse statusCode = "6" Then
        Else
            GTbxOFF_HOUR.EditValue = 0.0
        End If
    End Sub

    ''' <summary>
    ''' FileHelpers skips the first seven lines, then maps each tab-separated field to these fields
    ''' in declaration order. Unlike AUTHEN_EVENT_LOG, the record has no BRANCH, UPDATE_USER or
    ''' UPDATE_TIME columns.
    ''' </summary>
    <FileHelpers.IgnoreFirst(7), FileHelpers.DelimitedRecord(vbTab)> _
    Public Class AuthenticationLOG
        ''' <summary>
        ''' The text must match this pattern exactly, so a value with only a date part fails
        ''' conversion.
        ''' </summary>
        <FileHelpers.FieldConverter(FileHelpers.ConverterKind.Date, "yyyy-MM-dd HH:mm:ss")> _
        Public EVENT_TIME As Date
        Public USER_ID As String
        Public USER_NAME As String
        Public DEPARTMENT As String
        Public TERMINAL_ID As String
        Public TERMINAL_NAME As String
        Public AUTHEN_TYPE As String
        Public RESULT As String
        Public FUNCTION_KEY As String
    End Class
End Class
