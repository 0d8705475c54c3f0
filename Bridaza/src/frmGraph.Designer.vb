Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraph))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.tabCtrl = New System.Windows.Forms.TabControl()
        Me.tabThermo = New System.Windows.Forms.TabPage()
        Me.grpThr1 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff1 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn1 = New System.Windows.Forms.RadioButton()
        Me.chtThr1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnThrSv1 = New System.Windows.Forms.Button()
        Me.lblUntThrSv1 = New System.Windows.Forms.Label()
        Me.lblUntThrPv1 = New System.Windows.Forms.Label()
        Me.lblValThrSv1 = New System.Windows.Forms.Label()
        Me.lblValThrPv1 = New System.Windows.Forms.Label()
        Me.lblThrSv1 = New System.Windows.Forms.Label()
        Me.lblThrPv1 = New System.Windows.Forms.Label()
        Me.grpThr5 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff5 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn5 = New System.Windows.Forms.RadioButton()
        Me.chtThr5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblThrPv5 = New System.Windows.Forms.Label()
        Me.lblThrSv5 = New System.Windows.Forms.Label()
        Me.lblValThrPv5 = New System.Windows.Forms.Label()
        Me.lblValThrSv5 = New System.Windows.Forms.Label()
        Me.lblUntThrPv5 = New System.Windows.Forms.Label()
        Me.btnThrSv5 = New System.Windows.Forms.Button()
        Me.lblUntThrSv5 = New System.Windows.Forms.Label()
        Me.grpThr6 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff6 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn6 = New System.Windows.Forms.RadioButton()
        Me.chtThr6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblThrPv6 = New System.Windows.Forms.Label()
        Me.lblThrSv6 = New System.Windows.Forms.Label()
        Me.lblValThrPv6 = New System.Windows.Forms.Label()
        Me.lblValThrSv6 = New System.Windows.Forms.Label()
        Me.lblUntThrPv6 = New System.Windows.Forms.Label()
        Me.btnThrSv6 = New System.Windows.Forms.Button()
        Me.lblUntThrSv6 = New System.Windows.Forms.Label()
        Me.grpThr4 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff4 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn4 = New System.Windows.Forms.RadioButton()
        Me.chtThr4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblThrPv4 = New System.Windows.Forms.Label()
        Me.lblThrSv4 = New System.Windows.Forms.Label()
        Me.lblValThrPv4 = New System.Windows.Forms.Label()
        Me.lblValThrSv4 = New System.Windows.Forms.Label()
        Me.lblUntThrPv4 = New System.Windows.Forms.Label()
        Me.btnThrSv4 = New System.Windows.Forms.Button()
        Me.lblUntThrSv4 = New System.Windows.Forms.Label()
        Me.grpThr3 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff3 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn3 = New System.Windows.Forms.RadioButton()
        Me.chtThr3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblThrPv3 = New System.Windows.Forms.Label()
        Me.lblThrSv3 = New System.Windows.Forms.Label()
        Me.lblValThrPv3 = New System.Windows.Forms.Label()
        Me.lblValThrSv3 = New System.Windows.Forms.Label()
        Me.lblUntThrPv3 = New System.Windows.Forms.Label()
        Me.btnThrSv3 = New System.Windows.Forms.Button()
        Me.lblUntThrSv3 = New System.Windows.Forms.Label()
        Me.grpThr2 = New System.Windows.Forms.GroupBox()
        Me.rdoThrOff2 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn2 = New System.Windows.Forms.RadioButton()
        Me.chtThr2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblThrPv2 = New System.Windows.Forms.Label()
        Me.lblThrSv2 = New System.Windows.Forms.Label()
        Me.lblValThrPv2 = New System.Windows.Forms.Label()
        Me.lblValThrSv2 = New System.Windows.Forms.Label()
        Me.lblUntThrPv2 = New System.Windows.Forms.Label()
        Me.btnThrSv2 = New System.Windows.Forms.Button()
        Me.lblUntThrSv2 = New System.Windows.Forms.Label()
        Me.tabDensi = New System.Windows.Forms.TabPage()
        Me.grpDen2 = New System.Windows.Forms.GroupBox()
        Me.rdoDenOff2 = New System.Windows.Forms.RadioButton()
        Me.rdoDenOn2 = New System.Windows.Forms.RadioButton()
        Me.chtDen2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblDenPv2 = New System.Windows.Forms.Label()
        Me.lblDenSv2 = New System.Windows.Forms.Label()
        Me.lblValDenPv2 = New System.Windows.Forms.Label()
        Me.lblValDenSv2 = New System.Windows.Forms.Label()
        Me.lblUntDenPv2 = New System.Windows.Forms.Label()
        Me.btnDenSv2 = New System.Windows.Forms.Button()
        Me.lblUntDenSv2 = New System.Windows.Forms.Label()
        Me.grpDen1 = New System.Windows.Forms.GroupBox()
        Me.rdoDenOff1 = New System.Windows.Forms.RadioButton()
        Me.rdoDenOn1 = New System.Windows.Forms.RadioButton()
        Me.chtDen1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblDenPv1 = New System.Windows.Forms.Label()
        Me.lblDenSv1 = New System.Windows.Forms.Label()
        Me.lblValDenPv1 = New System.Windows.Forms.Label()
        Me.lblValDenSv1 = New System.Windows.Forms.Label()
        Me.lblUntDenPv1 = New System.Windows.Forms.Label()
        Me.btnDenSv1 = New System.Windows.Forms.Button()
        Me.lblUntDenSv1 = New System.Windows.Forms.Label()
        Me.tabBoth = New System.Windows.Forms.TabPage()
        Me.chkAutoScroll = New System.Windows.Forms.CheckBox()
        Me.grpThrScale = New System.Windows.Forms.GroupBox()
        Me.txtThrMinScale = New Bridaza.MyTextBox()
        Me.txtThrMaxScale = New Bridaza.MyTextBox()
        Me.btnThrScale = New System.Windows.Forms.Button()
        Me.rdoThrAutoScale = New System.Windows.Forms.RadioButton()
        Me.lblThrMinScale = New System.Windows.Forms.Label()
        Me.lblThrMaxScale = New System.Windows.Forms.Label()
        Me.rdoThrManuScale = New System.Windows.Forms.RadioButton()
        Me.grpDenScale = New System.Windows.Forms.GroupBox()
        Me.txtDenMinScale = New Bridaza.MyTextBox()
        Me.txtDenMaxScale = New Bridaza.MyTextBox()
        Me.btnDenScale = New System.Windows.Forms.Button()
        Me.lblDenMinScale = New System.Windows.Forms.Label()
        Me.rdoDenAutoScale = New System.Windows.Forms.RadioButton()
        Me.rdoDenManuScale = New System.Windows.Forms.RadioButton()
        Me.lblDenMaxScale = New System.Windows.Forms.Label()
        Me.grp8 = New System.Windows.Forms.GroupBox()
        Me.chkDen2Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv8 = New System.Windows.Forms.Label()
        Me.lblSv8 = New System.Windows.Forms.Label()
        Me.lblValPv8 = New System.Windows.Forms.Label()
        Me.lblValSv8 = New System.Windows.Forms.Label()
        Me.lblUntPv8 = New System.Windows.Forms.Label()
        Me.lblUntSv8 = New System.Windows.Forms.Label()
        Me.grp7 = New System.Windows.Forms.GroupBox()
        Me.chkDen1Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv7 = New System.Windows.Forms.Label()
        Me.lblSv7 = New System.Windows.Forms.Label()
        Me.lblValPv7 = New System.Windows.Forms.Label()
        Me.lblValSv7 = New System.Windows.Forms.Label()
        Me.lblUntPv7 = New System.Windows.Forms.Label()
        Me.lblUntSv7 = New System.Windows.Forms.Label()
        Me.grp6 = New System.Windows.Forms.GroupBox()
        Me.chkThr6Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv6 = New System.Windows.Forms.Label()
        Me.lblSv6 = New System.Windows.Forms.Label()
        Me.lblValPv6 = New System.Windows.Forms.Label()
        Me.lblValSv6 = New System.Windows.Forms.Label()
        Me.lblUntPv6 = New System.Windows.Forms.Label()
        Me.lblUntSv6 = New System.Windows.Forms.Label()
        Me.grp5 = New System.Windows.Forms.GroupBox()
        Me.chkThr5Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv5 = New System.Windows.Forms.Label()
        Me.lblSv5 = New System.Windows.Forms.Label()
        Me.lblValPv5 = New System.Windows.Forms.Label()
        Me.lblValSv5 = New System.Windows.Forms.Label()
        Me.lblUntPv5 = New System.Windows.Forms.Label()
        Me.lblUntSv5 = New System.Windows.Forms.Label()
        Me.grp4 = New System.Windows.Forms.GroupBox()
        Me.chkThr4Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv4 = New System.Windows.Forms.Label()
        Me.lblSv4 = New System.Windows.Forms.Label()
        Me.lblValPv4 = New System.Windows.Forms.Label()
        Me.lblValSv4 = New System.Windows.Forms.Label()
        Me.lblUntPv4 = New System.Windows.Forms.Label()
        Me.lblUntSv4 = New System.Windows.Forms.Label()
        Me.grp3 = New System.Windows.Forms.GroupBox()
        Me.chkThr3Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv3 = New System.Windows.Forms.Label()
        Me.lblSv3 = New System.Windows.Forms.Label()
        Me.lblValPv3 = New System.Windows.Forms.Label()
        Me.lblValSv3 = New System.Windows.Forms.Label()
        Me.lblUntPv3 = New System.Windows.Forms.Label()
        Me.lblUntSv3 = New System.Windows.Forms.Label()
        Me.grp2 = New System.Windows.Forms.GroupBox()
        Me.chkThr2Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv2 = New System.Windows.Forms.Label()
        Me.lblSv2 = New System.Windows.Forms.Label()
        Me.lblValPv2 = New System.Windows.Forms.Label()
        Me.lblValSv2 = New System.Windows.Forms.Label()
        Me.lblUntPv2 = New System.Windows.Forms.Label()
        Me.lblUntSv2 = New System.Windows.Forms.Label()
        Me.grp1 = New System.Windows.Forms.GroupBox()
        Me.chkThr1Visible = New System.Windows.Forms.CheckBox()
        Me.lblPv1 = New System.Windows.Forms.Label()
        Me.lblSv1 = New System.Windows.Forms.Label()
        Me.lblValPv1 = New System.Windows.Forms.Label()
        Me.lblValSv1 = New System.Windows.Forms.Label()
        Me.lblUntPv1 = New System.Windows.Forms.Label()
        Me.lblUntSv1 = New System.Windows.Forms.Label()
        Me.chtBoth = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabFeed = New System.Windows.Forms.TabPage()
        Me.grpRev = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numRevision = New System.Windows.Forms.NumericUpDown()
        Me.lblRevision = New System.Windows.Forms.Label()
        Me.btnRevWrite = New System.Windows.Forms.Button()
        Me.btnRevRead = New System.Windows.Forms.Button()
        Me.lblRevMessage = New System.Windows.Forms.Label()
        Me.grpRevision = New System.Windows.Forms.GroupBox()
        Me.lblRevPVTitle = New System.Windows.Forms.Label()
        Me.lblRevSVTitle = New System.Windows.Forms.Label()
        Me.lblRevPV = New System.Windows.Forms.Label()
        Me.lblRevSV = New System.Windows.Forms.Label()
        Me.lblRevPVUnit = New System.Windows.Forms.Label()
        Me.lblRevSVUnit = New System.Windows.Forms.Label()
        Me.grpCal = New System.Windows.Forms.GroupBox()
        Me.lblCabSubMes2 = New System.Windows.Forms.Label()
        Me.lblCabSubMes1 = New System.Windows.Forms.Label()
        Me.lblSaveHead = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnResRead = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.lblResHead = New System.Windows.Forms.Label()
        Me.btnResSave = New System.Windows.Forms.Button()
        Me.btnResWrite = New System.Windows.Forms.Button()
        Me.btnResRestore = New System.Windows.Forms.Button()
        Me.grdResult = New System.Windows.Forms.DataGridView()
        Me.colData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResult = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblStsHead = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lampRun = New Bridaza.clsLamp()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.grdSave = New System.Windows.Forms.DataGridView()
        Me.colDatetime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblCabMessage = New System.Windows.Forms.Label()
        Me.lblSv = New System.Windows.Forms.Label()
        Me.lblPv = New System.Windows.Forms.Label()
        Me.lblBlue = New System.Windows.Forms.Label()
        Me.lblRed = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.TimNow = New System.Windows.Forms.Timer(Me.components)
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFromTo = New System.Windows.Forms.Label()
        Me.btnSetIni = New System.Windows.Forms.Button()
        Me.bgWorker = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.bgWorker_Normal = New System.ComponentModel.BackgroundWorker()
        Me.TimStatus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCtrl.SuspendLayout()
        Me.tabThermo.SuspendLayout()
        Me.grpThr1.SuspendLayout()
        CType(Me.chtThr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThr5.SuspendLayout()
        CType(Me.chtThr5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThr6.SuspendLayout()
        CType(Me.chtThr6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThr4.SuspendLayout()
        CType(Me.chtThr4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThr3.SuspendLayout()
        CType(Me.chtThr3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpThr2.SuspendLayout()
        CType(Me.chtThr2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDensi.SuspendLayout()
        Me.grpDen2.SuspendLayout()
        CType(Me.chtDen2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDen1.SuspendLayout()
        CType(Me.chtDen1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBoth.SuspendLayout()
        Me.grpThrScale.SuspendLayout()
        Me.grpDenScale.SuspendLayout()
        Me.grp8.SuspendLayout()
        Me.grp7.SuspendLayout()
        Me.grp6.SuspendLayout()
        Me.grp5.SuspendLayout()
        Me.grp4.SuspendLayout()
        Me.grp3.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.grp1.SuspendLayout()
        CType(Me.chtBoth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFeed.SuspendLayout()
        Me.grpRev.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.numRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRevision.SuspendLayout()
        Me.grpCal.SuspendLayout()
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.lampRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(840, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.TabIndex = 14
        Me.btnHelp.Text = "XXXXX"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnHistory
        '
        Me.btnHistory.Location = New System.Drawing.Point(752, 4)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(80, 40)
        Me.btnHistory.TabIndex = 13
        Me.btnHistory.Text = "XXXXX"
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(929, 4)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(80, 40)
        Me.btnEnd.TabIndex = 15
        Me.btnEnd.Text = "XXXXX"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(576, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "XXXXX"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(488, 4)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(80, 40)
        Me.btnOpen.TabIndex = 10
        Me.btnOpen.Text = "XXXXXXXX"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(8, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(240, 40)
        Me.picLogo.TabIndex = 80
        Me.picLogo.TabStop = False
        '
        'tabCtrl
        '
        Me.tabCtrl.Controls.Add(Me.tabThermo)
        Me.tabCtrl.Controls.Add(Me.tabDensi)
        Me.tabCtrl.Controls.Add(Me.tabBoth)
        Me.tabCtrl.Controls.Add(Me.tabFeed)
        Me.tabCtrl.Location = New System.Drawing.Point(8, 44)
        Me.tabCtrl.Name = "tabCtrl"
        Me.tabCtrl.SelectedIndex = 0
        Me.tabCtrl.Size = New System.Drawing.Size(1008, 688)
        Me.tabCtrl.TabIndex = 0
        '
        'tabThermo
        '
        Me.tabThermo.BackColor = System.Drawing.Color.Transparent
        Me.tabThermo.Controls.Add(Me.grpThr1)
        Me.tabThermo.Controls.Add(Me.grpThr5)
        Me.tabThermo.Controls.Add(Me.grpThr6)
        Me.tabThermo.Controls.Add(Me.grpThr4)
        Me.tabThermo.Controls.Add(Me.grpThr3)
        Me.tabThermo.Controls.Add(Me.grpThr2)
        Me.tabThermo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabThermo.Location = New System.Drawing.Point(4, 21)
        Me.tabThermo.Name = "tabThermo"
        Me.tabThermo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabThermo.Size = New System.Drawing.Size(1000, 663)
        Me.tabThermo.TabIndex = 0
        Me.tabThermo.Text = "XXXXX"
        Me.tabThermo.UseVisualStyleBackColor = True
        '
        'grpThr1
        '
        Me.grpThr1.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr1.Controls.Add(Me.rdoThrOff1)
        Me.grpThr1.Controls.Add(Me.rdoThrOn1)
        Me.grpThr1.Controls.Add(Me.chtThr1)
        Me.grpThr1.Controls.Add(Me.btnThrSv1)
        Me.grpThr1.Controls.Add(Me.lblUntThrSv1)
        Me.grpThr1.Controls.Add(Me.lblUntThrPv1)
        Me.grpThr1.Controls.Add(Me.lblValThrSv1)
        Me.grpThr1.Controls.Add(Me.lblValThrPv1)
        Me.grpThr1.Controls.Add(Me.lblThrSv1)
        Me.grpThr1.Controls.Add(Me.lblThrPv1)
        Me.grpThr1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr1.Location = New System.Drawing.Point(0, 0)
        Me.grpThr1.Name = "grpThr1"
        Me.grpThr1.Size = New System.Drawing.Size(496, 220)
        Me.grpThr1.TabIndex = 0
        Me.grpThr1.TabStop = False
        Me.grpThr1.Text = "XXXXXXXXXX"
        '
        'rdoThrOff1
        '
        Me.rdoThrOff1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff1.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff1.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff1.Name = "rdoThrOff1"
        Me.rdoThrOff1.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff1.TabIndex = 6
        Me.rdoThrOff1.Text = "XXX"
        Me.rdoThrOff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff1.UseVisualStyleBackColor = True
        '
        'rdoThrOn1
        '
        Me.rdoThrOn1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn1.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn1.Name = "rdoThrOn1"
        Me.rdoThrOn1.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn1.TabIndex = 7
        Me.rdoThrOn1.Text = "XXX"
        Me.rdoThrOn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn1.UseVisualStyleBackColor = True
        '
        'chtThr1
        '
        Me.chtThr1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr1.Location = New System.Drawing.Point(8, 56)
        Me.chtThr1.Name = "chtThr1"
        Me.chtThr1.Size = New System.Drawing.Size(484, 160)
        Me.chtThr1.TabIndex = 9
        '
        'btnThrSv1
        '
        Me.btnThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv1.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv1.Name = "btnThrSv1"
        Me.btnThrSv1.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv1.TabIndex = 8
        Me.btnThrSv1.Text = "XXXXX"
        Me.btnThrSv1.UseVisualStyleBackColor = True
        '
        'lblUntThrSv1
        '
        Me.lblUntThrSv1.AutoSize = True
        Me.lblUntThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv1.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv1.Name = "lblUntThrSv1"
        Me.lblUntThrSv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv1.TabIndex = 5
        Me.lblUntThrSv1.Text = "X"
        Me.lblUntThrSv1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUntThrPv1
        '
        Me.lblUntThrPv1.AutoSize = True
        Me.lblUntThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv1.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv1.Name = "lblUntThrPv1"
        Me.lblUntThrPv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv1.TabIndex = 2
        Me.lblUntThrPv1.Text = "X"
        Me.lblUntThrPv1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblValThrSv1
        '
        Me.lblValThrSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv1.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv1.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv1.Name = "lblValThrSv1"
        Me.lblValThrSv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv1.TabIndex = 4
        Me.lblValThrSv1.Text = "-999.9"
        Me.lblValThrSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv1
        '
        Me.lblValThrPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv1.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv1.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv1.Name = "lblValThrPv1"
        Me.lblValThrPv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv1.TabIndex = 1
        Me.lblValThrPv1.Text = "-999.9"
        Me.lblValThrPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv1
        '
        Me.lblThrSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv1.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv1.Name = "lblThrSv1"
        Me.lblThrSv1.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv1.TabIndex = 3
        Me.lblThrSv1.Text = "XXXXXXXXXX"
        Me.lblThrSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrPv1
        '
        Me.lblThrPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv1.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv1.Name = "lblThrPv1"
        Me.lblThrPv1.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv1.TabIndex = 0
        Me.lblThrPv1.Text = "XXXXXXXXXX"
        Me.lblThrPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpThr5
        '
        Me.grpThr5.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr5.Controls.Add(Me.rdoThrOff5)
        Me.grpThr5.Controls.Add(Me.rdoThrOn5)
        Me.grpThr5.Controls.Add(Me.chtThr5)
        Me.grpThr5.Controls.Add(Me.lblThrPv5)
        Me.grpThr5.Controls.Add(Me.lblThrSv5)
        Me.grpThr5.Controls.Add(Me.lblValThrPv5)
        Me.grpThr5.Controls.Add(Me.lblValThrSv5)
        Me.grpThr5.Controls.Add(Me.lblUntThrPv5)
        Me.grpThr5.Controls.Add(Me.btnThrSv5)
        Me.grpThr5.Controls.Add(Me.lblUntThrSv5)
        Me.grpThr5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr5.Location = New System.Drawing.Point(0, 440)
        Me.grpThr5.Name = "grpThr5"
        Me.grpThr5.Size = New System.Drawing.Size(496, 220)
        Me.grpThr5.TabIndex = 4
        Me.grpThr5.TabStop = False
        Me.grpThr5.Text = "XXXXXXXXXX"
        '
        'rdoThrOff5
        '
        Me.rdoThrOff5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff5.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff5.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff5.Name = "rdoThrOff5"
        Me.rdoThrOff5.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff5.TabIndex = 6
        Me.rdoThrOff5.Text = "XXX"
        Me.rdoThrOff5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff5.UseVisualStyleBackColor = True
        '
        'rdoThrOn5
        '
        Me.rdoThrOn5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn5.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn5.Name = "rdoThrOn5"
        Me.rdoThrOn5.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn5.TabIndex = 7
        Me.rdoThrOn5.Text = "XXX"
        Me.rdoThrOn5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn5.UseVisualStyleBackColor = True
        '
        'chtThr5
        '
        Me.chtThr5.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr5.Location = New System.Drawing.Point(8, 56)
        Me.chtThr5.Name = "chtThr5"
        Me.chtThr5.Size = New System.Drawing.Size(484, 160)
        Me.chtThr5.TabIndex = 9
        '
        'lblThrPv5
        '
        Me.lblThrPv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv5.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv5.Name = "lblThrPv5"
        Me.lblThrPv5.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv5.TabIndex = 0
        Me.lblThrPv5.Text = "XXXXXXXXXX"
        Me.lblThrPv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv5
        '
        Me.lblThrSv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv5.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv5.Name = "lblThrSv5"
        Me.lblThrSv5.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv5.TabIndex = 3
        Me.lblThrSv5.Text = "XXXXXXXXXX"
        Me.lblThrSv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv5
        '
        Me.lblValThrPv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv5.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv5.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv5.Name = "lblValThrPv5"
        Me.lblValThrPv5.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv5.TabIndex = 1
        Me.lblValThrPv5.Text = "-999.9"
        Me.lblValThrPv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrSv5
        '
        Me.lblValThrSv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv5.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv5.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv5.Name = "lblValThrSv5"
        Me.lblValThrSv5.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv5.TabIndex = 4
        Me.lblValThrSv5.Text = "-999.9"
        Me.lblValThrSv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntThrPv5
        '
        Me.lblUntThrPv5.AutoSize = True
        Me.lblUntThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv5.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv5.Name = "lblUntThrPv5"
        Me.lblUntThrPv5.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv5.TabIndex = 2
        Me.lblUntThrPv5.Text = "X"
        '
        'btnThrSv5
        '
        Me.btnThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv5.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv5.Name = "btnThrSv5"
        Me.btnThrSv5.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv5.TabIndex = 8
        Me.btnThrSv5.Text = "XXXXX"
        Me.btnThrSv5.UseVisualStyleBackColor = True
        '
        'lblUntThrSv5
        '
        Me.lblUntThrSv5.AutoSize = True
        Me.lblUntThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv5.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv5.Name = "lblUntThrSv5"
        Me.lblUntThrSv5.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv5.TabIndex = 5
        Me.lblUntThrSv5.Text = "X"
        '
        'grpThr6
        '
        Me.grpThr6.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr6.Controls.Add(Me.rdoThrOff6)
        Me.grpThr6.Controls.Add(Me.rdoThrOn6)
        Me.grpThr6.Controls.Add(Me.chtThr6)
        Me.grpThr6.Controls.Add(Me.lblThrPv6)
        Me.grpThr6.Controls.Add(Me.lblThrSv6)
        Me.grpThr6.Controls.Add(Me.lblValThrPv6)
        Me.grpThr6.Controls.Add(Me.lblValThrSv6)
        Me.grpThr6.Controls.Add(Me.lblUntThrPv6)
        Me.grpThr6.Controls.Add(Me.btnThrSv6)
        Me.grpThr6.Controls.Add(Me.lblUntThrSv6)
        Me.grpThr6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr6.Location = New System.Drawing.Point(500, 440)
        Me.grpThr6.Name = "grpThr6"
        Me.grpThr6.Size = New System.Drawing.Size(496, 220)
        Me.grpThr6.TabIndex = 5
        Me.grpThr6.TabStop = False
        Me.grpThr6.Text = "XXXXXXXXXX"
        '
        'rdoThrOff6
        '
        Me.rdoThrOff6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff6.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff6.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff6.Name = "rdoThrOff6"
        Me.rdoThrOff6.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff6.TabIndex = 6
        Me.rdoThrOff6.Text = "XXX"
        Me.rdoThrOff6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff6.UseVisualStyleBackColor = True
        '
        'rdoThrOn6
        '
        Me.rdoThrOn6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn6.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn6.Name = "rdoThrOn6"
        Me.rdoThrOn6.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn6.TabIndex = 7
        Me.rdoThrOn6.Text = "XXX"
        Me.rdoThrOn6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn6.UseVisualStyleBackColor = True
        '
        'chtThr6
        '
        Me.chtThr6.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr6.Location = New System.Drawing.Point(8, 56)
        Me.chtThr6.Name = "chtThr6"
        Me.chtThr6.Size = New System.Drawing.Size(484, 160)
        Me.chtThr6.TabIndex = 9
        '
        'lblThrPv6
        '
        Me.lblThrPv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv6.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv6.Name = "lblThrPv6"
        Me.lblThrPv6.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv6.TabIndex = 0
        Me.lblThrPv6.Text = "XXXXXXXXXX"
        Me.lblThrPv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv6
        '
        Me.lblThrSv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv6.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv6.Name = "lblThrSv6"
        Me.lblThrSv6.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv6.TabIndex = 3
        Me.lblThrSv6.Text = "XXXXXXXXXX"
        Me.lblThrSv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv6
        '
        Me.lblValThrPv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv6.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv6.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv6.Name = "lblValThrPv6"
        Me.lblValThrPv6.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv6.TabIndex = 1
        Me.lblValThrPv6.Text = "-999.9"
        Me.lblValThrPv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrSv6
        '
        Me.lblValThrSv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv6.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv6.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv6.Name = "lblValThrSv6"
        Me.lblValThrSv6.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv6.TabIndex = 4
        Me.lblValThrSv6.Text = "-999.9"
        Me.lblValThrSv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntThrPv6
        '
        Me.lblUntThrPv6.AutoSize = True
        Me.lblUntThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv6.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv6.Name = "lblUntThrPv6"
        Me.lblUntThrPv6.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv6.TabIndex = 2
        Me.lblUntThrPv6.Text = "X"
        '
        'btnThrSv6
        '
        Me.btnThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv6.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv6.Name = "btnThrSv6"
        Me.btnThrSv6.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv6.TabIndex = 8
        Me.btnThrSv6.Text = "XXXXX"
        Me.btnThrSv6.UseVisualStyleBackColor = True
        '
        'lblUntThrSv6
        '
        Me.lblUntThrSv6.AutoSize = True
        Me.lblUntThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv6.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv6.Name = "lblUntThrSv6"
        Me.lblUntThrSv6.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv6.TabIndex = 5
        Me.lblUntThrSv6.Text = "X"
        '
        'grpThr4
        '
        Me.grpThr4.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr4.Controls.Add(Me.rdoThrOff4)
        Me.grpThr4.Controls.Add(Me.rdoThrOn4)
        Me.grpThr4.Controls.Add(Me.chtThr4)
        Me.grpThr4.Controls.Add(Me.lblThrPv4)
        Me.grpThr4.Controls.Add(Me.lblThrSv4)
        Me.grpThr4.Controls.Add(Me.lblValThrPv4)
        Me.grpThr4.Controls.Add(Me.lblValThrSv4)
        Me.grpThr4.Controls.Add(Me.lblUntThrPv4)
        Me.grpThr4.Controls.Add(Me.btnThrSv4)
        Me.grpThr4.Controls.Add(Me.lblUntThrSv4)
        Me.grpThr4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr4.Location = New System.Drawing.Point(500, 220)
        Me.grpThr4.Name = "grpThr4"
        Me.grpThr4.Size = New System.Drawing.Size(496, 220)
        Me.grpThr4.TabIndex = 3
        Me.grpThr4.TabStop = False
        Me.grpThr4.Text = "XXXXXXXXXX"
        '
        'rdoThrOff4
        '
        Me.rdoThrOff4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff4.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff4.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff4.Name = "rdoThrOff4"
        Me.rdoThrOff4.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff4.TabIndex = 6
        Me.rdoThrOff4.Text = "XXX"
        Me.rdoThrOff4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff4.UseVisualStyleBackColor = True
        '
        'rdoThrOn4
        '
        Me.rdoThrOn4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn4.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn4.Name = "rdoThrOn4"
        Me.rdoThrOn4.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn4.TabIndex = 7
        Me.rdoThrOn4.Text = "XXX"
        Me.rdoThrOn4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn4.UseVisualStyleBackColor = True
        '
        'chtThr4
        '
        Me.chtThr4.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr4.Location = New System.Drawing.Point(8, 56)
        Me.chtThr4.Name = "chtThr4"
        Me.chtThr4.Size = New System.Drawing.Size(484, 160)
        Me.chtThr4.TabIndex = 9
        '
        'lblThrPv4
        '
        Me.lblThrPv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv4.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv4.Name = "lblThrPv4"
        Me.lblThrPv4.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv4.TabIndex = 0
        Me.lblThrPv4.Text = "XXXXXXXXXX"
        Me.lblThrPv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv4
        '
        Me.lblThrSv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv4.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv4.Name = "lblThrSv4"
        Me.lblThrSv4.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv4.TabIndex = 3
        Me.lblThrSv4.Text = "XXXXXXXXXX"
        Me.lblThrSv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv4
        '
        Me.lblValThrPv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv4.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv4.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv4.Name = "lblValThrPv4"
        Me.lblValThrPv4.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv4.TabIndex = 1
        Me.lblValThrPv4.Text = "-999.9"
        Me.lblValThrPv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrSv4
        '
        Me.lblValThrSv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv4.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv4.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv4.Name = "lblValThrSv4"
        Me.lblValThrSv4.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv4.TabIndex = 4
        Me.lblValThrSv4.Text = "-999.9"
        Me.lblValThrSv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntThrPv4
        '
        Me.lblUntThrPv4.AutoSize = True
        Me.lblUntThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv4.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv4.Name = "lblUntThrPv4"
        Me.lblUntThrPv4.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv4.TabIndex = 2
        Me.lblUntThrPv4.Text = "X"
        '
        'btnThrSv4
        '
        Me.btnThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv4.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv4.Name = "btnThrSv4"
        Me.btnThrSv4.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv4.TabIndex = 8
        Me.btnThrSv4.Text = "XXXXX"
        Me.btnThrSv4.UseVisualStyleBackColor = True
        '
        'lblUntThrSv4
        '
        Me.lblUntThrSv4.AutoSize = True
        Me.lblUntThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv4.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv4.Name = "lblUntThrSv4"
        Me.lblUntThrSv4.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv4.TabIndex = 5
        Me.lblUntThrSv4.Text = "X"
        '
        'grpThr3
        '
        Me.grpThr3.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr3.Controls.Add(Me.rdoThrOff3)
        Me.grpThr3.Controls.Add(Me.rdoThrOn3)
        Me.grpThr3.Controls.Add(Me.chtThr3)
        Me.grpThr3.Controls.Add(Me.lblThrPv3)
        Me.grpThr3.Controls.Add(Me.lblThrSv3)
        Me.grpThr3.Controls.Add(Me.lblValThrPv3)
        Me.grpThr3.Controls.Add(Me.lblValThrSv3)
        Me.grpThr3.Controls.Add(Me.lblUntThrPv3)
        Me.grpThr3.Controls.Add(Me.btnThrSv3)
        Me.grpThr3.Controls.Add(Me.lblUntThrSv3)
        Me.grpThr3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr3.Location = New System.Drawing.Point(0, 220)
        Me.grpThr3.Name = "grpThr3"
        Me.grpThr3.Size = New System.Drawing.Size(496, 220)
        Me.grpThr3.TabIndex = 2
        Me.grpThr3.TabStop = False
        Me.grpThr3.Text = "XXXXXXXXXX"
        '
        'rdoThrOff3
        '
        Me.rdoThrOff3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff3.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff3.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff3.Name = "rdoThrOff3"
        Me.rdoThrOff3.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff3.TabIndex = 6
        Me.rdoThrOff3.Text = "XXX"
        Me.rdoThrOff3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff3.UseVisualStyleBackColor = True
        '
        'rdoThrOn3
        '
        Me.rdoThrOn3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn3.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn3.Name = "rdoThrOn3"
        Me.rdoThrOn3.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn3.TabIndex = 7
        Me.rdoThrOn3.Text = "XXX"
        Me.rdoThrOn3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn3.UseVisualStyleBackColor = True
        '
        'chtThr3
        '
        Me.chtThr3.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr3.Location = New System.Drawing.Point(8, 56)
        Me.chtThr3.Name = "chtThr3"
        Me.chtThr3.Size = New System.Drawing.Size(484, 160)
        Me.chtThr3.TabIndex = 9
        '
        'lblThrPv3
        '
        Me.lblThrPv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv3.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv3.Name = "lblThrPv3"
        Me.lblThrPv3.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv3.TabIndex = 0
        Me.lblThrPv3.Text = "XXXXXXXXXX"
        Me.lblThrPv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv3
        '
        Me.lblThrSv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv3.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv3.Name = "lblThrSv3"
        Me.lblThrSv3.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv3.TabIndex = 3
        Me.lblThrSv3.Text = "XXXXXXXXXX"
        Me.lblThrSv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv3
        '
        Me.lblValThrPv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv3.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv3.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv3.Name = "lblValThrPv3"
        Me.lblValThrPv3.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv3.TabIndex = 1
        Me.lblValThrPv3.Text = "-999.9"
        Me.lblValThrPv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrSv3
        '
        Me.lblValThrSv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv3.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv3.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv3.Name = "lblValThrSv3"
        Me.lblValThrSv3.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv3.TabIndex = 4
        Me.lblValThrSv3.Text = "-999.9"
        Me.lblValThrSv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntThrPv3
        '
        Me.lblUntThrPv3.AutoSize = True
        Me.lblUntThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv3.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv3.Name = "lblUntThrPv3"
        Me.lblUntThrPv3.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv3.TabIndex = 2
        Me.lblUntThrPv3.Text = "X"
        '
        'btnThrSv3
        '
        Me.btnThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv3.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv3.Name = "btnThrSv3"
        Me.btnThrSv3.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv3.TabIndex = 8
        Me.btnThrSv3.Text = "XXXXX"
        Me.btnThrSv3.UseVisualStyleBackColor = True
        '
        'lblUntThrSv3
        '
        Me.lblUntThrSv3.AutoSize = True
        Me.lblUntThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv3.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv3.Name = "lblUntThrSv3"
        Me.lblUntThrSv3.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv3.TabIndex = 5
        Me.lblUntThrSv3.Text = "X"
        '
        'grpThr2
        '
        Me.grpThr2.BackColor = System.Drawing.SystemColors.Control
        Me.grpThr2.Controls.Add(Me.rdoThrOff2)
        Me.grpThr2.Controls.Add(Me.rdoThrOn2)
        Me.grpThr2.Controls.Add(Me.chtThr2)
        Me.grpThr2.Controls.Add(Me.lblThrPv2)
        Me.grpThr2.Controls.Add(Me.lblThrSv2)
        Me.grpThr2.Controls.Add(Me.lblValThrPv2)
        Me.grpThr2.Controls.Add(Me.lblValThrSv2)
        Me.grpThr2.Controls.Add(Me.lblUntThrPv2)
        Me.grpThr2.Controls.Add(Me.btnThrSv2)
        Me.grpThr2.Controls.Add(Me.lblUntThrSv2)
        Me.grpThr2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr2.Location = New System.Drawing.Point(500, 0)
        Me.grpThr2.Name = "grpThr2"
        Me.grpThr2.Size = New System.Drawing.Size(496, 220)
        Me.grpThr2.TabIndex = 1
        Me.grpThr2.TabStop = False
        Me.grpThr2.Text = "XXXXXXXXXX"
        '
        'rdoThrOff2
        '
        Me.rdoThrOff2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff2.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff2.Location = New System.Drawing.Point(224, 16)
        Me.rdoThrOff2.Name = "rdoThrOff2"
        Me.rdoThrOff2.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff2.TabIndex = 6
        Me.rdoThrOff2.Text = "XXX"
        Me.rdoThrOff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff2.UseVisualStyleBackColor = True
        '
        'rdoThrOn2
        '
        Me.rdoThrOn2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn2.Location = New System.Drawing.Point(288, 16)
        Me.rdoThrOn2.Name = "rdoThrOn2"
        Me.rdoThrOn2.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn2.TabIndex = 7
        Me.rdoThrOn2.Text = "XXX"
        Me.rdoThrOn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn2.UseVisualStyleBackColor = True
        '
        'chtThr2
        '
        Me.chtThr2.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtThr2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtThr2.Location = New System.Drawing.Point(8, 56)
        Me.chtThr2.Name = "chtThr2"
        Me.chtThr2.Size = New System.Drawing.Size(484, 160)
        Me.chtThr2.TabIndex = 9
        '
        'lblThrPv2
        '
        Me.lblThrPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv2.Location = New System.Drawing.Point(8, 14)
        Me.lblThrPv2.Name = "lblThrPv2"
        Me.lblThrPv2.Size = New System.Drawing.Size(112, 16)
        Me.lblThrPv2.TabIndex = 0
        Me.lblThrPv2.Text = "XXXXXXXXXX"
        Me.lblThrPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrSv2
        '
        Me.lblThrSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv2.Location = New System.Drawing.Point(8, 34)
        Me.lblThrSv2.Name = "lblThrSv2"
        Me.lblThrSv2.Size = New System.Drawing.Size(112, 16)
        Me.lblThrSv2.TabIndex = 3
        Me.lblThrSv2.Text = "XXXXXXXXXX"
        Me.lblThrSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrPv2
        '
        Me.lblValThrPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrPv2.ForeColor = System.Drawing.Color.Red
        Me.lblValThrPv2.Location = New System.Drawing.Point(128, 14)
        Me.lblValThrPv2.Name = "lblValThrPv2"
        Me.lblValThrPv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrPv2.TabIndex = 1
        Me.lblValThrPv2.Text = "-999.9"
        Me.lblValThrPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValThrSv2
        '
        Me.lblValThrSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValThrSv2.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValThrSv2.Location = New System.Drawing.Point(128, 34)
        Me.lblValThrSv2.Name = "lblValThrSv2"
        Me.lblValThrSv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValThrSv2.TabIndex = 4
        Me.lblValThrSv2.Text = "-999.9"
        Me.lblValThrSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntThrPv2
        '
        Me.lblUntThrPv2.AutoSize = True
        Me.lblUntThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrPv2.Location = New System.Drawing.Point(192, 16)
        Me.lblUntThrPv2.Name = "lblUntThrPv2"
        Me.lblUntThrPv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrPv2.TabIndex = 2
        Me.lblUntThrPv2.Text = "X"
        '
        'btnThrSv2
        '
        Me.btnThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv2.Location = New System.Drawing.Point(360, 16)
        Me.btnThrSv2.Name = "btnThrSv2"
        Me.btnThrSv2.Size = New System.Drawing.Size(88, 32)
        Me.btnThrSv2.TabIndex = 8
        Me.btnThrSv2.Text = "XXXXX"
        Me.btnThrSv2.UseVisualStyleBackColor = True
        '
        'lblUntThrSv2
        '
        Me.lblUntThrSv2.AutoSize = True
        Me.lblUntThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntThrSv2.Location = New System.Drawing.Point(192, 36)
        Me.lblUntThrSv2.Name = "lblUntThrSv2"
        Me.lblUntThrSv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntThrSv2.TabIndex = 5
        Me.lblUntThrSv2.Text = "X"
        '
        'tabDensi
        '
        Me.tabDensi.BackColor = System.Drawing.Color.Transparent
        Me.tabDensi.Controls.Add(Me.grpDen2)
        Me.tabDensi.Controls.Add(Me.grpDen1)
        Me.tabDensi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabDensi.Location = New System.Drawing.Point(4, 21)
        Me.tabDensi.Name = "tabDensi"
        Me.tabDensi.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDensi.Size = New System.Drawing.Size(1000, 663)
        Me.tabDensi.TabIndex = 1
        Me.tabDensi.Text = "XXXXX"
        Me.tabDensi.UseVisualStyleBackColor = True
        '
        'grpDen2
        '
        Me.grpDen2.BackColor = System.Drawing.SystemColors.Control
        Me.grpDen2.Controls.Add(Me.rdoDenOff2)
        Me.grpDen2.Controls.Add(Me.rdoDenOn2)
        Me.grpDen2.Controls.Add(Me.chtDen2)
        Me.grpDen2.Controls.Add(Me.lblDenPv2)
        Me.grpDen2.Controls.Add(Me.lblDenSv2)
        Me.grpDen2.Controls.Add(Me.lblValDenPv2)
        Me.grpDen2.Controls.Add(Me.lblValDenSv2)
        Me.grpDen2.Controls.Add(Me.lblUntDenPv2)
        Me.grpDen2.Controls.Add(Me.btnDenSv2)
        Me.grpDen2.Controls.Add(Me.lblUntDenSv2)
        Me.grpDen2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDen2.Location = New System.Drawing.Point(0, 332)
        Me.grpDen2.Name = "grpDen2"
        Me.grpDen2.Size = New System.Drawing.Size(996, 328)
        Me.grpDen2.TabIndex = 1
        Me.grpDen2.TabStop = False
        Me.grpDen2.Text = "XXXXXXXXXX"
        '
        'rdoDenOff2
        '
        Me.rdoDenOff2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOff2.BackColor = System.Drawing.SystemColors.Control
        Me.rdoDenOff2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOff2.Location = New System.Drawing.Point(224, 16)
        Me.rdoDenOff2.Name = "rdoDenOff2"
        Me.rdoDenOff2.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOff2.TabIndex = 6
        Me.rdoDenOff2.Text = "XXX"
        Me.rdoDenOff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOff2.UseVisualStyleBackColor = True
        '
        'rdoDenOn2
        '
        Me.rdoDenOn2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOn2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOn2.Location = New System.Drawing.Point(288, 16)
        Me.rdoDenOn2.Name = "rdoDenOn2"
        Me.rdoDenOn2.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOn2.TabIndex = 7
        Me.rdoDenOn2.Text = "XXX"
        Me.rdoDenOn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOn2.UseVisualStyleBackColor = True
        '
        'chtDen2
        '
        Me.chtDen2.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtDen2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtDen2.Location = New System.Drawing.Point(8, 56)
        Me.chtDen2.Name = "chtDen2"
        Me.chtDen2.Size = New System.Drawing.Size(984, 268)
        Me.chtDen2.TabIndex = 9
        '
        'lblDenPv2
        '
        Me.lblDenPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenPv2.Location = New System.Drawing.Point(8, 14)
        Me.lblDenPv2.Name = "lblDenPv2"
        Me.lblDenPv2.Size = New System.Drawing.Size(112, 16)
        Me.lblDenPv2.TabIndex = 0
        Me.lblDenPv2.Text = "XXXXXXXXXX"
        Me.lblDenPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDenSv2
        '
        Me.lblDenSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenSv2.Location = New System.Drawing.Point(8, 34)
        Me.lblDenSv2.Name = "lblDenSv2"
        Me.lblDenSv2.Size = New System.Drawing.Size(112, 16)
        Me.lblDenSv2.TabIndex = 3
        Me.lblDenSv2.Text = "XXXXXXXXXX"
        Me.lblDenSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValDenPv2
        '
        Me.lblValDenPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValDenPv2.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValDenPv2.Location = New System.Drawing.Point(128, 14)
        Me.lblValDenPv2.Name = "lblValDenPv2"
        Me.lblValDenPv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValDenPv2.TabIndex = 1
        Me.lblValDenPv2.Text = "99.9"
        Me.lblValDenPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValDenSv2
        '
        Me.lblValDenSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValDenSv2.ForeColor = System.Drawing.Color.Orange
        Me.lblValDenSv2.Location = New System.Drawing.Point(128, 34)
        Me.lblValDenSv2.Name = "lblValDenSv2"
        Me.lblValDenSv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValDenSv2.TabIndex = 4
        Me.lblValDenSv2.Text = "99.9"
        Me.lblValDenSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntDenPv2
        '
        Me.lblUntDenPv2.AutoSize = True
        Me.lblUntDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntDenPv2.Location = New System.Drawing.Point(192, 16)
        Me.lblUntDenPv2.Name = "lblUntDenPv2"
        Me.lblUntDenPv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntDenPv2.TabIndex = 2
        Me.lblUntDenPv2.Text = "X"
        '
        'btnDenSv2
        '
        Me.btnDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenSv2.Location = New System.Drawing.Point(360, 16)
        Me.btnDenSv2.Name = "btnDenSv2"
        Me.btnDenSv2.Size = New System.Drawing.Size(88, 32)
        Me.btnDenSv2.TabIndex = 8
        Me.btnDenSv2.Text = "XXXXX"
        Me.btnDenSv2.UseVisualStyleBackColor = True
        '
        'lblUntDenSv2
        '
        Me.lblUntDenSv2.AutoSize = True
        Me.lblUntDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntDenSv2.Location = New System.Drawing.Point(192, 36)
        Me.lblUntDenSv2.Name = "lblUntDenSv2"
        Me.lblUntDenSv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntDenSv2.TabIndex = 5
        Me.lblUntDenSv2.Text = "X"
        '
        'grpDen1
        '
        Me.grpDen1.BackColor = System.Drawing.SystemColors.Control
        Me.grpDen1.Controls.Add(Me.rdoDenOff1)
        Me.grpDen1.Controls.Add(Me.rdoDenOn1)
        Me.grpDen1.Controls.Add(Me.chtDen1)
        Me.grpDen1.Controls.Add(Me.lblDenPv1)
        Me.grpDen1.Controls.Add(Me.lblDenSv1)
        Me.grpDen1.Controls.Add(Me.lblValDenPv1)
        Me.grpDen1.Controls.Add(Me.lblValDenSv1)
        Me.grpDen1.Controls.Add(Me.lblUntDenPv1)
        Me.grpDen1.Controls.Add(Me.btnDenSv1)
        Me.grpDen1.Controls.Add(Me.lblUntDenSv1)
        Me.grpDen1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDen1.Location = New System.Drawing.Point(0, 0)
        Me.grpDen1.Name = "grpDen1"
        Me.grpDen1.Size = New System.Drawing.Size(996, 328)
        Me.grpDen1.TabIndex = 0
        Me.grpDen1.TabStop = False
        Me.grpDen1.Text = "XXXXXXXXXX"
        '
        'rdoDenOff1
        '
        Me.rdoDenOff1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOff1.BackColor = System.Drawing.SystemColors.Control
        Me.rdoDenOff1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOff1.Location = New System.Drawing.Point(224, 16)
        Me.rdoDenOff1.Name = "rdoDenOff1"
        Me.rdoDenOff1.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOff1.TabIndex = 6
        Me.rdoDenOff1.Text = "XXX"
        Me.rdoDenOff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOff1.UseVisualStyleBackColor = True
        '
        'rdoDenOn1
        '
        Me.rdoDenOn1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOn1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOn1.Location = New System.Drawing.Point(288, 16)
        Me.rdoDenOn1.Name = "rdoDenOn1"
        Me.rdoDenOn1.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOn1.TabIndex = 7
        Me.rdoDenOn1.Text = "XXX"
        Me.rdoDenOn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOn1.UseVisualStyleBackColor = True
        '
        'chtDen1
        '
        Me.chtDen1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtDen1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtDen1.Location = New System.Drawing.Point(8, 56)
        Me.chtDen1.Name = "chtDen1"
        Me.chtDen1.Size = New System.Drawing.Size(984, 268)
        Me.chtDen1.TabIndex = 9
        '
        'lblDenPv1
        '
        Me.lblDenPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenPv1.Location = New System.Drawing.Point(8, 14)
        Me.lblDenPv1.Name = "lblDenPv1"
        Me.lblDenPv1.Size = New System.Drawing.Size(112, 16)
        Me.lblDenPv1.TabIndex = 0
        Me.lblDenPv1.Text = "XXXXXXXXXX"
        Me.lblDenPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDenSv1
        '
        Me.lblDenSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenSv1.Location = New System.Drawing.Point(8, 34)
        Me.lblDenSv1.Name = "lblDenSv1"
        Me.lblDenSv1.Size = New System.Drawing.Size(112, 16)
        Me.lblDenSv1.TabIndex = 3
        Me.lblDenSv1.Text = "XXXXXXXXXX"
        Me.lblDenSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValDenPv1
        '
        Me.lblValDenPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValDenPv1.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValDenPv1.Location = New System.Drawing.Point(128, 14)
        Me.lblValDenPv1.Name = "lblValDenPv1"
        Me.lblValDenPv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValDenPv1.TabIndex = 1
        Me.lblValDenPv1.Text = "99.9"
        Me.lblValDenPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValDenSv1
        '
        Me.lblValDenSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValDenSv1.ForeColor = System.Drawing.Color.Orange
        Me.lblValDenSv1.Location = New System.Drawing.Point(128, 34)
        Me.lblValDenSv1.Name = "lblValDenSv1"
        Me.lblValDenSv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValDenSv1.TabIndex = 4
        Me.lblValDenSv1.Text = "99.9"
        Me.lblValDenSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntDenPv1
        '
        Me.lblUntDenPv1.AutoSize = True
        Me.lblUntDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntDenPv1.Location = New System.Drawing.Point(192, 16)
        Me.lblUntDenPv1.Name = "lblUntDenPv1"
        Me.lblUntDenPv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntDenPv1.TabIndex = 2
        Me.lblUntDenPv1.Text = "X"
        '
        'btnDenSv1
        '
        Me.btnDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenSv1.Location = New System.Drawing.Point(360, 16)
        Me.btnDenSv1.Name = "btnDenSv1"
        Me.btnDenSv1.Size = New System.Drawing.Size(88, 32)
        Me.btnDenSv1.TabIndex = 8
        Me.btnDenSv1.Text = "XXXXX"
        Me.btnDenSv1.UseVisualStyleBackColor = True
        '
        'lblUntDenSv1
        '
        Me.lblUntDenSv1.AutoSize = True
        Me.lblUntDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntDenSv1.Location = New System.Drawing.Point(192, 36)
        Me.lblUntDenSv1.Name = "lblUntDenSv1"
        Me.lblUntDenSv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntDenSv1.TabIndex = 5
        Me.lblUntDenSv1.Text = "X"
        '
        'tabBoth
        '
        Me.tabBoth.BackColor = System.Drawing.SystemColors.Control
        Me.tabBoth.Controls.Add(Me.chkAutoScroll)
        Me.tabBoth.Controls.Add(Me.grpThrScale)
        Me.tabBoth.Controls.Add(Me.grpDenScale)
        Me.tabBoth.Controls.Add(Me.grp8)
        Me.tabBoth.Controls.Add(Me.grp7)
        Me.tabBoth.Controls.Add(Me.grp6)
        Me.tabBoth.Controls.Add(Me.grp5)
        Me.tabBoth.Controls.Add(Me.grp4)
        Me.tabBoth.Controls.Add(Me.grp3)
        Me.tabBoth.Controls.Add(Me.grp2)
        Me.tabBoth.Controls.Add(Me.grp1)
        Me.tabBoth.Controls.Add(Me.chtBoth)
        Me.tabBoth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabBoth.Location = New System.Drawing.Point(4, 21)
        Me.tabBoth.Name = "tabBoth"
        Me.tabBoth.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBoth.Size = New System.Drawing.Size(1000, 663)
        Me.tabBoth.TabIndex = 2
        Me.tabBoth.Text = "XXXXX"
        '
        'chkAutoScroll
        '
        Me.chkAutoScroll.AutoSize = True
        Me.chkAutoScroll.Checked = True
        Me.chkAutoScroll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScroll.Location = New System.Drawing.Point(445, 128)
        Me.chkAutoScroll.Name = "chkAutoScroll"
        Me.chkAutoScroll.Size = New System.Drawing.Size(181, 20)
        Me.chkAutoScroll.TabIndex = 8
        Me.chkAutoScroll.Text = "XXXXXXXXXXXXXX"
        Me.chkAutoScroll.UseVisualStyleBackColor = True
        '
        'grpThrScale
        '
        Me.grpThrScale.Controls.Add(Me.txtThrMinScale)
        Me.grpThrScale.Controls.Add(Me.txtThrMaxScale)
        Me.grpThrScale.Controls.Add(Me.btnThrScale)
        Me.grpThrScale.Controls.Add(Me.rdoThrAutoScale)
        Me.grpThrScale.Controls.Add(Me.lblThrMinScale)
        Me.grpThrScale.Controls.Add(Me.lblThrMaxScale)
        Me.grpThrScale.Controls.Add(Me.rdoThrManuScale)
        Me.grpThrScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThrScale.Location = New System.Drawing.Point(664, 0)
        Me.grpThrScale.Name = "grpThrScale"
        Me.grpThrScale.Size = New System.Drawing.Size(164, 172)
        Me.grpThrScale.TabIndex = 9
        Me.grpThrScale.TabStop = False
        Me.grpThrScale.Text = "XXXXXXXXXX"
        '
        'txtThrMinScale
        '
        Me.txtThrMinScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtThrMinScale.Location = New System.Drawing.Point(96, 104)
        Me.txtThrMinScale.MaxLength = 6
        Me.txtThrMinScale.Name = "txtThrMinScale"
        Me.txtThrMinScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46), Global.Microsoft.VisualBasic.ChrW(45)}
        Me.txtThrMinScale.Size = New System.Drawing.Size(60, 23)
        Me.txtThrMinScale.TabIndex = 5
        Me.txtThrMinScale.Text = "-999.9"
        Me.txtThrMinScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtThrMaxScale
        '
        Me.txtThrMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtThrMaxScale.Location = New System.Drawing.Point(96, 80)
        Me.txtThrMaxScale.MaxLength = 6
        Me.txtThrMaxScale.Name = "txtThrMaxScale"
        Me.txtThrMaxScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46), Global.Microsoft.VisualBasic.ChrW(45)}
        Me.txtThrMaxScale.Size = New System.Drawing.Size(60, 23)
        Me.txtThrMaxScale.TabIndex = 3
        Me.txtThrMaxScale.Text = "-999.9"
        Me.txtThrMaxScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnThrScale
        '
        Me.btnThrScale.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrScale.Location = New System.Drawing.Point(96, 132)
        Me.btnThrScale.Name = "btnThrScale"
        Me.btnThrScale.Size = New System.Drawing.Size(60, 28)
        Me.btnThrScale.TabIndex = 6
        Me.btnThrScale.Text = "XXXXXX"
        Me.btnThrScale.UseVisualStyleBackColor = True
        '
        'rdoThrAutoScale
        '
        Me.rdoThrAutoScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrAutoScale.Location = New System.Drawing.Point(8, 32)
        Me.rdoThrAutoScale.Name = "rdoThrAutoScale"
        Me.rdoThrAutoScale.Size = New System.Drawing.Size(120, 19)
        Me.rdoThrAutoScale.TabIndex = 0
        Me.rdoThrAutoScale.TabStop = True
        Me.rdoThrAutoScale.Text = "XXXXXXXXXX"
        Me.rdoThrAutoScale.UseVisualStyleBackColor = True
        '
        'lblThrMinScale
        '
        Me.lblThrMinScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrMinScale.Location = New System.Drawing.Point(8, 104)
        Me.lblThrMinScale.Name = "lblThrMinScale"
        Me.lblThrMinScale.Size = New System.Drawing.Size(84, 23)
        Me.lblThrMinScale.TabIndex = 4
        Me.lblThrMinScale.Text = "XXXXXXXX"
        Me.lblThrMinScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblThrMaxScale
        '
        Me.lblThrMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrMaxScale.Location = New System.Drawing.Point(8, 80)
        Me.lblThrMaxScale.Name = "lblThrMaxScale"
        Me.lblThrMaxScale.Size = New System.Drawing.Size(84, 23)
        Me.lblThrMaxScale.TabIndex = 2
        Me.lblThrMaxScale.Text = "XXXXXXXX"
        Me.lblThrMaxScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoThrManuScale
        '
        Me.rdoThrManuScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrManuScale.Location = New System.Drawing.Point(8, 56)
        Me.rdoThrManuScale.Name = "rdoThrManuScale"
        Me.rdoThrManuScale.Size = New System.Drawing.Size(120, 19)
        Me.rdoThrManuScale.TabIndex = 1
        Me.rdoThrManuScale.TabStop = True
        Me.rdoThrManuScale.Text = "XXXXXXXXXX"
        Me.rdoThrManuScale.UseVisualStyleBackColor = True
        '
        'grpDenScale
        '
        Me.grpDenScale.Controls.Add(Me.txtDenMinScale)
        Me.grpDenScale.Controls.Add(Me.txtDenMaxScale)
        Me.grpDenScale.Controls.Add(Me.btnDenScale)
        Me.grpDenScale.Controls.Add(Me.lblDenMinScale)
        Me.grpDenScale.Controls.Add(Me.rdoDenAutoScale)
        Me.grpDenScale.Controls.Add(Me.rdoDenManuScale)
        Me.grpDenScale.Controls.Add(Me.lblDenMaxScale)
        Me.grpDenScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDenScale.Location = New System.Drawing.Point(832, 0)
        Me.grpDenScale.Name = "grpDenScale"
        Me.grpDenScale.Size = New System.Drawing.Size(164, 172)
        Me.grpDenScale.TabIndex = 10
        Me.grpDenScale.TabStop = False
        Me.grpDenScale.Text = "XXXXXXXXXX"
        '
        'txtDenMinScale
        '
        Me.txtDenMinScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenMinScale.Location = New System.Drawing.Point(96, 104)
        Me.txtDenMinScale.MaxLength = 5
        Me.txtDenMinScale.Name = "txtDenMinScale"
        Me.txtDenMinScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46)}
        Me.txtDenMinScale.Size = New System.Drawing.Size(60, 23)
        Me.txtDenMinScale.TabIndex = 5
        Me.txtDenMinScale.Text = "999.9"
        Me.txtDenMinScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDenMaxScale
        '
        Me.txtDenMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenMaxScale.Location = New System.Drawing.Point(96, 80)
        Me.txtDenMaxScale.MaxLength = 5
        Me.txtDenMaxScale.Name = "txtDenMaxScale"
        Me.txtDenMaxScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46)}
        Me.txtDenMaxScale.Size = New System.Drawing.Size(60, 23)
        Me.txtDenMaxScale.TabIndex = 3
        Me.txtDenMaxScale.Text = "999.9"
        Me.txtDenMaxScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDenScale
        '
        Me.btnDenScale.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenScale.Location = New System.Drawing.Point(96, 132)
        Me.btnDenScale.Name = "btnDenScale"
        Me.btnDenScale.Size = New System.Drawing.Size(60, 28)
        Me.btnDenScale.TabIndex = 6
        Me.btnDenScale.Text = "XXXXXX"
        Me.btnDenScale.UseVisualStyleBackColor = True
        '
        'lblDenMinScale
        '
        Me.lblDenMinScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenMinScale.Location = New System.Drawing.Point(8, 104)
        Me.lblDenMinScale.Name = "lblDenMinScale"
        Me.lblDenMinScale.Size = New System.Drawing.Size(84, 23)
        Me.lblDenMinScale.TabIndex = 4
        Me.lblDenMinScale.Text = "XXXXXXXX"
        Me.lblDenMinScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoDenAutoScale
        '
        Me.rdoDenAutoScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenAutoScale.Location = New System.Drawing.Point(8, 32)
        Me.rdoDenAutoScale.Name = "rdoDenAutoScale"
        Me.rdoDenAutoScale.Size = New System.Drawing.Size(120, 19)
        Me.rdoDenAutoScale.TabIndex = 0
        Me.rdoDenAutoScale.TabStop = True
        Me.rdoDenAutoScale.Text = "XXXXXXXXXX"
        Me.rdoDenAutoScale.UseVisualStyleBackColor = True
        '
        'rdoDenManuScale
        '
        Me.rdoDenManuScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenManuScale.Location = New System.Drawing.Point(8, 56)
        Me.rdoDenManuScale.Name = "rdoDenManuScale"
        Me.rdoDenManuScale.Size = New System.Drawing.Size(120, 19)
        Me.rdoDenManuScale.TabIndex = 1
        Me.rdoDenManuScale.TabStop = True
        Me.rdoDenManuScale.Text = "XXXXXXXXXX"
        Me.rdoDenManuScale.UseVisualStyleBackColor = True
        '
        'lblDenMaxScale
        '
        Me.lblDenMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenMaxScale.Location = New System.Drawing.Point(8, 80)
        Me.lblDenMaxScale.Name = "lblDenMaxScale"
        Me.lblDenMaxScale.Size = New System.Drawing.Size(84, 23)
        Me.lblDenMaxScale.TabIndex = 2
        Me.lblDenMaxScale.Text = "XXXXXXXX"
        Me.lblDenMaxScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grp8
        '
        Me.grp8.Controls.Add(Me.chkDen2Visible)
        Me.grp8.Controls.Add(Me.lblPv8)
        Me.grp8.Controls.Add(Me.lblSv8)
        Me.grp8.Controls.Add(Me.lblValPv8)
        Me.grp8.Controls.Add(Me.lblValSv8)
        Me.grp8.Controls.Add(Me.lblUntPv8)
        Me.grp8.Controls.Add(Me.lblUntSv8)
        Me.grp8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp8.Location = New System.Drawing.Point(440, 60)
        Me.grp8.Name = "grp8"
        Me.grp8.Size = New System.Drawing.Size(216, 56)
        Me.grp8.TabIndex = 7
        Me.grp8.TabStop = False
        Me.grp8.Text = "XXXXXXXXXX"
        '
        'chkDen2Visible
        '
        Me.chkDen2Visible.AutoSize = True
        Me.chkDen2Visible.Checked = True
        Me.chkDen2Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDen2Visible.Location = New System.Drawing.Point(5, 16)
        Me.chkDen2Visible.Name = "chkDen2Visible"
        Me.chkDen2Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkDen2Visible.TabIndex = 0
        Me.chkDen2Visible.UseVisualStyleBackColor = True
        Me.chkDen2Visible.Visible = False
        '
        'lblPv8
        '
        Me.lblPv8.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv8.Location = New System.Drawing.Point(8, 14)
        Me.lblPv8.Name = "lblPv8"
        Me.lblPv8.Size = New System.Drawing.Size(112, 16)
        Me.lblPv8.TabIndex = 1
        Me.lblPv8.Text = "XXXXXXXXXX"
        Me.lblPv8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv8
        '
        Me.lblSv8.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv8.Location = New System.Drawing.Point(8, 34)
        Me.lblSv8.Name = "lblSv8"
        Me.lblSv8.Size = New System.Drawing.Size(112, 16)
        Me.lblSv8.TabIndex = 4
        Me.lblSv8.Text = "XXXXXXXXXX"
        Me.lblSv8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv8
        '
        Me.lblValPv8.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv8.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValPv8.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv8.Name = "lblValPv8"
        Me.lblValPv8.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv8.TabIndex = 2
        Me.lblValPv8.Text = "99.9"
        Me.lblValPv8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv8
        '
        Me.lblValSv8.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv8.ForeColor = System.Drawing.Color.Orange
        Me.lblValSv8.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv8.Name = "lblValSv8"
        Me.lblValSv8.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv8.TabIndex = 5
        Me.lblValSv8.Text = "99.9"
        Me.lblValSv8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv8
        '
        Me.lblUntPv8.AutoSize = True
        Me.lblUntPv8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv8.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv8.Name = "lblUntPv8"
        Me.lblUntPv8.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv8.TabIndex = 3
        Me.lblUntPv8.Text = "X"
        '
        'lblUntSv8
        '
        Me.lblUntSv8.AutoSize = True
        Me.lblUntSv8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv8.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv8.Name = "lblUntSv8"
        Me.lblUntSv8.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv8.TabIndex = 6
        Me.lblUntSv8.Text = "X"
        '
        'grp7
        '
        Me.grp7.Controls.Add(Me.chkDen1Visible)
        Me.grp7.Controls.Add(Me.lblPv7)
        Me.grp7.Controls.Add(Me.lblSv7)
        Me.grp7.Controls.Add(Me.lblValPv7)
        Me.grp7.Controls.Add(Me.lblValSv7)
        Me.grp7.Controls.Add(Me.lblUntPv7)
        Me.grp7.Controls.Add(Me.lblUntSv7)
        Me.grp7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp7.Location = New System.Drawing.Point(440, 0)
        Me.grp7.Name = "grp7"
        Me.grp7.Size = New System.Drawing.Size(216, 56)
        Me.grp7.TabIndex = 6
        Me.grp7.TabStop = False
        Me.grp7.Text = "XXXXXXXXXX"
        '
        'chkDen1Visible
        '
        Me.chkDen1Visible.AutoSize = True
        Me.chkDen1Visible.Checked = True
        Me.chkDen1Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDen1Visible.Location = New System.Drawing.Point(5, 16)
        Me.chkDen1Visible.Name = "chkDen1Visible"
        Me.chkDen1Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkDen1Visible.TabIndex = 0
        Me.chkDen1Visible.UseVisualStyleBackColor = True
        Me.chkDen1Visible.Visible = False
        '
        'lblPv7
        '
        Me.lblPv7.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv7.Location = New System.Drawing.Point(8, 14)
        Me.lblPv7.Name = "lblPv7"
        Me.lblPv7.Size = New System.Drawing.Size(112, 16)
        Me.lblPv7.TabIndex = 1
        Me.lblPv7.Text = "XXXXXXXXXX"
        Me.lblPv7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv7
        '
        Me.lblSv7.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv7.Location = New System.Drawing.Point(8, 34)
        Me.lblSv7.Name = "lblSv7"
        Me.lblSv7.Size = New System.Drawing.Size(112, 16)
        Me.lblSv7.TabIndex = 4
        Me.lblSv7.Text = "XXXXXXXXXX"
        Me.lblSv7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv7
        '
        Me.lblValPv7.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv7.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValPv7.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv7.Name = "lblValPv7"
        Me.lblValPv7.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv7.TabIndex = 2
        Me.lblValPv7.Text = "99.9"
        Me.lblValPv7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv7
        '
        Me.lblValSv7.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv7.ForeColor = System.Drawing.Color.Orange
        Me.lblValSv7.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv7.Name = "lblValSv7"
        Me.lblValSv7.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv7.TabIndex = 5
        Me.lblValSv7.Text = "99.9"
        Me.lblValSv7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv7
        '
        Me.lblUntPv7.AutoSize = True
        Me.lblUntPv7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv7.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv7.Name = "lblUntPv7"
        Me.lblUntPv7.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv7.TabIndex = 3
        Me.lblUntPv7.Text = "X"
        '
        'lblUntSv7
        '
        Me.lblUntSv7.AutoSize = True
        Me.lblUntSv7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv7.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv7.Name = "lblUntSv7"
        Me.lblUntSv7.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv7.TabIndex = 6
        Me.lblUntSv7.Text = "X"
        '
        'grp6
        '
        Me.grp6.Controls.Add(Me.chkThr6Visible)
        Me.grp6.Controls.Add(Me.lblPv6)
        Me.grp6.Controls.Add(Me.lblSv6)
        Me.grp6.Controls.Add(Me.lblValPv6)
        Me.grp6.Controls.Add(Me.lblValSv6)
        Me.grp6.Controls.Add(Me.lblUntPv6)
        Me.grp6.Controls.Add(Me.lblUntSv6)
        Me.grp6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp6.Location = New System.Drawing.Point(220, 120)
        Me.grp6.Name = "grp6"
        Me.grp6.Size = New System.Drawing.Size(216, 56)
        Me.grp6.TabIndex = 5
        Me.grp6.TabStop = False
        Me.grp6.Text = "XXXXXXXXXX"
        '
        'chkThr6Visible
        '
        Me.chkThr6Visible.AutoSize = True
        Me.chkThr6Visible.Checked = True
        Me.chkThr6Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr6Visible.Location = New System.Drawing.Point(5, 16)
        Me.chkThr6Visible.Name = "chkThr6Visible"
        Me.chkThr6Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr6Visible.TabIndex = 0
        Me.chkThr6Visible.UseVisualStyleBackColor = True
        Me.chkThr6Visible.Visible = False
        '
        'lblPv6
        '
        Me.lblPv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv6.Location = New System.Drawing.Point(8, 14)
        Me.lblPv6.Name = "lblPv6"
        Me.lblPv6.Size = New System.Drawing.Size(112, 16)
        Me.lblPv6.TabIndex = 1
        Me.lblPv6.Text = "XXXXXXXXXX"
        Me.lblPv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv6
        '
        Me.lblSv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv6.Location = New System.Drawing.Point(8, 34)
        Me.lblSv6.Name = "lblSv6"
        Me.lblSv6.Size = New System.Drawing.Size(112, 16)
        Me.lblSv6.TabIndex = 4
        Me.lblSv6.Text = "XXXXXXXXXX"
        Me.lblSv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv6
        '
        Me.lblValPv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv6.ForeColor = System.Drawing.Color.Red
        Me.lblValPv6.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv6.Name = "lblValPv6"
        Me.lblValPv6.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv6.TabIndex = 2
        Me.lblValPv6.Text = "-999.9"
        Me.lblValPv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv6
        '
        Me.lblValSv6.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv6.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv6.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv6.Name = "lblValSv6"
        Me.lblValSv6.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv6.TabIndex = 5
        Me.lblValSv6.Text = "-999.9"
        Me.lblValSv6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv6
        '
        Me.lblUntPv6.AutoSize = True
        Me.lblUntPv6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv6.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv6.Name = "lblUntPv6"
        Me.lblUntPv6.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv6.TabIndex = 3
        Me.lblUntPv6.Text = "X"
        '
        'lblUntSv6
        '
        Me.lblUntSv6.AutoSize = True
        Me.lblUntSv6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv6.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv6.Name = "lblUntSv6"
        Me.lblUntSv6.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv6.TabIndex = 6
        Me.lblUntSv6.Text = "X"
        '
        'grp5
        '
        Me.grp5.Controls.Add(Me.chkThr5Visible)
        Me.grp5.Controls.Add(Me.lblPv5)
        Me.grp5.Controls.Add(Me.lblSv5)
        Me.grp5.Controls.Add(Me.lblValPv5)
        Me.grp5.Controls.Add(Me.lblValSv5)
        Me.grp5.Controls.Add(Me.lblUntPv5)
        Me.grp5.Controls.Add(Me.lblUntSv5)
        Me.grp5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp5.Location = New System.Drawing.Point(0, 120)
        Me.grp5.Name = "grp5"
        Me.grp5.Size = New System.Drawing.Size(216, 56)
        Me.grp5.TabIndex = 4
        Me.grp5.TabStop = False
        Me.grp5.Text = "XXXXXXXXXX"
        '
        'chkThr5Visible
        '
        Me.chkThr5Visible.AutoSize = True
        Me.chkThr5Visible.Checked = True
        Me.chkThr5Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr5Visible.Location = New System.Drawing.Point(4, 16)
        Me.chkThr5Visible.Name = "chkThr5Visible"
        Me.chkThr5Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr5Visible.TabIndex = 0
        Me.chkThr5Visible.UseVisualStyleBackColor = True
        Me.chkThr5Visible.Visible = False
        '
        'lblPv5
        '
        Me.lblPv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv5.Location = New System.Drawing.Point(8, 14)
        Me.lblPv5.Name = "lblPv5"
        Me.lblPv5.Size = New System.Drawing.Size(112, 16)
        Me.lblPv5.TabIndex = 1
        Me.lblPv5.Text = "XXXXXXXXXX"
        Me.lblPv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv5
        '
        Me.lblSv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv5.Location = New System.Drawing.Point(8, 34)
        Me.lblSv5.Name = "lblSv5"
        Me.lblSv5.Size = New System.Drawing.Size(112, 16)
        Me.lblSv5.TabIndex = 4
        Me.lblSv5.Text = "XXXXXXXXXX"
        Me.lblSv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv5
        '
        Me.lblValPv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv5.ForeColor = System.Drawing.Color.Red
        Me.lblValPv5.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv5.Name = "lblValPv5"
        Me.lblValPv5.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv5.TabIndex = 2
        Me.lblValPv5.Text = "-999.9"
        Me.lblValPv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv5
        '
        Me.lblValSv5.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv5.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv5.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv5.Name = "lblValSv5"
        Me.lblValSv5.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv5.TabIndex = 5
        Me.lblValSv5.Text = "-999.9"
        Me.lblValSv5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv5
        '
        Me.lblUntPv5.AutoSize = True
        Me.lblUntPv5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv5.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv5.Name = "lblUntPv5"
        Me.lblUntPv5.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv5.TabIndex = 3
        Me.lblUntPv5.Text = "X"
        '
        'lblUntSv5
        '
        Me.lblUntSv5.AutoSize = True
        Me.lblUntSv5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv5.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv5.Name = "lblUntSv5"
        Me.lblUntSv5.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv5.TabIndex = 6
        Me.lblUntSv5.Text = "X"
        '
        'grp4
        '
        Me.grp4.Controls.Add(Me.chkThr4Visible)
        Me.grp4.Controls.Add(Me.lblPv4)
        Me.grp4.Controls.Add(Me.lblSv4)
        Me.grp4.Controls.Add(Me.lblValPv4)
        Me.grp4.Controls.Add(Me.lblValSv4)
        Me.grp4.Controls.Add(Me.lblUntPv4)
        Me.grp4.Controls.Add(Me.lblUntSv4)
        Me.grp4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp4.Location = New System.Drawing.Point(220, 60)
        Me.grp4.Name = "grp4"
        Me.grp4.Size = New System.Drawing.Size(216, 56)
        Me.grp4.TabIndex = 3
        Me.grp4.TabStop = False
        Me.grp4.Text = "XXXXXXXXXX"
        '
        'chkThr4Visible
        '
        Me.chkThr4Visible.AutoSize = True
        Me.chkThr4Visible.Checked = True
        Me.chkThr4Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr4Visible.Location = New System.Drawing.Point(5, 16)
        Me.chkThr4Visible.Name = "chkThr4Visible"
        Me.chkThr4Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr4Visible.TabIndex = 0
        Me.chkThr4Visible.UseVisualStyleBackColor = True
        Me.chkThr4Visible.Visible = False
        '
        'lblPv4
        '
        Me.lblPv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv4.Location = New System.Drawing.Point(8, 14)
        Me.lblPv4.Name = "lblPv4"
        Me.lblPv4.Size = New System.Drawing.Size(112, 16)
        Me.lblPv4.TabIndex = 1
        Me.lblPv4.Text = "XXXXXXXXXX"
        Me.lblPv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv4
        '
        Me.lblSv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv4.Location = New System.Drawing.Point(8, 34)
        Me.lblSv4.Name = "lblSv4"
        Me.lblSv4.Size = New System.Drawing.Size(112, 16)
        Me.lblSv4.TabIndex = 4
        Me.lblSv4.Text = "XXXXXXXXXX"
        Me.lblSv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv4
        '
        Me.lblValPv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv4.ForeColor = System.Drawing.Color.Red
        Me.lblValPv4.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv4.Name = "lblValPv4"
        Me.lblValPv4.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv4.TabIndex = 2
        Me.lblValPv4.Text = "-999.9"
        Me.lblValPv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv4
        '
        Me.lblValSv4.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv4.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv4.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv4.Name = "lblValSv4"
        Me.lblValSv4.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv4.TabIndex = 5
        Me.lblValSv4.Text = "-999.9"
        Me.lblValSv4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv4
        '
        Me.lblUntPv4.AutoSize = True
        Me.lblUntPv4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv4.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv4.Name = "lblUntPv4"
        Me.lblUntPv4.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv4.TabIndex = 3
        Me.lblUntPv4.Text = "X"
        '
        'lblUntSv4
        '
        Me.lblUntSv4.AutoSize = True
        Me.lblUntSv4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv4.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv4.Name = "lblUntSv4"
        Me.lblUntSv4.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv4.TabIndex = 6
        Me.lblUntSv4.Text = "X"
        '
        'grp3
        '
        Me.grp3.Controls.Add(Me.chkThr3Visible)
        Me.grp3.Controls.Add(Me.lblPv3)
        Me.grp3.Controls.Add(Me.lblSv3)
        Me.grp3.Controls.Add(Me.lblValPv3)
        Me.grp3.Controls.Add(Me.lblValSv3)
        Me.grp3.Controls.Add(Me.lblUntPv3)
        Me.grp3.Controls.Add(Me.lblUntSv3)
        Me.grp3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp3.Location = New System.Drawing.Point(0, 60)
        Me.grp3.Name = "grp3"
        Me.grp3.Size = New System.Drawing.Size(216, 56)
        Me.grp3.TabIndex = 2
        Me.grp3.TabStop = False
        Me.grp3.Text = "XXXXXXXXXX"
        '
        'chkThr3Visible
        '
        Me.chkThr3Visible.AutoSize = True
        Me.chkThr3Visible.Checked = True
        Me.chkThr3Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr3Visible.Location = New System.Drawing.Point(4, 16)
        Me.chkThr3Visible.Name = "chkThr3Visible"
        Me.chkThr3Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr3Visible.TabIndex = 0
        Me.chkThr3Visible.UseVisualStyleBackColor = True
        Me.chkThr3Visible.Visible = False
        '
        'lblPv3
        '
        Me.lblPv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv3.Location = New System.Drawing.Point(8, 14)
        Me.lblPv3.Name = "lblPv3"
        Me.lblPv3.Size = New System.Drawing.Size(112, 16)
        Me.lblPv3.TabIndex = 1
        Me.lblPv3.Text = "XXXXXXXXXX"
        Me.lblPv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv3
        '
        Me.lblSv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv3.Location = New System.Drawing.Point(8, 34)
        Me.lblSv3.Name = "lblSv3"
        Me.lblSv3.Size = New System.Drawing.Size(112, 16)
        Me.lblSv3.TabIndex = 4
        Me.lblSv3.Text = "XXXXXXXXXX"
        Me.lblSv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv3
        '
        Me.lblValPv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv3.ForeColor = System.Drawing.Color.Red
        Me.lblValPv3.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv3.Name = "lblValPv3"
        Me.lblValPv3.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv3.TabIndex = 2
        Me.lblValPv3.Text = "-999.9"
        Me.lblValPv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv3
        '
        Me.lblValSv3.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv3.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv3.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv3.Name = "lblValSv3"
        Me.lblValSv3.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv3.TabIndex = 5
        Me.lblValSv3.Text = "-999.9"
        Me.lblValSv3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv3
        '
        Me.lblUntPv3.AutoSize = True
        Me.lblUntPv3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv3.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv3.Name = "lblUntPv3"
        Me.lblUntPv3.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv3.TabIndex = 3
        Me.lblUntPv3.Text = "X"
        '
        'lblUntSv3
        '
        Me.lblUntSv3.AutoSize = True
        Me.lblUntSv3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv3.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv3.Name = "lblUntSv3"
        Me.lblUntSv3.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv3.TabIndex = 6
        Me.lblUntSv3.Text = "X"
        '
        'grp2
        '
        Me.grp2.Controls.Add(Me.chkThr2Visible)
        Me.grp2.Controls.Add(Me.lblPv2)
        Me.grp2.Controls.Add(Me.lblSv2)
        Me.grp2.Controls.Add(Me.lblValPv2)
        Me.grp2.Controls.Add(Me.lblValSv2)
        Me.grp2.Controls.Add(Me.lblUntPv2)
        Me.grp2.Controls.Add(Me.lblUntSv2)
        Me.grp2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp2.Location = New System.Drawing.Point(220, 0)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(216, 56)
        Me.grp2.TabIndex = 1
        Me.grp2.TabStop = False
        Me.grp2.Text = "XXXXXXXXXX"
        '
        'chkThr2Visible
        '
        Me.chkThr2Visible.AutoSize = True
        Me.chkThr2Visible.Checked = True
        Me.chkThr2Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr2Visible.Location = New System.Drawing.Point(5, 16)
        Me.chkThr2Visible.Name = "chkThr2Visible"
        Me.chkThr2Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr2Visible.TabIndex = 0
        Me.chkThr2Visible.UseVisualStyleBackColor = True
        Me.chkThr2Visible.Visible = False
        '
        'lblPv2
        '
        Me.lblPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv2.Location = New System.Drawing.Point(8, 14)
        Me.lblPv2.Name = "lblPv2"
        Me.lblPv2.Size = New System.Drawing.Size(112, 16)
        Me.lblPv2.TabIndex = 1
        Me.lblPv2.Text = "XXXXXXXXXX"
        Me.lblPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv2
        '
        Me.lblSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv2.Location = New System.Drawing.Point(8, 34)
        Me.lblSv2.Name = "lblSv2"
        Me.lblSv2.Size = New System.Drawing.Size(112, 16)
        Me.lblSv2.TabIndex = 4
        Me.lblSv2.Text = "XXXXXXXXXX"
        Me.lblSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv2
        '
        Me.lblValPv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv2.ForeColor = System.Drawing.Color.Red
        Me.lblValPv2.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv2.Name = "lblValPv2"
        Me.lblValPv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv2.TabIndex = 2
        Me.lblValPv2.Text = "-999.9"
        Me.lblValPv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv2
        '
        Me.lblValSv2.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv2.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv2.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv2.Name = "lblValSv2"
        Me.lblValSv2.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv2.TabIndex = 5
        Me.lblValSv2.Text = "-999.9"
        Me.lblValSv2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv2
        '
        Me.lblUntPv2.AutoSize = True
        Me.lblUntPv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv2.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv2.Name = "lblUntPv2"
        Me.lblUntPv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv2.TabIndex = 3
        Me.lblUntPv2.Text = "X"
        '
        'lblUntSv2
        '
        Me.lblUntSv2.AutoSize = True
        Me.lblUntSv2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv2.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv2.Name = "lblUntSv2"
        Me.lblUntSv2.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv2.TabIndex = 6
        Me.lblUntSv2.Text = "X"
        '
        'grp1
        '
        Me.grp1.Controls.Add(Me.chkThr1Visible)
        Me.grp1.Controls.Add(Me.lblPv1)
        Me.grp1.Controls.Add(Me.lblSv1)
        Me.grp1.Controls.Add(Me.lblValPv1)
        Me.grp1.Controls.Add(Me.lblValSv1)
        Me.grp1.Controls.Add(Me.lblUntPv1)
        Me.grp1.Controls.Add(Me.lblUntSv1)
        Me.grp1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp1.Location = New System.Drawing.Point(0, 0)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(216, 56)
        Me.grp1.TabIndex = 0
        Me.grp1.TabStop = False
        Me.grp1.Text = "XXXXXXXXXX"
        '
        'chkThr1Visible
        '
        Me.chkThr1Visible.AutoSize = True
        Me.chkThr1Visible.Checked = True
        Me.chkThr1Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThr1Visible.Location = New System.Drawing.Point(4, 16)
        Me.chkThr1Visible.Name = "chkThr1Visible"
        Me.chkThr1Visible.Size = New System.Drawing.Size(15, 14)
        Me.chkThr1Visible.TabIndex = 0
        Me.chkThr1Visible.UseVisualStyleBackColor = True
        Me.chkThr1Visible.Visible = False
        '
        'lblPv1
        '
        Me.lblPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPv1.Location = New System.Drawing.Point(8, 14)
        Me.lblPv1.Name = "lblPv1"
        Me.lblPv1.Size = New System.Drawing.Size(112, 16)
        Me.lblPv1.TabIndex = 1
        Me.lblPv1.Text = "XXXXXXXXXX"
        Me.lblPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSv1
        '
        Me.lblSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSv1.Location = New System.Drawing.Point(8, 34)
        Me.lblSv1.Name = "lblSv1"
        Me.lblSv1.Size = New System.Drawing.Size(112, 16)
        Me.lblSv1.TabIndex = 4
        Me.lblSv1.Text = "XXXXXXXXXX"
        Me.lblSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValPv1
        '
        Me.lblValPv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValPv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValPv1.ForeColor = System.Drawing.Color.Red
        Me.lblValPv1.Location = New System.Drawing.Point(128, 14)
        Me.lblValPv1.Name = "lblValPv1"
        Me.lblValPv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValPv1.TabIndex = 2
        Me.lblValPv1.Text = "-999.9"
        Me.lblValPv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValSv1
        '
        Me.lblValSv1.BackColor = System.Drawing.SystemColors.Control
        Me.lblValSv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValSv1.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblValSv1.Location = New System.Drawing.Point(128, 34)
        Me.lblValSv1.Name = "lblValSv1"
        Me.lblValSv1.Size = New System.Drawing.Size(57, 20)
        Me.lblValSv1.TabIndex = 5
        Me.lblValSv1.Text = "-999.9"
        Me.lblValSv1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUntPv1
        '
        Me.lblUntPv1.AutoSize = True
        Me.lblUntPv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntPv1.Location = New System.Drawing.Point(192, 16)
        Me.lblUntPv1.Name = "lblUntPv1"
        Me.lblUntPv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntPv1.TabIndex = 3
        Me.lblUntPv1.Text = "X"
        '
        'lblUntSv1
        '
        Me.lblUntSv1.AutoSize = True
        Me.lblUntSv1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUntSv1.Location = New System.Drawing.Point(192, 36)
        Me.lblUntSv1.Name = "lblUntSv1"
        Me.lblUntSv1.Size = New System.Drawing.Size(17, 15)
        Me.lblUntSv1.TabIndex = 6
        Me.lblUntSv1.Text = "X"
        '
        'chtBoth
        '
        Me.chtBoth.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtBoth.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtBoth.Location = New System.Drawing.Point(4, 180)
        Me.chtBoth.Name = "chtBoth"
        Me.chtBoth.Size = New System.Drawing.Size(992, 476)
        Me.chtBoth.TabIndex = 11
        '
        'tabFeed
        '
        Me.tabFeed.BackColor = System.Drawing.SystemColors.Control
        Me.tabFeed.Controls.Add(Me.grpRev)
        Me.tabFeed.Controls.Add(Me.grpCal)
        Me.tabFeed.Location = New System.Drawing.Point(4, 21)
        Me.tabFeed.Name = "tabFeed"
        Me.tabFeed.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFeed.Size = New System.Drawing.Size(1000, 663)
        Me.tabFeed.TabIndex = 3
        Me.tabFeed.Text = "XXXXX"
        '
        'grpRev
        '
        Me.grpRev.Controls.Add(Me.Panel3)
        Me.grpRev.Controls.Add(Me.lblRevMessage)
        Me.grpRev.Controls.Add(Me.grpRevision)
        Me.grpRev.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpRev.Location = New System.Drawing.Point(642, 13)
        Me.grpRev.Name = "grpRev"
        Me.grpRev.Size = New System.Drawing.Size(352, 644)
        Me.grpRev.TabIndex = 1
        Me.grpRev.TabStop = False
        Me.grpRev.Text = "XXXXXXXXXX"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.numRevision)
        Me.Panel3.Controls.Add(Me.lblRevision)
        Me.Panel3.Controls.Add(Me.btnRevWrite)
        Me.Panel3.Controls.Add(Me.btnRevRead)
        Me.Panel3.Location = New System.Drawing.Point(20, 219)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(324, 222)
        Me.Panel3.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "(-199.9 - 999.9)"
        '
        'numRevision
        '
        Me.numRevision.DecimalPlaces = 1
        Me.numRevision.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numRevision.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numRevision.Location = New System.Drawing.Point(162, 53)
        Me.numRevision.Maximum = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.numRevision.Minimum = New Decimal(New Integer() {1999, 0, 0, -2147418112})
        Me.numRevision.Name = "numRevision"
        Me.numRevision.Size = New System.Drawing.Size(120, 31)
        Me.numRevision.TabIndex = 24
        Me.numRevision.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRevision
        '
        Me.lblRevision.AutoSize = True
        Me.lblRevision.Location = New System.Drawing.Point(51, 53)
        Me.lblRevision.Name = "lblRevision"
        Me.lblRevision.Size = New System.Drawing.Size(96, 16)
        Me.lblRevision.TabIndex = 12
        Me.lblRevision.Text = "XXXXXXXX"
        '
        'btnRevWrite
        '
        Me.btnRevWrite.Location = New System.Drawing.Point(165, 168)
        Me.btnRevWrite.Name = "btnRevWrite"
        Me.btnRevWrite.Size = New System.Drawing.Size(147, 36)
        Me.btnRevWrite.TabIndex = 26
        Me.btnRevWrite.Text = "XXXX"
        Me.btnRevWrite.UseVisualStyleBackColor = True
        '
        'btnRevRead
        '
        Me.btnRevRead.Location = New System.Drawing.Point(11, 168)
        Me.btnRevRead.Name = "btnRevRead"
        Me.btnRevRead.Size = New System.Drawing.Size(146, 36)
        Me.btnRevRead.TabIndex = 25
        Me.btnRevRead.Text = "XXXX"
        Me.btnRevRead.UseVisualStyleBackColor = True
        '
        'lblRevMessage
        '
        Me.lblRevMessage.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblRevMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRevMessage.Location = New System.Drawing.Point(20, 531)
        Me.lblRevMessage.Name = "lblRevMessage"
        Me.lblRevMessage.Size = New System.Drawing.Size(324, 67)
        Me.lblRevMessage.TabIndex = 13
        Me.lblRevMessage.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblRevMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpRevision
        '
        Me.grpRevision.Controls.Add(Me.lblRevPVTitle)
        Me.grpRevision.Controls.Add(Me.lblRevSVTitle)
        Me.grpRevision.Controls.Add(Me.lblRevPV)
        Me.grpRevision.Controls.Add(Me.lblRevSV)
        Me.grpRevision.Controls.Add(Me.lblRevPVUnit)
        Me.grpRevision.Controls.Add(Me.lblRevSVUnit)
        Me.grpRevision.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpRevision.Location = New System.Drawing.Point(20, 56)
        Me.grpRevision.Name = "grpRevision"
        Me.grpRevision.Size = New System.Drawing.Size(324, 112)
        Me.grpRevision.TabIndex = 6
        Me.grpRevision.TabStop = False
        '
        'lblRevPVTitle
        '
        Me.lblRevPVTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevPVTitle.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevPVTitle.Location = New System.Drawing.Point(8, 20)
        Me.lblRevPVTitle.Name = "lblRevPVTitle"
        Me.lblRevPVTitle.Size = New System.Drawing.Size(166, 36)
        Me.lblRevPVTitle.TabIndex = 1
        Me.lblRevPVTitle.Text = "XXXXXXXXXX"
        Me.lblRevPVTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRevSVTitle
        '
        Me.lblRevSVTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblRevSVTitle.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevSVTitle.Location = New System.Drawing.Point(8, 66)
        Me.lblRevSVTitle.Name = "lblRevSVTitle"
        Me.lblRevSVTitle.Size = New System.Drawing.Size(166, 24)
        Me.lblRevSVTitle.TabIndex = 4
        Me.lblRevSVTitle.Text = "XXXXXXXXXX"
        Me.lblRevSVTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRevPV
        '
        Me.lblRevPV.BackColor = System.Drawing.Color.Black
        Me.lblRevPV.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevPV.ForeColor = System.Drawing.Color.Red
        Me.lblRevPV.Location = New System.Drawing.Point(173, 26)
        Me.lblRevPV.Name = "lblRevPV"
        Me.lblRevPV.Size = New System.Drawing.Size(93, 30)
        Me.lblRevPV.TabIndex = 2
        Me.lblRevPV.Text = "-999.9"
        Me.lblRevPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRevSV
        '
        Me.lblRevSV.BackColor = System.Drawing.Color.Black
        Me.lblRevSV.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevSV.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblRevSV.Location = New System.Drawing.Point(174, 56)
        Me.lblRevSV.Name = "lblRevSV"
        Me.lblRevSV.Size = New System.Drawing.Size(92, 35)
        Me.lblRevSV.TabIndex = 5
        Me.lblRevSV.Text = "-999.9"
        Me.lblRevSV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRevPVUnit
        '
        Me.lblRevPVUnit.AutoSize = True
        Me.lblRevPVUnit.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevPVUnit.Location = New System.Drawing.Point(272, 26)
        Me.lblRevPVUnit.Name = "lblRevPVUnit"
        Me.lblRevPVUnit.Size = New System.Drawing.Size(25, 24)
        Me.lblRevPVUnit.TabIndex = 3
        Me.lblRevPVUnit.Text = "X"
        '
        'lblRevSVUnit
        '
        Me.lblRevSVUnit.AutoSize = True
        Me.lblRevSVUnit.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevSVUnit.Location = New System.Drawing.Point(272, 66)
        Me.lblRevSVUnit.Name = "lblRevSVUnit"
        Me.lblRevSVUnit.Size = New System.Drawing.Size(25, 24)
        Me.lblRevSVUnit.TabIndex = 6
        Me.lblRevSVUnit.Text = "X"
        '
        'grpCal
        '
        Me.grpCal.Controls.Add(Me.lblCabSubMes2)
        Me.grpCal.Controls.Add(Me.lblCabSubMes1)
        Me.grpCal.Controls.Add(Me.lblSaveHead)
        Me.grpCal.Controls.Add(Me.btnCancel)
        Me.grpCal.Controls.Add(Me.btnResRead)
        Me.grpCal.Controls.Add(Me.btnStart)
        Me.grpCal.Controls.Add(Me.lblResHead)
        Me.grpCal.Controls.Add(Me.btnResSave)
        Me.grpCal.Controls.Add(Me.btnResWrite)
        Me.grpCal.Controls.Add(Me.btnResRestore)
        Me.grpCal.Controls.Add(Me.grdResult)
        Me.grpCal.Controls.Add(Me.Panel1)
        Me.grpCal.Controls.Add(Me.grdSave)
        Me.grpCal.Controls.Add(Me.Panel4)
        Me.grpCal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpCal.Location = New System.Drawing.Point(10, 13)
        Me.grpCal.Name = "grpCal"
        Me.grpCal.Size = New System.Drawing.Size(626, 644)
        Me.grpCal.TabIndex = 0
        Me.grpCal.TabStop = False
        Me.grpCal.Text = "XXXXXXXXXXX"
        '
        'lblCabSubMes2
        '
        Me.lblCabSubMes2.BackColor = System.Drawing.Color.White
        Me.lblCabSubMes2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCabSubMes2.Location = New System.Drawing.Point(21, 127)
        Me.lblCabSubMes2.Name = "lblCabSubMes2"
        Me.lblCabSubMes2.Size = New System.Drawing.Size(578, 40)
        Me.lblCabSubMes2.TabIndex = 16
        Me.lblCabSubMes2.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX" & _
    "XXX"
        Me.lblCabSubMes2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCabSubMes1
        '
        Me.lblCabSubMes1.BackColor = System.Drawing.Color.White
        Me.lblCabSubMes1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCabSubMes1.Location = New System.Drawing.Point(21, 79)
        Me.lblCabSubMes1.Name = "lblCabSubMes1"
        Me.lblCabSubMes1.Size = New System.Drawing.Size(578, 48)
        Me.lblCabSubMes1.TabIndex = 14
        Me.lblCabSubMes1.Text = "XXXXXXXXXXXX" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "XXXXXXXXXXXXXX"
        Me.lblCabSubMes1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSaveHead
        '
        Me.lblSaveHead.AutoSize = True
        Me.lblSaveHead.Location = New System.Drawing.Point(32, 477)
        Me.lblSaveHead.Name = "lblSaveHead"
        Me.lblSaveHead.Size = New System.Drawing.Size(52, 16)
        Me.lblSaveHead.TabIndex = 13
        Me.lblSaveHead.Text = "XXXX"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(141, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(114, 37)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "XXXXXX"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnResRead
        '
        Me.btnResRead.Location = New System.Drawing.Point(300, 176)
        Me.btnResRead.Name = "btnResRead"
        Me.btnResRead.Size = New System.Drawing.Size(143, 37)
        Me.btnResRead.TabIndex = 18
        Me.btnResRead.Text = "XXXX"
        Me.btnResRead.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(21, 176)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(114, 37)
        Me.btnStart.TabIndex = 16
        Me.btnStart.Text = "XXXXXX"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'lblResHead
        '
        Me.lblResHead.AutoSize = True
        Me.lblResHead.Location = New System.Drawing.Point(337, 237)
        Me.lblResHead.Name = "lblResHead"
        Me.lblResHead.Size = New System.Drawing.Size(52, 16)
        Me.lblResHead.TabIndex = 11
        Me.lblResHead.Text = "XXXX"
        '
        'btnResSave
        '
        Me.btnResSave.Location = New System.Drawing.Point(449, 467)
        Me.btnResSave.Name = "btnResSave"
        Me.btnResSave.Size = New System.Drawing.Size(143, 37)
        Me.btnResSave.TabIndex = 22
        Me.btnResSave.Text = "XXXX"
        Me.btnResSave.UseVisualStyleBackColor = True
        '
        'btnResWrite
        '
        Me.btnResWrite.Location = New System.Drawing.Point(449, 176)
        Me.btnResWrite.Name = "btnResWrite"
        Me.btnResWrite.Size = New System.Drawing.Size(143, 37)
        Me.btnResWrite.TabIndex = 19
        Me.btnResWrite.Text = "XXXX"
        Me.btnResWrite.UseVisualStyleBackColor = True
        '
        'btnResRestore
        '
        Me.btnResRestore.Location = New System.Drawing.Point(300, 467)
        Me.btnResRestore.Name = "btnResRestore"
        Me.btnResRestore.Size = New System.Drawing.Size(143, 37)
        Me.btnResRestore.TabIndex = 21
        Me.btnResRestore.Text = "XXXX"
        Me.btnResRestore.UseVisualStyleBackColor = True
        '
        'grdResult
        '
        Me.grdResult.AllowUserToAddRows = False
        Me.grdResult.AllowUserToDeleteRows = False
        Me.grdResult.AllowUserToResizeColumns = False
        Me.grdResult.AllowUserToResizeRows = False
        Me.grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdResult.ColumnHeadersVisible = False
        Me.grdResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colData, Me.colResult})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResult.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdResult.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.grdResult.Location = New System.Drawing.Point(340, 285)
        Me.grdResult.MultiSelect = False
        Me.grdResult.Name = "grdResult"
        Me.grdResult.RowHeadersVisible = False
        Me.grdResult.RowTemplate.Height = 21
        Me.grdResult.Size = New System.Drawing.Size(267, 66)
        Me.grdResult.TabIndex = 20
        '
        'colData
        '
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.colData.DefaultCellStyle = DataGridViewCellStyle1
        Me.colData.HeaderText = "colData"
        Me.colData.Name = "colData"
        '
        'colResult
        '
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.colResult.DefaultCellStyle = DataGridViewCellStyle2
        Me.colResult.HeaderText = "ColReslt"
        Me.colResult.Name = "colResult"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblStsHead)
        Me.Panel1.Controls.Add(Me.lblTime)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(21, 219)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(302, 222)
        Me.Panel1.TabIndex = 2
        '
        'lblStsHead
        '
        Me.lblStsHead.AutoSize = True
        Me.lblStsHead.Location = New System.Drawing.Point(10, 17)
        Me.lblStsHead.Name = "lblStsHead"
        Me.lblStsHead.Size = New System.Drawing.Size(52, 16)
        Me.lblStsHead.TabIndex = 8
        Me.lblStsHead.Text = "XXXX"
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTime.Location = New System.Drawing.Point(15, 143)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(257, 45)
        Me.lblTime.TabIndex = 5
        Me.lblTime.Text = "00：00：00"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lampRun)
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Location = New System.Drawing.Point(15, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(257, 81)
        Me.Panel2.TabIndex = 4
        '
        'lampRun
        '
        Me.lampRun.BorderRatio = 0.1R
        Me.lampRun.CaptionText = ""
        Me.lampRun.Location = New System.Drawing.Point(37, 20)
        Me.lampRun.Name = "lampRun"
        Me.lampRun.Size = New System.Drawing.Size(40, 40)
        Me.lampRun.TabIndex = 5
        Me.lampRun.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(92, 17)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(146, 46)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "XXXXXX"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdSave
        '
        Me.grdSave.AllowUserToAddRows = False
        Me.grdSave.AllowUserToDeleteRows = False
        Me.grdSave.AllowUserToResizeColumns = False
        Me.grdSave.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSave.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSave.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDatetime, Me.colName, Me.ColP, Me.colI, Me.colD})
        Me.grdSave.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.grdSave.Location = New System.Drawing.Point(21, 510)
        Me.grdSave.MultiSelect = False
        Me.grdSave.Name = "grdSave"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSave.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdSave.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSave.RowTemplate.Height = 21
        Me.grdSave.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdSave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSave.Size = New System.Drawing.Size(586, 89)
        Me.grdSave.TabIndex = 23
        '
        'colDatetime
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDatetime.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDatetime.HeaderText = "XXXX"
        Me.colDatetime.Name = "colDatetime"
        Me.colDatetime.ReadOnly = True
        '
        'colName
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colName.DefaultCellStyle = DataGridViewCellStyle6
        Me.colName.HeaderText = "XXXX"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'ColP
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColP.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColP.HeaderText = "XX"
        Me.ColP.Name = "ColP"
        Me.ColP.ReadOnly = True
        '
        'colI
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colI.DefaultCellStyle = DataGridViewCellStyle8
        Me.colI.HeaderText = "XX"
        Me.colI.Name = "colI"
        Me.colI.ReadOnly = True
        '
        'colD
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colD.DefaultCellStyle = DataGridViewCellStyle9
        Me.colD.HeaderText = "XX"
        Me.colD.Name = "colD"
        Me.colD.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblCabMessage)
        Me.Panel4.Location = New System.Drawing.Point(17, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(586, 142)
        Me.Panel4.TabIndex = 17
        '
        'lblCabMessage
        '
        Me.lblCabMessage.BackColor = System.Drawing.Color.White
        Me.lblCabMessage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCabMessage.Location = New System.Drawing.Point(3, 0)
        Me.lblCabMessage.Name = "lblCabMessage"
        Me.lblCabMessage.Size = New System.Drawing.Size(586, 50)
        Me.lblCabMessage.TabIndex = 0
        Me.lblCabMessage.Text = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX" & _
    "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX" & _
    "XXXXXXX"
        Me.lblCabMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSv
        '
        Me.lblSv.BackColor = System.Drawing.Color.Transparent
        Me.lblSv.Location = New System.Drawing.Point(256, 16)
        Me.lblSv.Name = "lblSv"
        Me.lblSv.Size = New System.Drawing.Size(100, 16)
        Me.lblSv.TabIndex = 3
        Me.lblSv.Text = "XXXXXXX XXXXX"
        Me.lblSv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPv
        '
        Me.lblPv.BackColor = System.Drawing.Color.Transparent
        Me.lblPv.Location = New System.Drawing.Point(256, 4)
        Me.lblPv.Name = "lblPv"
        Me.lblPv.Size = New System.Drawing.Size(100, 12)
        Me.lblPv.TabIndex = 1
        Me.lblPv.Text = "XXXXXXX XXXXX"
        Me.lblPv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBlue
        '
        Me.lblBlue.BackColor = System.Drawing.Color.Blue
        Me.lblBlue.Location = New System.Drawing.Point(360, 18)
        Me.lblBlue.Name = "lblBlue"
        Me.lblBlue.Size = New System.Drawing.Size(16, 8)
        Me.lblBlue.TabIndex = 4
        '
        'lblRed
        '
        Me.lblRed.BackColor = System.Drawing.Color.Red
        Me.lblRed.Location = New System.Drawing.Point(360, 6)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(16, 8)
        Me.lblRed.TabIndex = 2
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(588, 48)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(424, 12)
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 8
        '
        'TimNow
        '
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Location = New System.Drawing.Point(360, 49)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(97, 12)
        Me.lblFrom.TabIndex = 5
        Me.lblFrom.Text = "99/99/99 99:99:99"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Location = New System.Drawing.Point(480, 49)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(97, 12)
        Me.lblTo.TabIndex = 7
        Me.lblTo.Text = "99/99/99 99:99:99"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromTo
        '
        Me.lblFromTo.AutoSize = True
        Me.lblFromTo.BackColor = System.Drawing.Color.Transparent
        Me.lblFromTo.Location = New System.Drawing.Point(464, 49)
        Me.lblFromTo.Name = "lblFromTo"
        Me.lblFromTo.Size = New System.Drawing.Size(11, 12)
        Me.lblFromTo.TabIndex = 6
        Me.lblFromTo.Text = "-"
        Me.lblFromTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSetIni
        '
        Me.btnSetIni.Location = New System.Drawing.Point(400, 4)
        Me.btnSetIni.Name = "btnSetIni"
        Me.btnSetIni.Size = New System.Drawing.Size(80, 40)
        Me.btnSetIni.TabIndex = 9
        Me.btnSetIni.Text = "XXXXXXXX"
        Me.btnSetIni.UseVisualStyleBackColor = True
        '
        'bgWorker
        '
        Me.bgWorker.WorkerReportsProgress = True
        Me.bgWorker.WorkerSupportsCancellation = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(664, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 40)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "XXXXXXX"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'bgWorker_Normal
        '
        Me.bgWorker_Normal.WorkerSupportsCancellation = True
        '
        'TimStatus
        '
        '
        'frmGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnSetIni)
        Me.Controls.Add(Me.lblFromTo)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.lblSv)
        Me.Controls.Add(Me.lblPv)
        Me.Controls.Add(Me.lblBlue)
        Me.Controls.Add(Me.lblRed)
        Me.Controls.Add(Me.tabCtrl)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnHistory)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOpen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XXXXX"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrl.ResumeLayout(False)
        Me.tabThermo.ResumeLayout(False)
        Me.grpThr1.ResumeLayout(False)
        Me.grpThr1.PerformLayout()
        CType(Me.chtThr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThr5.ResumeLayout(False)
        Me.grpThr5.PerformLayout()
        CType(Me.chtThr5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThr6.ResumeLayout(False)
        Me.grpThr6.PerformLayout()
        CType(Me.chtThr6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThr4.ResumeLayout(False)
        Me.grpThr4.PerformLayout()
        CType(Me.chtThr4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThr3.ResumeLayout(False)
        Me.grpThr3.PerformLayout()
        CType(Me.chtThr3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpThr2.ResumeLayout(False)
        Me.grpThr2.PerformLayout()
        CType(Me.chtThr2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDensi.ResumeLayout(False)
        Me.grpDen2.ResumeLayout(False)
        Me.grpDen2.PerformLayout()
        CType(Me.chtDen2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDen1.ResumeLayout(False)
        Me.grpDen1.PerformLayout()
        CType(Me.chtDen1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBoth.ResumeLayout(False)
        Me.tabBoth.PerformLayout()
        Me.grpThrScale.ResumeLayout(False)
        Me.grpThrScale.PerformLayout()
        Me.grpDenScale.ResumeLayout(False)
        Me.grpDenScale.PerformLayout()
        Me.grp8.ResumeLayout(False)
        Me.grp8.PerformLayout()
        Me.grp7.ResumeLayout(False)
        Me.grp7.PerformLayout()
        Me.grp6.ResumeLayout(False)
        Me.grp6.PerformLayout()
        Me.grp5.ResumeLayout(False)
        Me.grp5.PerformLayout()
        Me.grp4.ResumeLayout(False)
        Me.grp4.PerformLayout()
        Me.grp3.ResumeLayout(False)
        Me.grp3.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        CType(Me.chtBoth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFeed.ResumeLayout(False)
        Me.grpRev.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.numRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRevision.ResumeLayout(False)
        Me.grpRevision.PerformLayout()
        Me.grpCal.ResumeLayout(False)
        Me.grpCal.PerformLayout()
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.lampRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
