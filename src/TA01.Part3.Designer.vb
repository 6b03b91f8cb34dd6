Imports Microsoft.Win32
Imports System
Imports System.IO.Path
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FileHelpers
Partial Public Class TA01
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition4 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition5 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition6 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition7 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl7.Location = New System.Drawing.Point(365, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(49, 20)
        Me.LabelControl7.TabIndex = 32
        Me.LabelControl7.Text = "OT3"
        '
        'GTbxSCAN_TIME6
        '
        Me.GTbxSCAN_TIME6.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME6.Location = New System.Drawing.Point(683, 63)
        Me.GTbxSCAN_TIME6.Name = "GTbxSCAN_TIME6"
        Me.GTbxSCAN_TIME6.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME6.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME6.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME6.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME6.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME6.TabIndex = 21
        '
        'GTbxSCAN_TIME5
        '
        Me.GTbxSCAN_TIME5.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME5.Location = New System.Drawing.Point(547, 63)
        Me.GTbxSCAN_TIME5.Name = "GTbxSCAN_TIME5"
        Me.GTbxSCAN_TIME5.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME5.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME5.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME5.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME5.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME5.TabIndex = 19
        '
        'GTbxSCAN_TIME4
        '
        Me.GTbxSCAN_TIME4.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME4.Location = New System.Drawing.Point(411, 63)
        Me.GTbxSCAN_TIME4.Name = "GTbxSCAN_TIME4"
        Me.GTbxSCAN_TIME4.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME4.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME4.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME4.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME4.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME4.TabIndex = 17
        '
        'GTbxSCAN_TIME3
        '
        Me.GTbxSCAN_TIME3.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME3.Location = New System.Drawing.Point(275, 63)
        Me.GTbxSCAN_TIME3.Name = "GTbxSCAN_TIME3"
        Me.GTbxSCAN_TIME3.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME3.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME3.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME3.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME3.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME3.TabIndex = 15
        '
        'GTbxSCAN_TIME2
        '
        Me.GTbxSCAN_TIME2.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME2.Location = New System.Drawing.Point(139, 63)
        Me.GTbxSCAN_TIME2.Name = "GTbxSCAN_TIME2"
        Me.GTbxSCAN_TIME2.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME2.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME2.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME2.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME2.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME2.TabIndex = 13
        '
        'GTbxSCAN_TIME1
        '
        Me.GTbxSCAN_TIME1.EnterMoveNextControl = True
        Me.GTbxSCAN_TIME1.Location = New System.Drawing.Point(3, 63)
        Me.GTbxSCAN_TIME1.Name = "GTbxSCAN_TIME1"
        Me.GTbxSCAN_TIME1.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxSCAN_TIME1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxSCAN_TIME1.Properties.Mask.BeepOnError = True
        Me.GTbxSCAN_TIME1.Properties.Mask.EditMask = "(0?\d|1\d|2[0-3]):[0-5]\d:[0-5]\d"
        Me.GTbxSCAN_TIME1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.GTbxSCAN_TIME1.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxSCAN_TIME1.Size = New System.Drawing.Size(67, 20)
        Me.GTbxSCAN_TIME1.TabIndex = 11
        '
        'GTbxOT_TOTAL
        '
        Me.GTbxOT_TOTAL.EnterMoveNextControl = True
        Me.GTbxOT_TOTAL.Location = New System.Drawing.Point(413, 22)
        Me.GTbxOT_TOTAL.Name = "GTbxOT_TOTAL"
        Me.GTbxOT_TOTAL.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOT_TOTAL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOT_TOTAL.Properties.Mask.BeepOnError = True
        Me.GTbxOT_TOTAL.Properties.Mask.EditMask = "n"
        Me.GTbxOT_TOTAL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOT_TOTAL.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOT_TOTAL.Properties.ReadOnly = True
        Me.GTbxOT_TOTAL.Size = New System.Drawing.Size(77, 20)
        Me.GTbxOT_TOTAL.TabIndex = 6
        Me.GTbxOT_TOTAL.TabStop = False
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl27.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseBackColor = True
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Appearance.Options.UseTextOptions = True
        Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl27.Location = New System.Drawing.Point(749, 44)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl27.TabIndex = 32
        Me.LabelControl27.Text = "เข้า/ออก 6"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl25.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseBackColor = True
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseTextOptions = True
        Me.LabelControl25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl25.Location = New System.Drawing.Point(613, 44)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl25.TabIndex = 32
        Me.LabelControl25.Text = "เข้า/ออก 5"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl23.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseBackColor = True
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl23.Location = New System.Drawing.Point(477, 44)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl23.TabIndex = 32
        Me.LabelControl23.Text = "เข้า/ออก 4"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl20.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl20.Location = New System.Drawing.Point(341, 44)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl20.TabIndex = 32
        Me.LabelControl20.Text = "เข้า/ออก 3"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl18.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl18.Location = New System.Drawing.Point(205, 44)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl18.TabIndex = 32
        Me.LabelControl18.Text = "เข้า/ออก 2"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl16.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl16.Location = New System.Drawing.Point(69, 44)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(69, 20)
        Me.LabelControl16.TabIndex = 32
        Me.LabelControl16.Text = "เข้า/ออก 1"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl26.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Appearance.Options.UseTextOptions = True
        Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl26.Location = New System.Drawing.Point(683, 44)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl26.TabIndex = 32
        Me.LabelControl26.Text = "ลงเวลา 6"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl24.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseBackColor = True
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl24.Location = New System.Drawing.Point(547, 44)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl24.TabIndex = 32
        Me.LabelControl24.Text = "ลงเวลา 5"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl21.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl21.Location = New System.Drawing.Point(411, 44)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl21.TabIndex = 32
        Me.LabelControl21.Text = "ลงเวลา 4"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl19.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl19.Location = New System.Drawing.Point(275, 44)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl19.TabIndex = 32
        Me.LabelControl19.Text = "ลงเวลา 3"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl17.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl17.Location = New System.Drawing.Point(139, 44)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl17.TabIndex = 32
        Me.LabelControl17.Text = "ลงเวลา 2"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl15.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl15.Location = New System.Drawing.Point(3, 44)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(67, 20)
        Me.LabelControl15.TabIndex = 32
        Me.LabelControl15.Text = "ลงเวลา 1"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl8.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl8.Location = New System.Drawing.Point(413, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(77, 20)
        Me.LabelControl8.TabIndex = 32
        Me.LabelControl8.Text = "OT TOTAL"
        '
        'GTbxOT3
        '
        Me.GTbxOT3.EnterMoveNextControl = True
        Me.GTbxOT3.Location = New System.Drawing.Point(365, 22)
        Me.GTbxOT3.Name = "GTbxOT3"
        Me.GTbxOT3.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOT3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOT3.Properties.Mask.BeepOnError = True
        Me.GTbxOT3.Properties.Mask.EditMask = "n"
        Me.GTbxOT3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOT3.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOT3.Size = New System.Drawing.Size(49, 20)
        Me.GTbxOT3.TabIndex = 5
        '
        'GTbxPCODE
        '
        Me.GTbxPCODE.Enabled = False
        Me.GTbxPCODE.EnterMoveNextControl = True
        Me.GTbxPCODE.Location = New System.Drawing.Point(3, 22)
        Me.GTbxPCODE.Name = "GTbxPCODE"
        Me.GTbxPCODE.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxPCODE.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxPCODE.Properties.Mask.BeepOnError = True
        Me.GTbxPCODE.Size = New System.Drawing.Size(69, 20)
        Me.GTbxPCODE.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl13.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl13.Location = New System.Drawing.Point(717, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(101, 20)
        Me.LabelControl13.TabIndex = 32
        Me.LabelControl13.Text = "Remark"
        '
        'GTbxPNAME
        '
        Me.GTbxPNAME.Enabled = False
        Me.GTbxPNAME.EnterMoveNextControl = True
        Me.GTbxPNAME.Location = New System.Drawing.Point(71, 22)
        Me.GTbxPNAME.Name = "GTbxPNAME"
        Me.GTbxPNAME.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxPNAME.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxPNAME.Properties.Mask.BeepOnError = True
        Me.GTbxPNAME.Size = New System.Drawing.Size(141, 20)
        Me.GTbxPNAME.TabIndex = 1
        '
        'GTbxOT2
        '
        Me.GTbxOT2.EnterMoveNextControl = True
        Me.GTbxOT2.Location = New System.Drawing.Point(317, 22)
        Me.GTbxOT2.Name = "GTbxOT2"
        Me.GTbxOT2.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOT2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOT2.Properties.Mask.BeepOnError = True
        Me.GTbxOT2.Properties.Mask.EditMask = "n"
        Me.GTbxOT2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOT2.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOT2.Size = New System.Drawing.Size(49, 20)
        Me.GTbxOT2.TabIndex = 4
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl9.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl9.Location = New System.Drawing.Point(489, 3)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(77, 20)
        Me.LabelControl9.TabIndex = 32
        Me.LabelControl9.Text = "เงินล่วงเวลา"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl12.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl12.Location = New System.Drawing.Point(622, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(96, 20)
        Me.LabelControl12.TabIndex = 32
        Me.LabelControl12.Text = "สถานะ"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelControl10.Appearance.BackColor2 = System.Drawing.Color.Silver
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl10.Location = New System.Drawing.Point(565, 3)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(58, 20)
        Me.LabelControl10.TabIndex = 32
        Me.LabelControl10.Text = "หยุด"
        '
        'GTbxOT1
        '
        Me.GTbxOT1.EnterMoveNextControl = True
        Me.GTbxOT1.Location = New System.Drawing.Point(269, 22)
        Me.GTbxOT1.Name = "GTbxOT1"
        Me.GTbxOT1.Properties.Appearance.Options.UseTextOptions = True
        Me.GTbxOT1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GTbxOT1.Properties.Mask.BeepOnError = True
        Me.GTbxOT1.Properties.Mask.EditMask = "n"
        Me.GTbxOT1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GTbxOT1.Properties.Mask.ShowPlaceHolders = False
        Me.GTbxOT1.Size = New System.Drawing.Size(49, 20)
        Me.GTbxOT1.TabIndex = 3
        '
        'GridControl2
        '
        Me.GridControl2.DataMember = "Table2"
        Me.GridControl2.DataSource = Me.DataSet1
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.GridControl2.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.GridControl2.EmbeddedNavigator.Name = ""
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.AdvBandedGridView1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResTime, Me.ResChk, Me.ResCboDayNight, Me.ResLueStatus, Me.RepINT})
        Me.GridControl2.Size = New System.Drawing.Size(963, 325)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.AdvBandedGridView1})
        '
        'AdvBandedGridView1
        '
        Me.AdvBandedGridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.AdvBandedGridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.AdvBandedGridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.AdvBandedGridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.AdvBandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1, Me.GridBand2})
        Me.AdvBandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colPCODE, Me.colPNAME, Me.colSCAN_TIME1, Me.colSCAN_IO1, Me.colSCAN_COUNT1, Me.colSCAN_TIME2, Me.colSCAN_IO2, Me.colSCAN_COUNT2, Me.colSCAN_TIME3, Me.colSCAN_IO3, Me.colSCAN_COUNT3, Me.colSCAN_TIME4, Me.colSCAN_IO4, Me.colSCAN_COUNT4, Me.colSCAN_TIME5, Me.colSCAN_IO5, Me.colSCAN_COUNT5, Me.colSCAN_TIME6, Me.colSCAN_IO6, Me.colSCAN_COUNT6, Me.colSCAN_TIME71, Me.colSCAN_IO7, Me.colSCAN_COUNT7, Me.colNEXT_DAY_TIME, Me.colSCANS, Me.colSHIFT, Me.colOT1_HOUR, Me.colOT2_HOUR, Me.colOT3_HOUR, Me.colOT_HOUR, Me.colOT_PLUS, Me.colOFF_HOUR, Me.colSTATUS_CODE, Me.colHOLIDAY_FLAG, Me.colREMARK, Me.colUSER_ID1, Me.colUPDATE_TIME, Me.colBRANCH})
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition1.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.Column = Me.colSCAN_COUNT1
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = 0
        StyleFormatCondition2.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition2.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition2.Appearance.Options.UseBackColor = True
        StyleFormatCondition2.Appearance.Options.UseFont = True
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.Column = Me.colSCAN_COUNT2
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = 0
        StyleFormatCondition3.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition3.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition3.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition3.Appearance.Options.UseBackColor = True
        StyleFormatCondition3.Appearance.Options.UseFont = True
        StyleFormatCondition3.Appearance.Options.UseForeColor = True
        StyleFormatCondition3.Column = Me.colSCAN_COUNT3
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = 0
        StyleFormatCondition4.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition4.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition4.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition4.Appearance.Options.UseBackColor = True
        StyleFormatCondition4.Appearance.Options.UseForeColor = True
        StyleFormatCondition4.Column = Me.colSCAN_COUNT4
        StyleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition4.Value1 = 0
        StyleFormatCondition5.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition5.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition5.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition5.Appearance.Options.UseBackColor = True
        StyleFormatCondition5.Appearance.Options.UseFont = True
        StyleFormatCondition5.Appearance.Options.UseForeColor = True
        StyleFormatCondition5.Column = Me.colSCAN_COUNT5
        StyleFormatCondition5.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition5.Value1 = 0
        StyleFormatCondition6.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition6.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition6.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition6.Appearance.Options.UseBackColor = True
        StyleFormatCondition6.Appearance.Options.UseFont = True
        StyleFormatCondition6.Appearance.Options.UseForeColor = True
        StyleFormatCondition6.Column = Me.colSCAN_COUNT6
        StyleFormatCondition6.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition6.Value1 = 0
        StyleFormatCondition7.Appearance.BackColor = System.Drawing.Color.White
        StyleFormatCondition7.Appearance.BackColor2 = System.Drawing.Color.White
        StyleFormatCondition7.Appearance.ForeColor = System.Drawing.Color.White
        StyleFormatCondition7.Appearance.Options.UseBackColor = True
        StyleFormatCondition7.Appearance.Options.UseFont = True
        StyleFormatCondition7.Appearance.Options.UseForeColor = True
        StyleFormatCondition7.Column = Me.colSCAN_COUNT7
        StyleFormatCondition7.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition7.Value1 = 0
        Me.AdvBandedGridView1.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3, StyleFormatCondition4, StyleFormatCondition5, StyleFormatCondition6, StyleFormatCondition7})
        Me.AdvBandedGridView1.GridControl = Me.GridControl2
        Me.AdvBandedGridView1.Name = "AdvBandedGridView1"
        Me.AdvBandedGridView1.OptionsBehavior.Editable = False
        Me.AdvBandedGridView1.OptionsCustomization.AllowColumnMoving = False
        Me.AdvBandedGridView1.OptionsCustomization.AllowFilter = False
        Me.AdvBandedGridView1.OptionsCustomization.AllowGroup = False
        Me.AdvBandedGridView1.OptionsPrint.AutoWidth = False
        Me.AdvBandedGridView1.OptionsView.ShowGroupPanel = False
        Me.AdvBandedGridView1.OptionsView.ShowIndicator = False
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "พนักงาน"
        Me.GridBand1.Columns.Add(Me.colPCODE)
        Me.GridBand1.Columns.Add(Me.colPNAME)
    End Sub
End Class
