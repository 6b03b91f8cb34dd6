Partial Class TA01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'colBRANCH1
        '
        Me.colBRANCH1.Caption = "BRANCH"
        Me.colBRANCH1.FieldName = "BRANCH"
        Me.colBRANCH1.Name = "colBRANCH1"
        '
        'colEVENT_TIME
        '
        Me.colEVENT_TIME.Caption = "EVENT_TIME"
        Me.colEVENT_TIME.FieldName = "EVENT_TIME"
        Me.colEVENT_TIME.Name = "colEVENT_TIME"
        Me.colEVENT_TIME.Visible = True
        Me.colEVENT_TIME.VisibleIndex = 0
        '
        'colPCODE1
        '
        Me.colPCODE1.Caption = "PCODE"
        Me.colPCODE1.FieldName = "PCODE"
        Me.colPCODE1.Name = "colPCODE1"
        Me.colPCODE1.Visible = True
        Me.colPCODE1.VisibleIndex = 2
        '
        'colUSER_ID
        '
        Me.colUSER_ID.Caption = "USER_ID"
        Me.colUSER_ID.FieldName = "USER_ID"
        Me.colUSER_ID.Name = "colUSER_ID"
        Me.colUSER_ID.Visible = True
        Me.colUSER_ID.VisibleIndex = 1
        '
        'colUSER_NAME
        '
        Me.colUSER_NAME.Caption = "USER_NAME"
        Me.colUSER_NAME.FieldName = "USER_NAME"
        Me.colUSER_NAME.Name = "colUSER_NAME"
        Me.colUSER_NAME.Visible = True
        Me.colUSER_NAME.VisibleIndex = 3
        '
        'colDEPARTMENT
        '
        Me.colDEPARTMENT.Caption = "DEPARTMENT"
        Me.colDEPARTMENT.FieldName = "DEPARTMENT"
        Me.colDEPARTMENT.Name = "colDEPARTMENT"
        Me.colDEPARTMENT.Visible = True
        Me.colDEPARTMENT.VisibleIndex = 4
        '
        'colSCAN_TIME11
        '
        Me.colSCAN_TIME11.Caption = "SCAN_TIME1"
        Me.colSCAN_TIME11.FieldName = "SCAN_TIME1"
        Me.colSCAN_TIME11.Name = "colSCAN_TIME11"
        Me.colSCAN_TIME11.Visible = True
        Me.colSCAN_TIME11.VisibleIndex = 6
        '
        'colSCAN_TIME21
        '
        Me.colSCAN_TIME21.Caption = "SCAN_TIME2"
        Me.colSCAN_TIME21.FieldName = "SCAN_TIME2"
        Me.colSCAN_TIME21.Name = "colSCAN_TIME21"
        Me.colSCAN_TIME21.Visible = True
        Me.colSCAN_TIME21.VisibleIndex = 7
        '
        'colSCAN_TIME31
        '
        Me.colSCAN_TIME31.Caption = "SCAN_TIME3"
        Me.colSCAN_TIME31.FieldName = "SCAN_TIME3"
        Me.colSCAN_TIME31.Name = "colSCAN_TIME31"
        Me.colSCAN_TIME31.Visible = True
        Me.colSCAN_TIME31.VisibleIndex = 8
        '
        'colSCAN_TIME41
        '
        Me.colSCAN_TIME41.Caption = "SCAN_TIME4"
        Me.colSCAN_TIME41.FieldName = "SCAN_TIME4"
        Me.colSCAN_TIME41.Name = "colSCAN_TIME41"
        Me.colSCAN_TIME41.Visible = True
        Me.colSCAN_TIME41.VisibleIndex = 9
        '
        'colSCAN_TIME51
        '
        Me.colSCAN_TIME51.Caption = "SCAN_TIME5"
        Me.colSCAN_TIME51.FieldName = "SCAN_TIME5"
        Me.colSCAN_TIME51.Name = "colSCAN_TIME51"
        Me.colSCAN_TIME51.Visible = True
        Me.colSCAN_TIME51.VisibleIndex = 10
        '
        'colSCAN_TIME61
        '
        Me.colSCAN_TIME61.Caption = "SCAN_TIME6"
        Me.colSCAN_TIME61.FieldName = "SCAN_TIME6"
        Me.colSCAN_TIME61.Name = "colSCAN_TIME61"
        Me.colSCAN_TIME61.Visible = True
        Me.colSCAN_TIME61.VisibleIndex = 11
        '
        'colSCAN_TIME7
        '
        Me.colSCAN_TIME7.Caption = "SCAN_TIME7"
        Me.colSCAN_TIME7.FieldName = "SCAN_TIME7"
        Me.colSCAN_TIME7.Name = "colSCAN_TIME7"
        Me.colSCAN_TIME7.Visible = True
        Me.colSCAN_TIME7.VisibleIndex = 13
        '
        'colSCAN_TIME8
        '
        Me.colSCAN_TIME8.Caption = "SCAN_TIME8"
        Me.colSCAN_TIME8.FieldName = "SCAN_TIME8"
        Me.colSCAN_TIME8.Name = "colSCAN_TIME8"
        Me.colSCAN_TIME8.Visible = True
        Me.colSCAN_TIME8.VisibleIndex = 12
        '
        'colSCAN_TIME9
        '
        Me.colSCAN_TIME9.Caption = "SCAN_TIME9"
        Me.colSCAN_TIME9.FieldName = "SCAN_TIME9"
        Me.colSCAN_TIME9.Name = "colSCAN_TIME9"
        Me.colSCAN_TIME9.Visible = True
        Me.colSCAN_TIME9.VisibleIndex = 14
        '
        'colSCAN_TIME10
        '
        Me.colSCAN_TIME10.Caption = "SCAN_TIME10"
        Me.colSCAN_TIME10.FieldName = "SCAN_TIME10"
        Me.colSCAN_TIME10.Name = "colSCAN_TIME10"
        Me.colSCAN_TIME10.Visible = True
        Me.colSCAN_TIME10.VisibleIndex = 15
        '
        'colSCAN_TIME111
        '
        Me.colSCAN_TIME111.Caption = "SCAN_TIME11"
        Me.colSCAN_TIME111.FieldName = "SCAN_TIME11"
        Me.colSCAN_TIME111.Name = "colSCAN_TIME111"
        Me.colSCAN_TIME111.Visible = True
        Me.colSCAN_TIME111.VisibleIndex = 16
        '
        'colSCAN_TIME12
        '
        Me.colSCAN_TIME12.Caption = "SCAN_TIME12"
        Me.colSCAN_TIME12.FieldName = "SCAN_TIME12"
        Me.colSCAN_TIME12.Name = "colSCAN_TIME12"
        Me.colSCAN_TIME12.Visible = True
        Me.colSCAN_TIME12.VisibleIndex = 17
        '
        'colSCAN_TIME13
        '
        Me.colSCAN_TIME13.Caption = "SCAN_TIME13"
        Me.colSCAN_TIME13.FieldName = "SCAN_TIME13"
        Me.colSCAN_TIME13.Name = "colSCAN_TIME13"
        Me.colSCAN_TIME13.Visible = True
        Me.colSCAN_TIME13.VisibleIndex = 18
        '
        'colSCAN_TIME14
        '
        Me.colSCAN_TIME14.Caption = "SCAN_TIME14"
        Me.colSCAN_TIME14.FieldName = "SCAN_TIME14"
        Me.colSCAN_TIME14.Name = "colSCAN_TIME14"
        Me.colSCAN_TIME14.Visible = True
        Me.colSCAN_TIME14.VisibleIndex = 20
        '
        'colSCAN_TIME15
        '
        Me.colSCAN_TIME15.Caption = "SCAN_TIME15"
        Me.colSCAN_TIME15.FieldName = "SCAN_TIME15"
        Me.colSCAN_TIME15.Name = "colSCAN_TIME15"
        Me.colSCAN_TIME15.Visible = True
        Me.colSCAN_TIME15.VisibleIndex = 19
        '
        'colSCAN_TIME16
        '
        Me.colSCAN_TIME16.Caption = "SCAN_TIME16"
        Me.colSCAN_TIME16.FieldName = "SCAN_TIME16"
        Me.colSCAN_TIME16.Name = "colSCAN_TIME16"
        Me.colSCAN_TIME16.Visible = True
        Me.colSCAN_TIME16.VisibleIndex = 21
        '
        'colSCAN_TIME17
        '
        Me.colSCAN_TIME17.Caption = "SCAN_TIME17"
        Me.colSCAN_TIME17.FieldName = "SCAN_TIME17"
        Me.colSCAN_TIME17.Name = "colSCAN_TIME17"
        Me.colSCAN_TIME17.Visible = True
        Me.colSCAN_TIME17.VisibleIndex = 22
        '
        'colSCAN_TIME18
        '
        Me.colSCAN_TIME18.Caption = "SCAN_TIME18"
        Me.colSCAN_TIME18.FieldName = "SCAN_TIME18"
        Me.colSCAN_TIME18.Name = "colSCAN_TIME18"
        Me.colSCAN_TIME18.Visible = True
        Me.colSCAN_TIME18.VisibleIndex = 23
        '
        'colSCAN_TIME19
        '
        Me.colSCAN_TIME19.Caption = "SCAN_TIME19"
        Me.colSCAN_TIME19.FieldName = "SCAN_TIME19"
        Me.colSCAN_TIME19.Name = "colSCAN_TIME19"
        Me.colSCAN_TIME19.Visible = True
        Me.colSCAN_TIME19.VisibleIndex = 24
        '
        'colSCAN_TIME20
        '
        Me.colSCAN_TIME20.Caption = "SCAN_TIME20"
        Me.colSCAN_TIME20.FieldName = "SCAN_TIME20"
        Me.colSCAN_TIME20.Name = "colSCAN_TIME20"
        Me.colSCAN_TIME20.Visible = True
        Me.colSCAN_TIME20.VisibleIndex = 25
        '
        'colTERMINAL_ID
        '
        Me.colTERMINAL_ID.Caption = "TERMINAL_ID"
        Me.colTERMINAL_ID.FieldName = "TERMINAL_ID"
        Me.colTERMINAL_ID.Name = "colTERMINAL_ID"
        Me.colTERMINAL_ID.Visible = True
        Me.colTERMINAL_ID.VisibleIndex = 5
        '
        'colTERMINAL_NAME
        '
        Me.colTERMINAL_NAME.Caption = "TERMINAL_NAME"
        Me.colTERMINAL_NAME.FieldName = "TERMINAL_NAME"
        Me.colTERMINAL_NAME.Name = "colTERMINAL_NAME"
        Me.colTERMINAL_NAME.Visible = True
        Me.colTERMINAL_NAME.VisibleIndex = 26
        '
        'colAUTHEN_TYPE
        '
        Me.colAUTHEN_TYPE.Caption = "AUTHEN_TYPE"
        Me.colAUTHEN_TYPE.FieldName = "AUTHEN_TYPE"
        Me.colAUTHEN_TYPE.Name = "colAUTHEN_TYPE"
        Me.colAUTHEN_TYPE.Visible = True
        Me.colAUTHEN_TYPE.VisibleIndex = 27
        '
        'colRESULT
        '
        Me.colRESULT.Caption = "RESULT"
        Me.colRESULT.FieldName = "RESULT"
        Me.colRESULT.Name = "colRESULT"
        Me.colRESULT.Visible = True
        Me.colRESULT.VisibleIndex = 28
        '
        'colFUNCTION_KEY
        '
        Me.colFUNCTION_KEY.Caption = "FUNCTION_KEY"
        Me.colFUNCTION_KEY.FieldName = "FUNCTION_KEY"
        Me.colFUNCTION_KEY.Name = "colFUNCTION_KEY"
        Me.colFUNCTION_KEY.Visible = True
        Me.colFUNCTION_KEY.VisibleIndex = 29
        '
        'colUPDATE_USER
        '
        Me.colUPDATE_USER.Caption = "UPDATE_USER"
        Me.colUPDATE_USER.FieldName = "UPDATE_USER"
        Me.colUPDATE_USER.Name = "colUPDATE_USER"
        Me.colUPDATE_USER.Visible = True
        Me.colUPDATE_USER.VisibleIndex = 30
        '
        'colUPDATE_TIME1
        '
        Me.colUPDATE_TIME1.Caption = "UPDATE_TIME"
        Me.colUPDATE_TIME1.FieldName = "UPDATE_TIME"
        Me.colUPDATE_TIME1.Name = "colUPDATE_TIME1"
        Me.colUPDATE_TIME1.Visible = True
        Me.colUPDATE_TIME1.VisibleIndex = 31
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Appearance.Options.UseFont = True
        Me.BtnClear.Location = New System.Drawing.Point(666, 3)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(86, 36)
        Me.BtnClear.TabIndex = 2
        Me.BtnClear.Text = "CLEAR"
        '
        'BtnImport
        '
        Me.BtnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImport.Appearance.Options.UseFont = True
        Me.BtnImport.Location = New System.Drawing.Point(758, 3)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(98, 36)
        Me.BtnImport.TabIndex = 1
        Me.BtnImport.Text = "IMPORT"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl2.Location = New System.Drawing.Point(61, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 16)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Excel File"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount7)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount6)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount5)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount4)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount3)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount2)
        Me.XtraTabPage2.Controls.Add(Me.Tbxcount1)
        Me.XtraTabPage2.Controls.Add(Me.SplitContainer1)
        Me.XtraTabPage2.Controls.Add(Me.BtnEdit)
        Me.XtraTabPage2.Controls.Add(Me.BtnClear2)
        Me.XtraTabPage2.Controls.Add(Me.BtnReprocess)
        Me.XtraTabPage2.Controls.Add(Me.BtnList)
        Me.XtraTabPage2.Controls.Add(Me.BtnExport)
        Me.XtraTabPage2.Controls.Add(Me.BtnUpload)
        Me.XtraTabPage2.Controls.Add(Me.BtnSave)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(968, 462)
        Me.XtraTabPage2.Text = "บันทึกการหยุดงาน / OT"
        '
        'Tbxcount7
        '
        Me.Tbxcount7.EnterMoveNextControl = True
        Me.Tbxcount7.Location = New System.Drawing.Point(640, 3)
        Me.Tbxcount7.Name = "Tbxcount7"
        Me.Tbxcount7.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount7.Properties.Mask.BeepOnError = True
        Me.Tbxcount7.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount7.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount7.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount7.TabIndex = 26
        Me.Tbxcount7.Visible = False
        '
        'Tbxcount6
        '
        Me.Tbxcount6.EnterMoveNextControl = True
        Me.Tbxcount6.Location = New System.Drawing.Point(613, 3)
        Me.Tbxcount6.Name = "Tbxcount6"
        Me.Tbxcount6.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount6.Properties.Mask.BeepOnError = True
        Me.Tbxcount6.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount6.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount6.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount6.TabIndex = 25
        Me.Tbxcount6.Visible = False
        '
        'Tbxcount5
        '
        Me.Tbxcount5.EnterMoveNextControl = True
        Me.Tbxcount5.Location = New System.Drawing.Point(593, 3)
        Me.Tbxcount5.Name = "Tbxcount5"
        Me.Tbxcount5.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount5.Properties.Mask.BeepOnError = True
        Me.Tbxcount5.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount5.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount5.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount5.TabIndex = 24
        Me.Tbxcount5.Visible = False
        '
        'Tbxcount4
        '
        Me.Tbxcount4.EnterMoveNextControl = True
        Me.Tbxcount4.Location = New System.Drawing.Point(574, 3)
        Me.Tbxcount4.Name = "Tbxcount4"
        Me.Tbxcount4.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount4.Properties.Mask.BeepOnError = True
        Me.Tbxcount4.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount4.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount4.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount4.TabIndex = 23
        Me.Tbxcount4.Visible = False
        '
        'Tbxcount3
        '
        Me.Tbxcount3.EnterMoveNextControl = True
        Me.Tbxcount3.Location = New System.Drawing.Point(547, 3)
        Me.Tbxcount3.Name = "Tbxcount3"
        Me.Tbxcount3.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount3.Properties.Mask.BeepOnError = True
        Me.Tbxcount3.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount3.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount3.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount3.TabIndex = 22
        Me.Tbxcount3.Visible = False
        '
        'Tbxcount2
        '
        Me.Tbxcount2.EnterMoveNextControl = True
        Me.Tbxcount2.Location = New System.Drawing.Point(525, 3)
        Me.Tbxcount2.Name = "Tbxcount2"
        Me.Tbxcount2.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount2.Properties.Mask.BeepOnError = True
        Me.Tbxcount2.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount2.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount2.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount2.TabIndex = 21
        Me.Tbxcount2.Visible = False
        '
        'Tbxcount1
        '
        Me.Tbxcount1.EnterMoveNextControl = True
        Me.Tbxcount1.Location = New System.Drawing.Point(501, 3)
        Me.Tbxcount1.Name = "Tbxcount1"
        Me.Tbxcount1.Properties.Appearance.Options.UseTextOptions = True
        Me.Tbxcount1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Tbxcount1.Properties.Mask.BeepOnError = True
        Me.Tbxcount1.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.Tbxcount1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.Tbxcount1.Properties.Mask.ShowPlaceHolders = False
        Me.Tbxcount1.Size = New System.Drawing.Size(21, 20)
        Me.Tbxcount1.TabIndex = 20
        Me.Tbxcount1.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 45)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl28)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl29)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GLueStatus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_IO1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSHIFT)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BtnUpdateRow)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxREMARK)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOFF_HOUR)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOT_PLUS)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxSCAN_TIME1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOT_TOTAL)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl27)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl25)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl23)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl20)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl18)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl16)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl26)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl24)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl19)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl15)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOT3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxPCODE)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxPNAME)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOT2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelControl10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GTbxOT1)
        Me.SplitContainer1.Panel1MinSize = 0
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GridControl2)
        Me.SplitContainer1.Panel2MinSize = 0
        Me.SplitContainer1.Size = New System.Drawing.Size(963, 414)
        Me.SplitContainer1.SplitterDistance = 85
        Me.SplitContainer1.TabIndex = 2
        '
        'GTbxSCAN_IO7
        '
        Me.GTbxSCAN_IO7.EditValue = ""
        Me.GTbxSCAN_IO7.EnterMoveNextControl = True
        Me.GTbxSCAN_IO7.Location = New System.Drawing.Point(883, 63)
        Me.GTbxSCAN_IO7.Name = "GTbxSCAN_IO7"
        Me.GTbxSCAN_IO7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO7.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO7.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO7.TabIndex = 34
        '
        'GTbxSCAN_TIME7
        '
        Me.GTbxSCAN_TIME7.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME7.Location = New System.Drawing.Point(817, 63)
        Me.GTbxSCAN_TIME7.Name = "GTbxSCAN_TIME7"
        Me.GTbxSCAN_TIME7.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME7.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME7.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME7.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME7.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME7.TabIndex = 33
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl28.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Appearance.Options.UseTextOptions = True
        Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl28.Location = New System.Drawing.Point(883, 44)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl28.TabIndex = 36
        Me.LabelControl28.Text = "เข้า/ออก 7"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl29.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Appearance.Options.UseTextOptions = True
        Me.LabelControl29.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl29.Location = New System.Drawing.Point(817, 44)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl29.TabIndex = 35
        Me.LabelControl29.Text = "ลงเวลา 7"
        '
        'GLueStatus
        '
        Me.GLueStatus.EnterMoveNextControl = True
        Me.GLueStatus.Location = New System.Drawing.Point(622, 22)
        Me.GLueStatus.Name = "GLueStatus"
        Me.GLueStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GLueStatus.Properties.DisplayMember = "STATUS_NAME"
        Me.GLueStatus.Properties.NullText = ""
        Me.GLueStatus.Properties.ValueMember = "STATUS_CODE"
        Me.GLueStatus.Size = New System.Drawing.Size(96, 20)
        Me.GLueStatus.TabIndex = 9
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl11.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "รหัส"
        '
        'GTbxSCAN_IO6
        '
        Me.GTbxSCAN_IO6.EditValue = ""
        Me.GTbxSCAN_IO6.EnterMoveNextControl = True
        Me.GTbxSCAN_IO6.Location = New System.Drawing.Point(749, 63)
        Me.GTbxSCAN_IO6.Name = "GTbxSCAN_IO6"
        Me.GTbxSCAN_IO6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO6.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO6.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO6.TabIndex = 22
        '
        'GTbxSCAN_IO5
        '
        Me.GTbxSCAN_IO5.EditValue = ""
        Me.GTbxSCAN_IO5.EnterMoveNextControl = True
        Me.GTbxSCAN_IO5.Location = New System.Drawing.Point(613, 63)
        Me.GTbxSCAN_IO5.Name = "GTbxSCAN_IO5"
        Me.GTbxSCAN_IO5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO5.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO5.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO5.TabIndex = 20
        '
        'GTbxSCAN_IO4
        '
        Me.GTbxSCAN_IO4.EditValue = ""
        Me.GTbxSCAN_IO4.EnterMoveNextControl = True
        Me.GTbxSCAN_IO4.Location = New System.Drawing.Point(477, 63)
        Me.GTbxSCAN_IO4.Name = "GTbxSCAN_IO4"
        Me.GTbxSCAN_IO4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO4.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO4.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO4.TabIndex = 18
        '
        'GTbxSCAN_IO3
        '
        Me.GTbxSCAN_IO3.EditValue = ""
        Me.GTbxSCAN_IO3.EnterMoveNextControl = True
        Me.GTbxSCAN_IO3.Location = New System.Drawing.Point(341, 63)
        Me.GTbxSCAN_IO3.Name = "GTbxSCAN_IO3"
        Me.GTbxSCAN_IO3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO3.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO3.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO3.TabIndex = 16
        '
        'GTbxSCAN_IO2
        '
        Me.GTbxSCAN_IO2.EditValue = ""
        Me.GTbxSCAN_IO2.EnterMoveNextControl = True
        Me.GTbxSCAN_IO2.Location = New System.Drawing.Point(205, 63)
        Me.GTbxSCAN_IO2.Name = "GTbxSCAN_IO2"
        Me.GTbxSCAN_IO2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO2.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO2.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO2.TabIndex = 14
        '
        'GTbxSCAN_IO1
        '
        Me.GTbxSCAN_IO1.EditValue = ""
        Me.GTbxSCAN_IO1.EnterMoveNextControl = True
        Me.GTbxSCAN_IO1.Location = New System.Drawing.Point(69, 63)
        Me.GTbxSCAN_IO1.Name = "GTbxSCAN_IO1"
        Me.GTbxSCAN_IO1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSCAN_IO1.Properties.Items.AddRange(New Object() {"", "IN", "OUT"})
        Me.GTbxSCAN_IO1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSCAN_IO1.Size = New System.Drawing.Size(69, 20)
        Me.GTbxSCAN_IO1.TabIndex = 12
        '
        'GTbxSHIFT
        '
        Me.GTbxSHIFT.EditValue = "DAY"
        Me.GTbxSHIFT.EnterMoveNextControl = True
        Me.GTbxSHIFT.Location = New System.Drawing.Point(211, 22)
        Me.GTbxSHIFT.Name = "GTbxSHIFT"
        Me.GTbxSHIFT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GTbxSHIFT.Properties.Items.AddRange(New Object() {"DAY", "NIGHT"})
        Me.GTbxSHIFT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GTbxSHIFT.Size = New System.Drawing.Size(59, 20)
        Me.GTbxSHIFT.TabIndex = 2
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl14.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl14.Location = New System.Drawing.Point(71, 3)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(141, 20)
        Me.LabelControl14.TabIndex = 32
        Me.LabelControl14.Text = "ชื่อ-สกุล"
        '
        'BtnUpdateRow
        '
        Me.BtnUpdateRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnUpdateRow.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdateRow.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.BtnUpdateRow.Appearance.Options.UseFont = True
        Me.BtnUpdateRow.Appearance.Options.UseForeColor = True
        Me.BtnUpdateRow.ImageAlignment = DevExpress.Utils.HorzAlignment.Default
        Me.BtnUpdateRow.Location = New System.Drawing.Point(907, 2)
        Me.BtnUpdateRow.Name = "BtnUpdateRow"
        Me.BtnUpdateRow.Size = New System.Drawing.Size(54, 40)
        Me.BtnUpdateRow.TabIndex = 23
        Me.BtnUpdateRow.Text = "SAVE"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl4.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(211, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 20)
        Me.LabelControl4.TabIndex = 32
        Me.LabelControl4.Text = "กะ"
        '
        'GTbxREMARK
        '
        Me.GTbxREMARK.EnterMoveNextControl = True
        Me.GTbxREMARK.Location = New System.Drawing.Point(717, 22)
        Me.GTbxREMARK.Name = "GTbxREMARK"
        Me.GTbxREMARK.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxREMARK.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxREMARK.Properties.Mask.BeepOnError = True
        Me.GTbxREMARK.Size = New System.Drawing.Size(101, 20)
        Me.GTbxREMARK.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl5.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(269, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(49, 20)
        Me.LabelControl5.TabIndex = 32
        Me.LabelControl5.Text = "OT1"
        '
        'GTbxOFF_HOUR
        '
        Me.GTbxOFF_HOUR.EnterMoveNextControl = True
        Me.GTbxOFF_HOUR.Location = New System.Drawing.Point(565, 22)
        Me.GTbxOFF_HOUR.Name = "GTbxOFF_HOUR"
        Me.GTbxOFF_HOUR.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOFF_HOUR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOFF_HOUR.Properties.Mask.BeepOnError = True
        Me.GTbxOFF_HOUR.Properties.Mask.EditMask = "n"
        Me.GTbxOFF_HOUR.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOFF_HOUR.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOFF_HOUR.Size = New System.Drawing.Size(58, 20)
        Me.GTbxOFF_HOUR.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl6.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(317, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(49, 20)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "OT2"
        '
        'GTbxOT_PLUS
        '
        Me.GTbxOT_PLUS.EnterMoveNextControl = True
        Me.GTbxOT_PLUS.Location = New System.Drawing.Point(489, 22)
        Me.GTbxOT_PLUS.Name = "GTbxOT_PLUS"
        Me.GTbxOT_PLUS.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOT_PLUS.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOT_PLUS.Properties.Mask.BeepOnError = True
        Me.GTbxOT_PLUS.Properties.Mask.EditMask = "n"
        Me.GTbxOT_PLUS.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOT_PLUS.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOT_PLUS.Size = New System.Drawing.Size(77, 20)
        Me.GTbxOT_PLUS.TabIndex = 7
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl7.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
    End Sub
End Class
