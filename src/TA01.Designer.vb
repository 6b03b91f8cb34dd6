<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TA01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.TbxDATE = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.sqlconn = New System.Data.SqlClient.SqlConnection
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.BTbxExcelFile = New DevExpress.XtraEditors.ButtonEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.BtnImport = New DevExpress.XtraEditors.SimpleButton
        Me.DataSet1 = New System.Data.DataSet
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.CboBranch = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DataTable2 = New System.Data.DataTable
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.DataColumn26 = New System.Data.DataColumn
        Me.DataColumn27 = New System.Data.DataColumn
        Me.DataColumn28 = New System.Data.DataColumn
        Me.DataColumn29 = New System.Data.DataColumn
        Me.DataColumn30 = New System.Data.DataColumn
        Me.DataColumn31 = New System.Data.DataColumn
        Me.DataColumn32 = New System.Data.DataColumn
        Me.DataColumn33 = New System.Data.DataColumn
        Me.DataColumn34 = New System.Data.DataColumn
        Me.DataColumn35 = New System.Data.DataColumn
        Me.DataColumn36 = New System.Data.DataColumn
        Me.DataColumn37 = New System.Data.DataColumn
        Me.DataColumn38 = New System.Data.DataColumn
        Me.DataColumn39 = New System.Data.DataColumn
        Me.DataColumn40 = New System.Data.DataColumn
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.ResTime = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ResChk = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.ResCboDayNight = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.ResLueStatus = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.BtnList = New DevExpress.XtraEditors.SimpleButton
        Me.BtnClear2 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.FtpConnection1 = New EnterpriseDT.Net.Ftp.FTPConnection
        Me.BtnExport = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.AdvBandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colPCODE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colPNAME = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCANS = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSHIFT = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOT1_HOUR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOT2_HOUR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOT3_HOUR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOT_HOUR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOT_PLUS = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colOFF_HOUR = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSTATUS_CODE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colHOLIDAY_FLAG = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colREMARK = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colUSER_ID1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colUPDATE_TIME = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colBRANCH = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.BtnViewReport = New DevExpress.XtraEditors.SimpleButton
        Me.ReportViewerMini1 = New MelnoFen.ReportViewerMini
        Me.BtnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.GTbxOT_TOTAL = New DevExpress.XtraEditors.TextEdit
        Me.GTbxOT3 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxOT2 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxOT1 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxPCODE = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.GTbxREMARK = New DevExpress.XtraEditors.TextEdit
        Me.GTbxOFF_HOUR = New DevExpress.XtraEditors.TextEdit
        Me.GTbxOT_PLUS = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.BtnUpdateRow = New DevExpress.XtraEditors.SimpleButton
        Me.GTbxPNAME = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.GTbxSHIFT = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GLueStatus = New DevExpress.XtraEditors.LookUpEdit
        Me.DataColumn41 = New System.Data.DataColumn
        Me.colNEXT_DAY_TIME = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.BtnUpload = New DevExpress.XtraEditors.SimpleButton
        Me.GTbxSCAN_IO1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_TIME1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.GTbxSCAN_IO6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_IO5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_IO4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_IO3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_IO2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_TIME6 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxSCAN_TIME5 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxSCAN_TIME4 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxSCAN_TIME3 = New DevExpress.XtraEditors.TextEdit
        Me.GTbxSCAN_TIME2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colBRANCH1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEVENT_TIME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUSER_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUSER_NAME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDEPARTMENT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTERMINAL_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTERMINAL_NAME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAUTHEN_TYPE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRESULT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFUNCTION_KEY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUPDATE_USER = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUPDATE_TIME1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnReprocess = New DevExpress.XtraEditors.SimpleButton
        Me.ChkShowAll = New DevExpress.XtraEditors.CheckEdit
        Me.DataColumn42 = New System.Data.DataColumn
        Me.DataColumn43 = New System.Data.DataColumn
        Me.DataColumn44 = New System.Data.DataColumn
        Me.DataColumn45 = New System.Data.DataColumn
        Me.DataColumn46 = New System.Data.DataColumn
        Me.DataColumn47 = New System.Data.DataColumn
        Me.DataColumn48 = New System.Data.DataColumn
        Me.DataColumn49 = New System.Data.DataColumn
        Me.DataColumn50 = New System.Data.DataColumn
        Me.DataColumn51 = New System.Data.DataColumn
        Me.DataColumn52 = New System.Data.DataColumn
        Me.DataColumn53 = New System.Data.DataColumn
        Me.DataColumn54 = New System.Data.DataColumn
        Me.DataColumn55 = New System.Data.DataColumn
        Me.DataColumn56 = New System.Data.DataColumn
        Me.DataColumn57 = New System.Data.DataColumn
        Me.DataColumn58 = New System.Data.DataColumn
        Me.DataColumn59 = New System.Data.DataColumn
        Me.DataColumn60 = New System.Data.DataColumn
        Me.DataColumn61 = New System.Data.DataColumn
        Me.DataColumn62 = New System.Data.DataColumn
        Me.DataColumn63 = New System.Data.DataColumn
        Me.DataColumn64 = New System.Data.DataColumn
        Me.DataColumn65 = New System.Data.DataColumn
        Me.DataColumn66 = New System.Data.DataColumn
        Me.DataColumn67 = New System.Data.DataColumn
        Me.DataColumn68 = New System.Data.DataColumn
        Me.DataColumn69 = New System.Data.DataColumn
        Me.DataColumn70 = New System.Data.DataColumn
        Me.DataColumn71 = New System.Data.DataColumn
        Me.DataColumn72 = New System.Data.DataColumn
        Me.DataColumn73 = New System.Data.DataColumn
        Me.DataColumn74 = New System.Data.DataColumn
        Me.DataColumn75 = New System.Data.DataColumn
        Me.DataColumn76 = New System.Data.DataColumn
        Me.DataColumn77 = New System.Data.DataColumn
        Me.DataColumn78 = New System.Data.DataColumn
        Me.DataColumn79 = New System.Data.DataColumn
        Me.DataColumn80 = New System.Data.DataColumn
        Me.DataColumn81 = New System.Data.DataColumn
        Me.DataColumn82 = New System.Data.DataColumn
        Me.DataColumn83 = New System.Data.DataColumn
        Me.DataColumn84 = New System.Data.DataColumn
        Me.DataColumn85 = New System.Data.DataColumn
        Me.DataColumn86 = New System.Data.DataColumn
        Me.DataColumn87 = New System.Data.DataColumn
        Me.DataColumn88 = New System.Data.DataColumn
        Me.DataColumn89 = New System.Data.DataColumn
        Me.DataColumn90 = New System.Data.DataColumn
        Me.colPCODE1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME31 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME41 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME51 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME61 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME111 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCAN_TIME20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.DataColumn91 = New System.Data.DataColumn
        Me.DataColumn92 = New System.Data.DataColumn
        Me.DataColumn93 = New System.Data.DataColumn
        Me.DataColumn94 = New System.Data.DataColumn
        Me.DataColumn95 = New System.Data.DataColumn
        Me.DataColumn96 = New System.Data.DataColumn
        Me.DataColumn97 = New System.Data.DataColumn
        Me.colSCAN_COUNT1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_TIME71 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_IO7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colSCAN_COUNT7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.GTbxSCAN_IO7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GTbxSCAN_TIME7 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.Tbxcount7 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount6 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount5 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount4 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount3 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount2 = New DevExpress.XtraEditors.TextEdit
        Me.Tbxcount1 = New DevExpress.XtraEditors.TextEdit
        Me.RepINT = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        CType(Me.ResLueStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboBranch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbxDATE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BTbxExcelFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ResLueStatus
        '
        Me.ResLueStatus.AutoHeight = False
        Me.ResLueStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ResLueStatus.DisplayMember = "STATUS_NAME"
        Me.ResLueStatus.Name = "ResLueStatus"
        Me.ResLueStatus.NullText = ""
        Me.ResLueStatus.ValueMember = "STATUS_CODE"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PanelControl4)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(998, 605)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "TA01"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.TbxDATE)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.CboBranch)
        Me.PanelControl1.Controls.Add(Me.LabelControl22)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(998, 40)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl22.Text = "สาขา"
        '
        'CboBranch
        '
        Me.CboBranch.EditValue = "1"
        Me.CboBranch.Location = New System.Drawing.Point(60, 10)
        Me.CboBranch.Name = "CboBranch"
        Me.CboBranch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CboBranch.Properties.Items.AddRange(New Object() {"1"})
        Me.CboBranch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CboBranch.Size = New System.Drawing.Size(60, 20)
        Me.CboBranch.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(150, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl1.Text = "วันที่"
        '
        'TbxDATE
        '
        Me.TbxDATE.Location = New System.Drawing.Point(200, 10)
        Me.TbxDATE.Name = "TbxDATE"
        Me.TbxDATE.Size = New System.Drawing.Size(90, 20)
        Me.TbxDATE.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(300, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(140, 16)
        Me.LabelControl3.Text = "(วว/ดด/ปปปป พ.ศ.)"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 40)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(998, 565)
        Me.PanelControl4.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(998, 565)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GridControl1)
        Me.XtraTabPage1.Controls.Add(Me.BTbxExcelFile)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Controls.Add(Me.BtnClear)
        Me.XtraTabPage1.Controls.Add(Me.BtnImport)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(968, 462)
        Me.XtraTabPage1.Text = "นำเข้าข้อมูลเวลา"
        '
        'BTbxExcelFile
        '
        Me.BTbxExcelFile.Location = New System.Drawing.Point(120, 10)
        Me.BTbxExcelFile.Name = "BTbxExcelFile"
        Me.BTbxExcelFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.BTbxExcelFile.Size = New System.Drawing.Size(530, 20)
        Me.BTbxExcelFile.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataSource = Me.DataTable1
        Me.GridControl1.Location = New System.Drawing.Point(0, 45)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(968, 417)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBRANCH1, Me.colEVENT_TIME, Me.colUSER_ID, Me.colUSER_NAME, Me.colDEPARTMENT, Me.colTERMINAL_ID, Me.colTERMINAL_NAME, Me.colAUTHEN_TYPE, Me.colRESULT, Me.colFUNCTION_KEY, Me.colUPDATE_USER, Me.colUPDATE_TIME1, Me.colPCODE1, Me.colSCAN_TIME11, Me.colSCAN_TIME21, Me.colSCAN_TIME31, Me.colSCAN_TIME41, Me.colSCAN_TIME51, Me.colSCAN_TIME61, Me.colSCAN_TIME7, Me.colSCAN_TIME8, Me.colSCAN_TIME9, Me.colSCAN_TIME10, Me.colSCAN_TIME111, Me.colSCAN_TIME12, Me.colSCAN_TIME13, Me.colSCAN_TIME14, Me.colSCAN_TIME15, Me.colSCAN_TIME16, Me.colSCAN_TIME17, Me.colSCAN_TIME18, Me.colSCAN_TIME19, Me.colSCAN_TIME20})
        Me.GridView1.GridControl = Me.GridControl1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1, Me.DataTable2})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56, Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62})
        Me.DataTable1.TableName = "Table1"
        Me.DataColumn1.ColumnName = "BRANCH"
        Me.DataColumn2.ColumnName = "EVENT_TIME"
        Me.DataColumn3.ColumnName = "USER_ID"
        Me.DataColumn4.ColumnName = "USER_NAME"
        Me.DataColumn5.ColumnName = "DEPARTMENT"
        Me.DataColumn6.ColumnName = "TERMINAL_ID"
        Me.DataColumn7.ColumnName = "TERMINAL_NAME"
        Me.DataColumn8.ColumnName = "AUTHEN_TYPE"
        Me.DataColumn9.ColumnName = "RESULT"
        Me.DataColumn10.ColumnName = "FUNCTION_KEY"
        Me.DataColumn11.ColumnName = "UPDATE_USER"
        Me.DataColumn12.ColumnName = "UPDATE_TIME"
        Me.DataColumn42.ColumnName = "PCODE"
        Me.DataColumn43.ColumnName = "SCAN_TIME1"
        Me.DataColumn44.ColumnName = "SCAN_TIME2"
        Me.DataColumn45.ColumnName = "SCAN_TIME3"
        Me.DataColumn46.ColumnName = "SCAN_TIME4"
        Me.DataColumn47.ColumnName = "SCAN_TIME5"
        Me.DataColumn48.ColumnName = "SCAN_TIME6"
        Me.DataColumn49.ColumnName = "SCAN_TIME7"
        Me.DataColumn50.ColumnName = "SCAN_TIME8"
        Me.DataColumn51.ColumnName = "SCAN_TIME9"
        Me.DataColumn52.ColumnName = "SCAN_TIME10"
        Me.DataColumn53.ColumnName = "SCAN_TIME11"
        Me.DataColumn54.ColumnName = "SCAN_TIME12"
        Me.DataColumn55.ColumnName = "SCAN_TIME13"
        Me.DataColumn56.ColumnName = "SCAN_TIME14"
        Me.DataColumn57.ColumnName = "SCAN_TIME15"
        Me.DataColumn58.ColumnName = "SCAN_TIME16"
        Me.DataColumn59.ColumnName = "SCAN_TIME17"
        Me.DataColumn60.ColumnName = "SCAN_TIME18"
        Me.DataColumn61.ColumnName = "SCAN_TIME19"
        Me.DataColumn62.ColumnName = "SCAN_TIME20"
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn63, Me.DataColumn64, Me.DataColumn91, Me.DataColumn92, Me.DataColumn93, Me.DataColumn94, Me.DataColumn95, Me.DataColumn96, Me.DataColumn97})
        Me.DataTable2.TableName = "Table2"
        Me.DataColumn13.ColumnName = "PCODE"
        Me.DataColumn14.ColumnName = "PNAME"
        Me.DataColumn15.ColumnName = "SCAN_TIME1"
        Me.DataColumn16.ColumnName = "SCAN_IO1"
        Me.DataColumn17.ColumnName = "SCAN_TIME2"
        Me.DataColumn18.ColumnName = "SCAN_IO2"
        Me.DataColumn19.ColumnName = "SCAN_TIME3"
        Me.DataColumn20.ColumnName = "SCAN_IO3"
        Me.DataColumn21.ColumnName = "SCAN_TIME4"
        Me.DataColumn22.ColumnName = "SCAN_IO4"
        Me.DataColumn23.ColumnName = "SCAN_TIME5"
        Me.DataColumn24.ColumnName = "SCAN_IO5"
        Me.DataColumn25.ColumnName = "SCAN_TIME6"
        Me.DataColumn26.ColumnName = "SCAN_IO6"
        Me.DataColumn27.ColumnName = "SCANS"
        Me.DataColumn27.DataType = GetType(Integer)
        Me.DataColumn28.ColumnName = "SHIFT"
        Me.DataColumn29.ColumnName = "OT1_HOUR"
        Me.DataColumn29.DataType = GetType(Decimal)
        Me.DataColumn30.ColumnName = "OT2_HOUR"
        Me.DataColumn30.DataType = GetType(Decimal)
        Me.DataColumn31.ColumnName = "OT3_HOUR"
        Me.DataColumn31.DataType = GetType(Decimal)
        Me.DataColumn32.ColumnName = "OT"
        Me.DataColumn32.DataType = GetType(Decimal)
        Me.DataColumn33.ColumnName = "OT_PLUS"
        Me.DataColumn33.DataType = GetType(Decimal)
        Me.DataColumn34.ColumnName = "OFF_HOUR"
        Me.DataColumn34.DataType = GetType(Decimal)
        Me.DataColumn35.ColumnName = "STATUS_CODE"
        Me.DataColumn36.ColumnName = "HOLIDAY_FLAG"
        Me.DataColumn37.ColumnName = "REMARK"
        Me.DataColumn38.ColumnName = "USER_ID"
        Me.DataColumn39.ColumnName = "UPDATE_TIME"
        Me.DataColumn39.DataType = GetType(Date)
        Me.DataColumn40.ColumnName = "BRANCH"
        Me.DataColumn41.ColumnName = "NEXT_DAY_TIME"
        Me.DataColumn41.DataType = GetType(Date)
        Me.DataColumn63.ColumnName = "SCAN_TIME7"
        Me.DataColumn64.ColumnName = "SCAN_IO7"
        Me.DataColumn91.ColumnName = "SCAN_COUNT1"
        Me.DataColumn91.DataType = GetType(Integer)
        Me.DataColumn92.ColumnName = "SCAN_COUNT2"
        Me.DataColumn92.DataType = GetType(Integer)
        Me.DataColumn93.ColumnName = "SCAN_COUNT3"
        Me.DataColumn93.DataType = GetType(Integer)
        Me.DataColumn94.ColumnName = "SCAN_COUNT4"
        Me.DataColumn94.DataType = GetType(Integer)
        Me.DataColumn95.ColumnName = "SCAN_COUNT5"
        Me.DataColumn95.DataType = GetType(Integer)
        Me.DataColumn96.ColumnName = "SCAN_COUNT6"
        Me.DataColumn96.DataType = GetType(Integer)
        Me.DataColumn97.ColumnName = "SCAN_COUNT7"
        Me.DataColumn97.DataType = GetType(Integer)
        '
        'colSCAN_COUNT1
        '
        Me.colSCAN_COUNT1.Caption = "ครั้ง 1"
        Me.colSCAN_COUNT1.FieldName = "SCAN_COUNT1"
        Me.colSCAN_COUNT1.Name = "colSCAN_COUNT1"
        Me.colSCAN_COUNT1.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT1.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT1.Visible = True
        Me.colSCAN_COUNT1.Width = 40
        '
        'colSCAN_COUNT2
        '
        Me.colSCAN_COUNT2.Caption = "ครั้ง 2"
        Me.colSCAN_COUNT2.FieldName = "SCAN_COUNT2"
        Me.colSCAN_COUNT2.Name = "colSCAN_COUNT2"
        Me.colSCAN_COUNT2.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT2.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT2.Visible = True
        Me.colSCAN_COUNT2.Width = 40
        '
        'colSCAN_COUNT3
        '
        Me.colSCAN_COUNT3.Caption = "ครั้ง 3"
        Me.colSCAN_COUNT3.FieldName = "SCAN_COUNT3"
        Me.colSCAN_COUNT3.Name = "colSCAN_COUNT3"
        Me.colSCAN_COUNT3.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT3.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT3.Visible = True
        Me.colSCAN_COUNT3.Width = 40
        '
        'colSCAN_COUNT4
        '
        Me.colSCAN_COUNT4.Caption = "ครั้ง 4"
        Me.colSCAN_COUNT4.FieldName = "SCAN_COUNT4"
        Me.colSCAN_COUNT4.Name = "colSCAN_COUNT4"
        Me.colSCAN_COUNT4.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT4.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT4.Visible = True
        Me.colSCAN_COUNT4.Width = 40
        '
        'colSCAN_COUNT5
        '
        Me.colSCAN_COUNT5.Caption = "ครั้ง 5"
        Me.colSCAN_COUNT5.FieldName = "SCAN_COUNT5"
        Me.colSCAN_COUNT5.Name = "colSCAN_COUNT5"
        Me.colSCAN_COUNT5.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT5.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT5.Visible = True
        Me.colSCAN_COUNT5.Width = 40
        '
        'colSCAN_COUNT6
        '
        Me.colSCAN_COUNT6.Caption = "ครั้ง 6"
        Me.colSCAN_COUNT6.FieldName = "SCAN_COUNT6"
        Me.colSCAN_COUNT6.Name = "colSCAN_COUNT6"
        Me.colSCAN_COUNT6.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT6.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT6.Visible = True
        Me.colSCAN_COUNT6.Width = 40
        '
        'colSCAN_COUNT7
        '
        Me.colSCAN_COUNT7.Caption = "ครั้ง 7"
        Me.colSCAN_COUNT7.FieldName = "SCAN_COUNT7"
        Me.colSCAN_COUNT7.Name = "colSCAN_COUNT7"
        Me.colSCAN_COUNT7.OptionsColumn.AllowEdit = False
        Me.colSCAN_COUNT7.OptionsColumn.AllowFocus = False
        Me.colSCAN_COUNT7.Visible = True
        Me.colSCAN_COUNT7.Width = 40
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TbxDATE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sqlconn As System.Data.SqlClient.SqlConnection
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BTbxExcelFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents BtnImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents CboBranch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents ResTime As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ResChk As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ResCboDayNight As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents ResLueStatus As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BtnList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FtpConnection1 As EnterpriseDT.Net.Ftp.FTPConnection
    Friend WithEvents BtnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents AdvBandedGridView1 As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colPCODE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colPNAME As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCANS As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSHIFT As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOT1_HOUR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOT2_HOUR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOT3_HOUR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOT_HOUR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOT_PLUS As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colOFF_HOUR As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSTATUS_CODE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colHOLIDAY_FLAG As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colREMARK As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colUSER_ID1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colUPDATE_TIME As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colBRANCH As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BtnViewReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ReportViewerMini1 As MelnoFen.ReportViewerMini
    Friend WithEvents BtnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GTbxOT_TOTAL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxOT3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxOT2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxOT1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxPCODE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GTbxREMARK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxOFF_HOUR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxOT_PLUS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnUpdateRow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GTbxPNAME As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GTbxSHIFT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GLueStatus As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents colNEXT_DAY_TIME As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnUpload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GTbxSCAN_IO1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_TIME1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GTbxSCAN_IO6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_IO5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_IO4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_IO3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_IO2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_TIME6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxSCAN_TIME5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxSCAN_TIME4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxSCAN_TIME3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GTbxSCAN_TIME2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colBRANCH1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEVENT_TIME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUSER_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUSER_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPARTMENT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTERMINAL_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTERMINAL_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAUTHEN_TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRESULT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFUNCTION_KEY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUPDATE_USER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUPDATE_TIME1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnReprocess As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChkShowAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents DataColumn53 As System.Data.DataColumn
    Friend WithEvents DataColumn54 As System.Data.DataColumn
    Friend WithEvents DataColumn55 As System.Data.DataColumn
    Friend WithEvents DataColumn56 As System.Data.DataColumn
    Friend WithEvents DataColumn57 As System.Data.DataColumn
    Friend WithEvents DataColumn58 As System.Data.DataColumn
    Friend WithEvents DataColumn59 As System.Data.DataColumn
    Friend WithEvents DataColumn60 As System.Data.DataColumn
    Friend WithEvents DataColumn61 As System.Data.DataColumn
    Friend WithEvents DataColumn62 As System.Data.DataColumn
    Friend WithEvents DataColumn63 As System.Data.DataColumn
    Friend WithEvents DataColumn64 As System.Data.DataColumn
    Friend WithEvents DataColumn65 As System.Data.DataColumn
    Friend WithEvents DataColumn66 As System.Data.DataColumn
    Friend WithEvents DataColumn67 As System.Data.DataColumn
    Friend WithEvents DataColumn68 As System.Data.DataColumn
    Friend WithEvents DataColumn69 As System.Data.DataColumn
    Friend WithEvents DataColumn70 As System.Data.DataColumn
    Friend WithEvents DataColumn71 As System.Data.DataColumn
    Friend WithEvents DataColumn72 As System.Data.DataColumn
    Friend WithEvents DataColumn73 As System.Data.DataColumn
    Friend WithEvents DataColumn74 As System.Data.DataColumn
    Friend WithEvents DataColumn75 As System.Data.DataColumn
    Friend WithEvents DataColumn76 As System.Data.DataColumn
    Friend WithEvents DataColumn77 As System.Data.DataColumn
    Friend WithEvents DataColumn78 As System.Data.DataColumn
    Friend WithEvents DataColumn79 As System.Data.DataColumn
    Friend WithEvents DataColumn80 As System.Data.DataColumn
    Friend WithEvents DataColumn81 As System.Data.DataColumn
    Friend WithEvents DataColumn82 As System.Data.DataColumn
    Friend WithEvents DataColumn83 As System.Data.DataColumn
    Friend WithEvents DataColumn84 As System.Data.DataColumn
    Friend WithEvents DataColumn85 As System.Data.DataColumn
    Friend WithEvents DataColumn86 As System.Data.DataColumn
    Friend WithEvents DataColumn87 As System.Data.DataColumn
    Friend WithEvents DataColumn88 As System.Data.DataColumn
    Friend WithEvents DataColumn89 As System.Data.DataColumn
    Friend WithEvents DataColumn90 As System.Data.DataColumn
    Friend WithEvents colPCODE1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME41 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME51 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME61 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME111 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCAN_TIME20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn91 As System.Data.DataColumn
    Friend WithEvents DataColumn92 As System.Data.DataColumn
    Friend WithEvents DataColumn93 As System.Data.DataColumn
    Friend WithEvents DataColumn94 As System.Data.DataColumn
    Friend WithEvents DataColumn95 As System.Data.DataColumn
    Friend WithEvents DataColumn96 As System.Data.DataColumn
    Friend WithEvents DataColumn97 As System.Data.DataColumn
    Friend WithEvents colSCAN_COUNT1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_TIME71 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_IO7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colSCAN_COUNT7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GTbxSCAN_IO7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GTbxSCAN_TIME7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Tbxcount7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tbxcount1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepINT As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

End Class
