Partial Class TA01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.GridBand1.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.GridBand1.MinWidth = 20
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.Width = 200
        '
        'colPCODE
        '
        Me.colPCODE.Caption = "รหัส"
        Me.colPCODE.FieldName = "PCODE"
        Me.colPCODE.Name = "colPCODE"
        Me.colPCODE.OptionsColumn.AllowEdit = False
        Me.colPCODE.OptionsColumn.AllowFocus = False
        Me.colPCODE.OptionsColumn.AllowMove = False
        Me.colPCODE.Visible = True
        Me.colPCODE.Width = 63
        '
        'colPNAME
        '
        Me.colPNAME.Caption = "ชื่อ-สกุล"
        Me.colPNAME.FieldName = "PNAME"
        Me.colPNAME.Name = "colPNAME"
        Me.colPNAME.OptionsColumn.AllowEdit = False
        Me.colPNAME.OptionsColumn.AllowFocus = False
        Me.colPNAME.OptionsColumn.AllowMove = False
        Me.colPNAME.Visible = True
        Me.colPNAME.Width = 137
        '
        'GridBand2
        '
        Me.GridBand2.Caption = "รายละเอียด"
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME1)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO1)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT1)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME2)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO2)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT2)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME3)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO3)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT3)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME4)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO4)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT4)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME5)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO5)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT5)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME6)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO6)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT6)
        Me.GridBand2.Columns.Add(Me.colSCAN_TIME71)
        Me.GridBand2.Columns.Add(Me.colSCAN_IO7)
        Me.GridBand2.Columns.Add(Me.colSCAN_COUNT7)
        Me.GridBand2.Columns.Add(Me.colNEXT_DAY_TIME)
        Me.GridBand2.Columns.Add(Me.colSCANS)
        Me.GridBand2.Columns.Add(Me.colSHIFT)
        Me.GridBand2.Columns.Add(Me.colOT1_HOUR)
        Me.GridBand2.Columns.Add(Me.colOT2_HOUR)
        Me.GridBand2.Columns.Add(Me.colOT3_HOUR)
        Me.GridBand2.Columns.Add(Me.colOT_HOUR)
        Me.GridBand2.Columns.Add(Me.colOT_PLUS)
        Me.GridBand2.Columns.Add(Me.colOFF_HOUR)
        Me.GridBand2.Columns.Add(Me.colSTATUS_CODE)
        Me.GridBand2.Columns.Add(Me.colHOLIDAY_FLAG)
        Me.GridBand2.Columns.Add(Me.colREMARK)
        Me.GridBand2.Columns.Add(Me.colUSER_ID1)
        Me.GridBand2.Columns.Add(Me.colUPDATE_TIME)
        Me.GridBand2.Columns.Add(Me.colBRANCH)
        Me.GridBand2.MinWidth = 20
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.Width = 2185
        '
        'colSCAN_TIME1
        '
        Me.colSCAN_TIME1.Caption = "ลงเวลา 1"
        Me.colSCAN_TIME1.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME1.FieldName = "SCAN_TIME1"
        Me.colSCAN_TIME1.Name = "colSCAN_TIME1"
        Me.colSCAN_TIME1.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME1.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME1.Visible = True
        Me.colSCAN_TIME1.Width = 66
        '
        'ResTime
        '
        Me.ResTime.AutoHeight = False
        Me.ResTime.Mask.EditMask = "n"
        Me.ResTime.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ResTime.Mask.ShowPlaceHolders = False
        Me.ResTime.Name = "ResTime"
        '
        'colSCAN_IO1
        '
        Me.colSCAN_IO1.Caption = "เข้า/ออก 1"
        Me.colSCAN_IO1.FieldName = "SCAN_IO1"
        Me.colSCAN_IO1.Name = "colSCAN_IO1"
        Me.colSCAN_IO1.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO1.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO1.Visible = True
        Me.colSCAN_IO1.Width = 69
        '
        'colSCAN_TIME2
        '
        Me.colSCAN_TIME2.Caption = "ลงเวลา 2"
        Me.colSCAN_TIME2.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME2.FieldName = "SCAN_TIME2"
        Me.colSCAN_TIME2.Name = "colSCAN_TIME2"
        Me.colSCAN_TIME2.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME2.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME2.Visible = True
        Me.colSCAN_TIME2.Width = 64
        '
        'colSCAN_IO2
        '
        Me.colSCAN_IO2.Caption = "เข้า/ออก 2"
        Me.colSCAN_IO2.FieldName = "SCAN_IO2"
        Me.colSCAN_IO2.Name = "colSCAN_IO2"
        Me.colSCAN_IO2.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO2.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO2.Visible = True
        Me.colSCAN_IO2.Width = 70
        '
        'colSCAN_TIME3
        '
        Me.colSCAN_TIME3.Caption = "ลงเวลา 3"
        Me.colSCAN_TIME3.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME3.FieldName = "SCAN_TIME3"
        Me.colSCAN_TIME3.Name = "colSCAN_TIME3"
        Me.colSCAN_TIME3.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME3.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME3.Visible = True
        Me.colSCAN_TIME3.Width = 63
        '
        'colSCAN_IO3
        '
        Me.colSCAN_IO3.Caption = "เข้า/ออก 3"
        Me.colSCAN_IO3.FieldName = "SCAN_IO3"
        Me.colSCAN_IO3.Name = "colSCAN_IO3"
        Me.colSCAN_IO3.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO3.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO3.Visible = True
        Me.colSCAN_IO3.Width = 69
        '
        'colSCAN_TIME4
        '
        Me.colSCAN_TIME4.Caption = "ลงเวลา 4"
        Me.colSCAN_TIME4.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME4.FieldName = "SCAN_TIME4"
        Me.colSCAN_TIME4.Name = "colSCAN_TIME4"
        Me.colSCAN_TIME4.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME4.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME4.Visible = True
        Me.colSCAN_TIME4.Width = 62
        '
        'colSCAN_IO4
        '
        Me.colSCAN_IO4.Caption = "เข้า/ออก 4"
        Me.colSCAN_IO4.FieldName = "SCAN_IO4"
        Me.colSCAN_IO4.Name = "colSCAN_IO4"
        Me.colSCAN_IO4.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO4.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO4.Visible = True
        Me.colSCAN_IO4.Width = 70
        '
        'colSCAN_TIME5
        '
        Me.colSCAN_TIME5.Caption = "ลงเวลา 5"
        Me.colSCAN_TIME5.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME5.FieldName = "SCAN_TIME5"
        Me.colSCAN_TIME5.Name = "colSCAN_TIME5"
        Me.colSCAN_TIME5.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME5.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME5.Visible = True
        Me.colSCAN_TIME5.Width = 65
        '
        'colSCAN_IO5
        '
        Me.colSCAN_IO5.Caption = "เข้า/ออก 5"
        Me.colSCAN_IO5.FieldName = "SCAN_IO5"
        Me.colSCAN_IO5.Name = "colSCAN_IO5"
        Me.colSCAN_IO5.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO5.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO5.Visible = True
        Me.colSCAN_IO5.Width = 66
        '
        'colSCAN_TIME6
        '
        Me.colSCAN_TIME6.Caption = "ลงเวลา 6"
        Me.colSCAN_TIME6.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME6.FieldName = "SCAN_TIME6"
        Me.colSCAN_TIME6.Name = "colSCAN_TIME6"
        Me.colSCAN_TIME6.OptionsColumn.AllowEdit = False
        Me.colSCAN_TIME6.OptionsColumn.AllowFocus = False
        Me.colSCAN_TIME6.Visible = True
        Me.colSCAN_TIME6.Width = 61
        '
        'colSCAN_IO6
        '
        Me.colSCAN_IO6.Caption = "เข้า/ออก 6"
        Me.colSCAN_IO6.FieldName = "SCAN_IO6"
        Me.colSCAN_IO6.Name = "colSCAN_IO6"
        Me.colSCAN_IO6.OptionsColumn.AllowEdit = False
        Me.colSCAN_IO6.OptionsColumn.AllowFocus = False
        Me.colSCAN_IO6.Visible = True
        Me.colSCAN_IO6.Width = 65
        '
        'colSCAN_TIME71
        '
        Me.colSCAN_TIME71.Caption = "ลงเวลา 7"
        Me.colSCAN_TIME71.ColumnEdit = Me.ResTime
        Me.colSCAN_TIME71.FieldName = "SCAN_TIME7"
        Me.colSCAN_TIME71.Name = "colSCAN_TIME71"
        Me.colSCAN_TIME71.Visible = True
        Me.colSCAN_TIME71.Width = 61
        '
        'colSCAN_IO7
        '
        Me.colSCAN_IO7.Caption = "เข้า/ออก 7"
        Me.colSCAN_IO7.FieldName = "SCAN_IO7"
        Me.colSCAN_IO7.Name = "colSCAN_IO7"
        Me.colSCAN_IO7.Visible = True
        Me.colSCAN_IO7.Width = 67
        '
        'colNEXT_DAY_TIME
        '
        Me.colNEXT_DAY_TIME.Caption = "เวลาออกกะกลางคืน"
        Me.colNEXT_DAY_TIME.FieldName = "NEXT_DAY_TIME"
        Me.colNEXT_DAY_TIME.Name = "colNEXT_DAY_TIME"
        Me.colNEXT_DAY_TIME.Visible = True
        Me.colNEXT_DAY_TIME.Width = 107
        '
        'colSCANS
        '
        Me.colSCANS.Caption = "SCANS"
        Me.colSCANS.FieldName = "SCANS"
        Me.colSCANS.Name = "colSCANS"
        Me.colSCANS.OptionsColumn.AllowEdit = False
        Me.colSCANS.OptionsColumn.AllowFocus = False
        Me.colSCANS.Visible = True
        '
        'colSHIFT
        '
        Me.colSHIFT.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colSHIFT.AppearanceCell.Options.UseBackColor = True
        Me.colSHIFT.Caption = "กะ"
        Me.colSHIFT.ColumnEdit = Me.ResCboDayNight
        Me.colSHIFT.FieldName = "SHIFT"
        Me.colSHIFT.Name = "colSHIFT"
        Me.colSHIFT.Visible = True
        Me.colSHIFT.Width = 60
        '
        'ResCboDayNight
        '
        Me.ResCboDayNight.AutoHeight = False
        Me.ResCboDayNight.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.ResCboDayNight.Items.AddRange(New Object() {"DAY", "NIGHT"})
        Me.ResCboDayNight.Name = "ResCboDayNight"
        Me.ResCboDayNight.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colOT1_HOUR
        '
        Me.colOT1_HOUR.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOT1_HOUR.AppearanceCell.Options.UseBackColor = True
        Me.colOT1_HOUR.Caption = "OT1"
        Me.colOT1_HOUR.FieldName = "OT1_HOUR"
        Me.colOT1_HOUR.Name = "colOT1_HOUR"
        Me.colOT1_HOUR.Visible = True
        Me.colOT1_HOUR.Width = 50
        '
        'colOT2_HOUR
        '
        Me.colOT2_HOUR.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOT2_HOUR.AppearanceCell.Options.UseBackColor = True
        Me.colOT2_HOUR.Caption = "OT2"
        Me.colOT2_HOUR.FieldName = "OT2_HOUR"
        Me.colOT2_HOUR.Name = "colOT2_HOUR"
        Me.colOT2_HOUR.Visible = True
        Me.colOT2_HOUR.Width = 50
        '
        'colOT3_HOUR
        '
        Me.colOT3_HOUR.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOT3_HOUR.AppearanceCell.Options.UseBackColor = True
        Me.colOT3_HOUR.Caption = "OT3"
        Me.colOT3_HOUR.FieldName = "OT3_HOUR"
        Me.colOT3_HOUR.Name = "colOT3_HOUR"
        Me.colOT3_HOUR.Visible = True
        Me.colOT3_HOUR.Width = 50
        '
        'colOT_HOUR
        '
        Me.colOT_HOUR.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOT_HOUR.AppearanceCell.Options.UseBackColor = True
        Me.colOT_HOUR.Caption = "OT Total"
        Me.colOT_HOUR.ColumnEdit = Me.ResTime
        Me.colOT_HOUR.FieldName = "OT"
        Me.colOT_HOUR.Name = "colOT_HOUR"
        Me.colOT_HOUR.Visible = True
        '
        'colOT_PLUS
        '
        Me.colOT_PLUS.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOT_PLUS.AppearanceCell.Options.UseBackColor = True
        Me.colOT_PLUS.Caption = "เงินล่วงเวลา"
        Me.colOT_PLUS.ColumnEdit = Me.ResTime
        Me.colOT_PLUS.FieldName = "OT_PLUS"
        Me.colOT_PLUS.Name = "colOT_PLUS"
        Me.colOT_PLUS.Visible = True
        '
        'colOFF_HOUR
        '
        Me.colOFF_HOUR.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colOFF_HOUR.AppearanceCell.Options.UseBackColor = True
        Me.colOFF_HOUR.Caption = "หยุด"
        Me.colOFF_HOUR.ColumnEdit = Me.ResTime
        Me.colOFF_HOUR.FieldName = "OFF_HOUR"
        Me.colOFF_HOUR.Name = "colOFF_HOUR"
        Me.colOFF_HOUR.Visible = True
        '
        'colSTATUS_CODE
        '
        Me.colSTATUS_CODE.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colSTATUS_CODE.AppearanceCell.Options.UseBackColor = True
        Me.colSTATUS_CODE.Caption = "สถานะ"
        Me.colSTATUS_CODE.ColumnEdit = Me.ResLueStatus
        Me.colSTATUS_CODE.FieldName = "STATUS_CODE"
        Me.colSTATUS_CODE.Name = "colSTATUS_CODE"
        Me.colSTATUS_CODE.Visible = True
        Me.colSTATUS_CODE.Width = 101
        '
        'colHOLIDAY_FLAG
        '
        Me.colHOLIDAY_FLAG.Caption = "วันหยุด"
        Me.colHOLIDAY_FLAG.ColumnEdit = Me.ResChk
        Me.colHOLIDAY_FLAG.FieldName = "HOLIDAY_FLAG"
        Me.colHOLIDAY_FLAG.Name = "colHOLIDAY_FLAG"
        Me.colHOLIDAY_FLAG.OptionsColumn.AllowEdit = False
        Me.colHOLIDAY_FLAG.OptionsColumn.AllowFocus = False
        Me.colHOLIDAY_FLAG.Visible = True
        '
        'ResChk
        '
        Me.ResChk.AutoHeight = False
        Me.ResChk.Name = "ResChk"
        Me.ResChk.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.ResChk.ValueChecked = "*"
        Me.ResChk.ValueGrayed = ""
        Me.ResChk.ValueUnchecked = Nothing
        '
        'colREMARK
        '
        Me.colREMARK.AppearanceCell.BackColor = System.Drawing.Color.Honeydew
        Me.colREMARK.AppearanceCell.Options.UseBackColor = True
        Me.colREMARK.Caption = "REMARK"
        Me.colREMARK.FieldName = "REMARK"
        Me.colREMARK.Name = "colREMARK"
        Me.colREMARK.Visible = True
        '
        'colUSER_ID1
        '
        Me.colUSER_ID1.Caption = "Update User"
        Me.colUSER_ID1.FieldName = "USER_ID"
        Me.colUSER_ID1.Name = "colUSER_ID1"
        Me.colUSER_ID1.OptionsColumn.AllowEdit = False
        Me.colUSER_ID1.OptionsColumn.AllowFocus = False
        Me.colUSER_ID1.Visible = True
        Me.colUSER_ID1.Width = 84
        '
        'colUPDATE_TIME
        '
        Me.colUPDATE_TIME.Caption = "Update Time"
        Me.colUPDATE_TIME.DisplayFormat.FormatString = "G"
        Me.colUPDATE_TIME.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colUPDATE_TIME.FieldName = "UPDATE_TIME"
        Me.colUPDATE_TIME.Name = "colUPDATE_TIME"
        Me.colUPDATE_TIME.OptionsColumn.AllowEdit = False
        Me.colUPDATE_TIME.OptionsColumn.AllowFocus = False
        Me.colUPDATE_TIME.Visible = True
        Me.colUPDATE_TIME.Width = 90
        '
        'colBRANCH
        '
        Me.colBRANCH.Caption = "BRANCH"
        Me.colBRANCH.FieldName = "BRANCH"
        Me.colBRANCH.Name = "colBRANCH"
        Me.colBRANCH.OptionsColumn.AllowEdit = False
        Me.colBRANCH.OptionsColumn.AllowFocus = False
        '
        'RepINT
        '
        Me.RepINT.AutoHeight = False
        Me.RepINT.Name = "RepINT"
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Appearance.Options.UseFont = True
        Me.BtnEdit.Location = New System.Drawing.Point(235, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(58, 36)
        Me.BtnEdit.TabIndex = 2
        Me.BtnEdit.Text = "EDIT"
        '
        'BtnClear2
        '
        Me.BtnClear2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear2.Appearance.Options.UseFont = True
        Me.BtnClear2.Location = New System.Drawing.Point(297, 3)
        Me.BtnClear2.Name = "BtnClear2"
        Me.BtnClear2.Size = New System.Drawing.Size(86, 36)
        Me.BtnClear2.TabIndex = 3
        Me.BtnClear2.Text = "CLEAR"
        '
        'BtnReprocess
        '
        Me.BtnReprocess.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReprocess.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnReprocess.Appearance.Options.UseFont = True
        Me.BtnReprocess.Appearance.Options.UseForeColor = True
        Me.BtnReprocess.Location = New System.Drawing.Point(7, 3)
        Me.BtnReprocess.Name = "BtnReprocess"
        Me.BtnReprocess.Size = New System.Drawing.Size(108, 36)
        Me.BtnReprocess.TabIndex = 0
        Me.BtnReprocess.Text = "RE-PROCESS"
        '
        'BtnList
        '
        Me.BtnList.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnList.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtnList.Appearance.Options.UseFont = True
        Me.BtnList.Appearance.Options.UseForeColor = True
        Me.BtnList.Location = New System.Drawing.Point(121, 3)
        Me.BtnList.Name = "BtnList"
        Me.BtnList.Size = New System.Drawing.Size(108, 36)
        Me.BtnList.TabIndex = 1
        Me.BtnList.Text = "LIST"
        '
        'BtnExport
        '
        Me.BtnExport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExport.Appearance.ForeColor = System.Drawing.Color.SeaGreen
        Me.BtnExport.Appearance.Options.UseFont = True
        Me.BtnExport.Appearance.Options.UseForeColor = True
        Me.BtnExport.Location = New System.Drawing.Point(387, 3)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(108, 36)
        Me.BtnExport.TabIndex = 4
        Me.BtnExport.Text = "EXPORT"
        '
        'BtnUpload
        '
        Me.BtnUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpload.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpload.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.BtnUpload.Appearance.Options.UseFont = True
        Me.BtnUpload.Appearance.Options.UseForeColor = True
        Me.BtnUpload.Location = New System.Drawing.Point(824, 3)
        Me.BtnUpload.Name = "BtnUpload"
        Me.BtnUpload.Size = New System.Drawing.Size(139, 36)
        Me.BtnUpload.TabIndex = 6
        Me.BtnUpload.Text = "ส่งบันทึกประจำวัน"
        Me.BtnUpload.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Appearance.Options.UseForeColor = True
        Me.BtnSave.Location = New System.Drawing.Point(710, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(108, 36)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.Visible = False
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.ChkShowAll)
        Me.XtraTabPage3.Controls.Add(Me.BtnViewReport)
        Me.XtraTabPage3.Controls.Add(Me.ReportViewerMini1)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(968, 462)
        Me.XtraTabPage3.Text = "รายงาน บันทึกหยุดงาน / OT"
        '
        'ChkShowAll
        '
        Me.ChkShowAll.EditValue = True
        Me.ChkShowAll.Location = New System.Drawing.Point(750, 3)
        Me.ChkShowAll.Name = "ChkShowAll"
        Me.ChkShowAll.Properties.Caption = "Show All"
        Me.ChkShowAll.Size = New System.Drawing.Size(75, 19)
        Me.ChkShowAll.TabIndex = 5
        '
        'BtnViewReport
        '
        Me.BtnViewReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnViewReport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnViewReport.Appearance.Options.UseFont = True
        Me.BtnViewReport.Location = New System.Drawing.Point(847, 3)
        Me.BtnViewReport.Name = "BtnViewReport"
        Me.BtnViewReport.Size = New System.Drawing.Size(118, 36)
        Me.BtnViewReport.TabIndex = 4
        Me.BtnViewReport.Text = "VIEW REPORT"
        '
        'ReportViewerMini1
        '
        Me.ReportViewerMini1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportViewerMini1.Location = New System.Drawing.Point(3, 45)
        Me.ReportViewerMini1.Name = "ReportViewerMini1"
        Me.ReportViewerMini1.Size = New System.Drawing.Size(965, 414)
        Me.ReportViewerMini1.TabIndex = 0
        '
        'sqlconn
        '
        Me.sqlconn.FireInfoMessageEventOnUserErrors = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xls"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Excel File|*.xls"
        '
        'FtpConnection1
        '
        Me.FtpConnection1.EventsEnabled = True
        Me.FtpConnection1.ParentControl = Me
        Me.FtpConnection1.Password = "YOUR_FTP_PASSWORD"
        Me.FtpConnection1.ServerAddress = "ftp.sample-host.example"
        Me.FtpConnection1.TransferNotifyInterval = CType(4096, Long)
        Me.FtpConnection1.UseGuiThreadIfAvailable = True
        Me.FtpConnection1.UserName = "ftpuser"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "xls"
        Me.SaveFileDialog1.Filter = "Excel File|*.xls"
        '
        'TA01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 605)
        Me.Controls.Add(Me.GroupControl1)
        Me.Name = "TA01"
        Me.Text = "TA01"
        CType(Me.ResLueStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.CboBranch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbxDATE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.BTbxExcelFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.Tbxcount7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tbxcount1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GTbxSCAN_IO7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GLueStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_IO1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSHIFT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxREMARK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOFF_HOUR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOT_PLUS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxSCAN_TIME1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOT_TOTAL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOT3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxPCODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxPNAME.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOT2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GTbxOT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResCboDayNight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResChk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepINT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.ChkShowAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
