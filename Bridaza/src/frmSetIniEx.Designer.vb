Partial Class frmSetIniEx
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetIniEx))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.tabCtrl = New System.Windows.Forms.TabControl()
        Me.tabCommon = New System.Windows.Forms.TabPage()
        Me.lblCalcMaxSampleTime = New System.Windows.Forms.Label()
        Me.lblMaxSampleTime = New System.Windows.Forms.Label()
        Me.cboXDispSwitch = New System.Windows.Forms.ComboBox()
        Me.lblXDispSwitch = New System.Windows.Forms.Label()
        Me.lblAnnounce2 = New System.Windows.Forms.Label()
        Me.lblAnnounce1 = New System.Windows.Forms.Label()
        Me.txtSampleTime = New Bridaza.MyTextBox()
        Me.txtSampleInterval = New Bridaza.MyTextBox()
        Me.cboUnitInterval = New System.Windows.Forms.ComboBox()
        Me.cboUnitTime = New System.Windows.Forms.ComboBox()
        Me.lblSampleInterval = New System.Windows.Forms.Label()
        Me.lblSampleTime = New System.Windows.Forms.Label()
        Me.grpUnitNo = New System.Windows.Forms.GroupBox()
        Me.grpUnitNoDen = New System.Windows.Forms.GroupBox()
        Me.txtUnit8 = New Bridaza.MyTextBox()
        Me.txtUnit7 = New Bridaza.MyTextBox()
        Me.lblUnit8 = New System.Windows.Forms.Label()
        Me.lblUnit7 = New System.Windows.Forms.Label()
        Me.grpUnitNoThr = New System.Windows.Forms.GroupBox()
        Me.txtUnit6 = New Bridaza.MyTextBox()
        Me.txtUnit5 = New Bridaza.MyTextBox()
        Me.txtUnit4 = New Bridaza.MyTextBox()
        Me.txtUnit3 = New Bridaza.MyTextBox()
        Me.txtUnit2 = New Bridaza.MyTextBox()
        Me.txtUnit1 = New Bridaza.MyTextBox()
        Me.lblUnit6 = New System.Windows.Forms.Label()
        Me.lblUnit5 = New System.Windows.Forms.Label()
        Me.lblUnit4 = New System.Windows.Forms.Label()
        Me.lblUnit3 = New System.Windows.Forms.Label()
        Me.lblUnit2 = New System.Windows.Forms.Label()
        Me.lblUnit1 = New System.Windows.Forms.Label()
        Me.cboPortName = New System.Windows.Forms.ComboBox()
        Me.lblPortName = New System.Windows.Forms.Label()
        Me.tabGraph = New System.Windows.Forms.TabPage()
        Me.grpColor = New System.Windows.Forms.GroupBox()
        Me.grpThrDen = New System.Windows.Forms.GroupBox()
        Me.lblAnnounce3 = New System.Windows.Forms.Label()
        Me.btnSeriesPvLineColor = New System.Windows.Forms.Button()
        Me.lblSeriesPvLineColor = New System.Windows.Forms.Label()
        Me.btnSeriesSvLineColor = New System.Windows.Forms.Button()
        Me.lblSeriesSvLineColor = New System.Windows.Forms.Label()
        Me.grpComm = New System.Windows.Forms.GroupBox()
        Me.btnChartAreaY2LineColor = New System.Windows.Forms.Button()
        Me.lblChartAreaY2LineColor = New System.Windows.Forms.Label()
        Me.btnChartAreaYLineColor = New System.Windows.Forms.Button()
        Me.lblChartAreaYLineColor = New System.Windows.Forms.Label()
        Me.btnChartAreaXLineColor = New System.Windows.Forms.Button()
        Me.lblChartAreaXLineColor = New System.Windows.Forms.Label()
        Me.btnChartAreaBackUnderColor = New System.Windows.Forms.Button()
        Me.lblChartAreaBackUnderColor = New System.Windows.Forms.Label()
        Me.btnChartAreaBackTopColor = New System.Windows.Forms.Button()
        Me.lblChartAreaBackTopColor = New System.Windows.Forms.Label()
        Me.btnChartBackColor = New System.Windows.Forms.Button()
        Me.lblChartBackColor = New System.Windows.Forms.Label()
        Me.grpBothHistory = New System.Windows.Forms.GroupBox()
        Me.grpHum2 = New System.Windows.Forms.GroupBox()
        Me.btnHumPv2 = New System.Windows.Forms.Button()
        Me.lblHumPv2 = New System.Windows.Forms.Label()
        Me.btnHumSv2 = New System.Windows.Forms.Button()
        Me.lblHumSv2 = New System.Windows.Forms.Label()
        Me.grpHum1 = New System.Windows.Forms.GroupBox()
        Me.btnHumPv1 = New System.Windows.Forms.Button()
        Me.lblHumPv1 = New System.Windows.Forms.Label()
        Me.btnHumSv1 = New System.Windows.Forms.Button()
        Me.lblHumSv1 = New System.Windows.Forms.Label()
        Me.grpDen2 = New System.Windows.Forms.GroupBox()
        Me.lblPtDenPv2 = New System.Windows.Forms.Label()
        Me.cboThickDenPv2 = New System.Windows.Forms.ComboBox()
        Me.lblThickDenPv2 = New System.Windows.Forms.Label()
        Me.btnDenPv2 = New System.Windows.Forms.Button()
        Me.lblDenPv2 = New System.Windows.Forms.Label()
        Me.btnDenSv2 = New System.Windows.Forms.Button()
        Me.lblDenSv2 = New System.Windows.Forms.Label()
        Me.grpThr4 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv4 = New System.Windows.Forms.Label()
        Me.cboThickThrPv4 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv4 = New System.Windows.Forms.Label()
        Me.btnThrPv4 = New System.Windows.Forms.Button()
        Me.lblThrPv4 = New System.Windows.Forms.Label()
        Me.btnThrSv4 = New System.Windows.Forms.Button()
        Me.lblThrSv4 = New System.Windows.Forms.Label()
        Me.grpDen1 = New System.Windows.Forms.GroupBox()
        Me.lblPtDenPv1 = New System.Windows.Forms.Label()
        Me.cboThickDenPv1 = New System.Windows.Forms.ComboBox()
        Me.lblThickDenPv1 = New System.Windows.Forms.Label()
        Me.btnDenPv1 = New System.Windows.Forms.Button()
        Me.lblDenPv1 = New System.Windows.Forms.Label()
        Me.btnDenSv1 = New System.Windows.Forms.Button()
        Me.lblDenSv1 = New System.Windows.Forms.Label()
        Me.grpThr3 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv3 = New System.Windows.Forms.Label()
        Me.cboThickThrPv3 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv3 = New System.Windows.Forms.Label()
        Me.btnThrPv3 = New System.Windows.Forms.Button()
        Me.lblThrPv3 = New System.Windows.Forms.Label()
        Me.btnThrSv3 = New System.Windows.Forms.Button()
        Me.lblThrSv3 = New System.Windows.Forms.Label()
        Me.grpThr6 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv6 = New System.Windows.Forms.Label()
        Me.cboThickThrPv6 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv6 = New System.Windows.Forms.Label()
        Me.btnThrPv6 = New System.Windows.Forms.Button()
        Me.lblThrPv6 = New System.Windows.Forms.Label()
        Me.btnThrSv6 = New System.Windows.Forms.Button()
        Me.lblThrSv6 = New System.Windows.Forms.Label()
        Me.grpThr5 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv5 = New System.Windows.Forms.Label()
        Me.cboThickThrPv5 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv5 = New System.Windows.Forms.Label()
        Me.btnThrPv5 = New System.Windows.Forms.Button()
        Me.lblThrPv5 = New System.Windows.Forms.Label()
        Me.btnThrSv5 = New System.Windows.Forms.Button()
        Me.lblThrSv5 = New System.Windows.Forms.Label()
        Me.grpThr2 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv2 = New System.Windows.Forms.Label()
        Me.cboThickThrPv2 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv2 = New System.Windows.Forms.Label()
        Me.btnThrPv2 = New System.Windows.Forms.Button()
        Me.lblThrPv2 = New System.Windows.Forms.Label()
        Me.btnThrSv2 = New System.Windows.Forms.Button()
        Me.lblThrSv2 = New System.Windows.Forms.Label()
        Me.grpThr1 = New System.Windows.Forms.GroupBox()
        Me.lblPtThrPv1 = New System.Windows.Forms.Label()
        Me.cboThickThrPv1 = New System.Windows.Forms.ComboBox()
        Me.lblThickThrPv1 = New System.Windows.Forms.Label()
        Me.btnThrPv1 = New System.Windows.Forms.Button()
        Me.lblThrPv1 = New System.Windows.Forms.Label()
        Me.btnThrSv1 = New System.Windows.Forms.Button()
        Me.lblThrSv1 = New System.Windows.Forms.Label()
        Me.lblAnnounce4 = New System.Windows.Forms.Label()
        Me.btnReload = New System.Windows.Forms.Button()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCtrl.SuspendLayout()
        Me.tabCommon.SuspendLayout()
        Me.grpUnitNo.SuspendLayout()
        Me.grpUnitNoDen.SuspendLayout()
        Me.grpUnitNoThr.SuspendLayout()
        Me.tabGraph.SuspendLayout()
        Me.grpColor.SuspendLayout()
        Me.grpThrDen.SuspendLayout()
        Me.grpComm.SuspendLayout()
        Me.grpBothHistory.SuspendLayout()
        Me.grpHum2.SuspendLayout()
        Me.grpHum1.SuspendLayout()
        Me.grpDen2.SuspendLayout()
        Me.grpThr4.SuspendLayout()
        Me.grpDen1.SuspendLayout()
        Me.grpThr3.SuspendLayout()
        Me.grpThr6.SuspendLayout()
        Me.grpThr5.SuspendLayout()
        Me.grpThr2.SuspendLayout()
        Me.grpThr1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(928, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "XXXXX"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(8, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(240, 40)
        Me.picLogo.TabIndex = 85
        Me.picLogo.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(840, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "XXXXX"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(664, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 40)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "XXXXX"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tabCtrl
        '
        Me.tabCtrl.Controls.Add(Me.tabCommon)
        Me.tabCtrl.Controls.Add(Me.tabGraph)
        Me.tabCtrl.Location = New System.Drawing.Point(4, 44)
        Me.tabCtrl.Name = "tabCtrl"
        Me.tabCtrl.SelectedIndex = 0
        Me.tabCtrl.Size = New System.Drawing.Size(1008, 688)
        Me.tabCtrl.TabIndex = 0
        '
        'tabCommon
        '
        Me.tabCommon.BackColor = System.Drawing.Color.White
        Me.tabCommon.Controls.Add(Me.lblCalcMaxSampleTime)
        Me.tabCommon.Controls.Add(Me.lblMaxSampleTime)
        Me.tabCommon.Controls.Add(Me.cboXDispSwitch)
        Me.tabCommon.Controls.Add(Me.lblXDispSwitch)
        Me.tabCommon.Controls.Add(Me.lblAnnounce2)
        Me.tabCommon.Controls.Add(Me.lblAnnounce1)
        Me.tabCommon.Controls.Add(Me.txtSampleTime)
        Me.tabCommon.Controls.Add(Me.txtSampleInterval)
        Me.tabCommon.Controls.Add(Me.cboUnitInterval)
        Me.tabCommon.Controls.Add(Me.cboUnitTime)
        Me.tabCommon.Controls.Add(Me.lblSampleInterval)
        Me.tabCommon.Controls.Add(Me.lblSampleTime)
        Me.tabCommon.Controls.Add(Me.grpUnitNo)
        Me.tabCommon.Controls.Add(Me.cboPortName)
        Me.tabCommon.Controls.Add(Me.lblPortName)
        Me.tabCommon.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabCommon.Location = New System.Drawing.Point(4, 21)
        Me.tabCommon.Name = "tabCommon"
        Me.tabCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommon.Size = New System.Drawing.Size(1000, 663)
        Me.tabCommon.TabIndex = 0
        Me.tabCommon.Text = "XXXXX"
        '
        'lblCalcMaxSampleTime
        '
        Me.lblCalcMaxSampleTime.AutoSize = True
        Me.lblCalcMaxSampleTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCalcMaxSampleTime.Location = New System.Drawing.Point(560, 100)
        Me.lblCalcMaxSampleTime.Name = "lblCalcMaxSampleTime"
        Me.lblCalcMaxSampleTime.Size = New System.Drawing.Size(394, 16)
        Me.lblCalcMaxSampleTime.TabIndex = 11
        Me.lblCalcMaxSampleTime.Text = "Maximum 99 days 23 hours 59 minutes 59 seconds"
        Me.lblCalcMaxSampleTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxSampleTime
        '
        Me.lblMaxSampleTime.AutoSize = True
        Me.lblMaxSampleTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxSampleTime.Location = New System.Drawing.Point(540, 72)
        Me.lblMaxSampleTime.Name = "lblMaxSampleTime"
        Me.lblMaxSampleTime.Size = New System.Drawing.Size(159, 16)
        Me.lblMaxSampleTime.TabIndex = 10
        Me.lblMaxSampleTime.Text = "Display at maximum"
        Me.lblMaxSampleTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboXDispSwitch
        '
        Me.cboXDispSwitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboXDispSwitch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboXDispSwitch.FormattingEnabled = True
        Me.cboXDispSwitch.Location = New System.Drawing.Point(44, 212)
        Me.cboXDispSwitch.Name = "cboXDispSwitch"
        Me.cboXDispSwitch.Size = New System.Drawing.Size(136, 24)
        Me.cboXDispSwitch.TabIndex = 13
        Me.cboXDispSwitch.Visible = False
        '
        'lblXDispSwitch
        '
        Me.lblXDispSwitch.AutoSize = True
        Me.lblXDispSwitch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblXDispSwitch.Location = New System.Drawing.Point(16, 188)
        Me.lblXDispSwitch.Name = "lblXDispSwitch"
        Me.lblXDispSwitch.Size = New System.Drawing.Size(166, 16)
        Me.lblXDispSwitch.TabIndex = 12
        Me.lblXDispSwitch.Text = "X axis display switch"
        Me.lblXDispSwitch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblXDispSwitch.Visible = False
        '
        'lblAnnounce2
        '
        Me.lblAnnounce2.AutoSize = True
        Me.lblAnnounce2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnnounce2.Location = New System.Drawing.Point(176, 156)
        Me.lblAnnounce2.Name = "lblAnnounce2"
        Me.lblAnnounce2.Size = New System.Drawing.Size(228, 16)
        Me.lblAnnounce2.TabIndex = 9
        Me.lblAnnounce2.Text = "XXXXXXXXXXXXXXXXXXXX"
        Me.lblAnnounce2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnnounce1
        '
        Me.lblAnnounce1.AutoSize = True
        Me.lblAnnounce1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnnounce1.Location = New System.Drawing.Point(176, 100)
        Me.lblAnnounce1.Name = "lblAnnounce1"
        Me.lblAnnounce1.Size = New System.Drawing.Size(228, 16)
        Me.lblAnnounce1.TabIndex = 5
        Me.lblAnnounce1.Text = "XXXXXXXXXXXXXXXXXXXX"
        Me.lblAnnounce1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSampleTime
        '
        Me.txtSampleTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtSampleTime.Location = New System.Drawing.Point(44, 152)
        Me.txtSampleTime.MaxLength = 3
        Me.txtSampleTime.Name = "txtSampleTime"
        Me.txtSampleTime.PermitChars = New Char(-1) {}
        Me.txtSampleTime.Size = New System.Drawing.Size(40, 23)
        Me.txtSampleTime.TabIndex = 7
        Me.txtSampleTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSampleInterval
        '
        Me.txtSampleInterval.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtSampleInterval.Location = New System.Drawing.Point(44, 96)
        Me.txtSampleInterval.MaxLength = 3
        Me.txtSampleInterval.Name = "txtSampleInterval"
        Me.txtSampleInterval.PermitChars = New Char(-1) {}
        Me.txtSampleInterval.Size = New System.Drawing.Size(40, 23)
        Me.txtSampleInterval.TabIndex = 3
        Me.txtSampleInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboUnitInterval
        '
        Me.cboUnitInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitInterval.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboUnitInterval.FormattingEnabled = True
        Me.cboUnitInterval.Location = New System.Drawing.Point(100, 96)
        Me.cboUnitInterval.Name = "cboUnitInterval"
        Me.cboUnitInterval.Size = New System.Drawing.Size(64, 24)
        Me.cboUnitInterval.TabIndex = 4
        '
        'cboUnitTime
        '
        Me.cboUnitTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboUnitTime.FormattingEnabled = True
        Me.cboUnitTime.Location = New System.Drawing.Point(100, 152)
        Me.cboUnitTime.Name = "cboUnitTime"
        Me.cboUnitTime.Size = New System.Drawing.Size(64, 24)
        Me.cboUnitTime.TabIndex = 8
        '
        'lblSampleInterval
        '
        Me.lblSampleInterval.AutoSize = True
        Me.lblSampleInterval.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSampleInterval.Location = New System.Drawing.Point(16, 72)
        Me.lblSampleInterval.Name = "lblSampleInterval"
        Me.lblSampleInterval.Size = New System.Drawing.Size(228, 16)
        Me.lblSampleInterval.TabIndex = 2
        Me.lblSampleInterval.Text = "XXXXXXXXXXXXXXXXXXXX"
        Me.lblSampleInterval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSampleTime
        '
        Me.lblSampleTime.AutoSize = True
        Me.lblSampleTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSampleTime.Location = New System.Drawing.Point(16, 128)
        Me.lblSampleTime.Name = "lblSampleTime"
        Me.lblSampleTime.Size = New System.Drawing.Size(228, 16)
        Me.lblSampleTime.TabIndex = 6
        Me.lblSampleTime.Text = "XXXXXXXXXXXXXXXXXXXX"
        Me.lblSampleTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpUnitNo
        '
        Me.grpUnitNo.Controls.Add(Me.grpUnitNoDen)
        Me.grpUnitNo.Controls.Add(Me.grpUnitNoThr)
        Me.grpUnitNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUnitNo.Location = New System.Drawing.Point(12, 488)
        Me.grpUnitNo.Name = "grpUnitNo"
        Me.grpUnitNo.Size = New System.Drawing.Size(748, 164)
        Me.grpUnitNo.TabIndex = 18
        Me.grpUnitNo.TabStop = False
        Me.grpUnitNo.Text = "XXXXXXXXXX"
        Me.grpUnitNo.Visible = False
        '
        'grpUnitNoDen
        '
        Me.grpUnitNoDen.Controls.Add(Me.txtUnit8)
        Me.grpUnitNoDen.Controls.Add(Me.txtUnit7)
        Me.grpUnitNoDen.Controls.Add(Me.lblUnit8)
        Me.grpUnitNoDen.Controls.Add(Me.lblUnit7)
        Me.grpUnitNoDen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUnitNoDen.Location = New System.Drawing.Point(500, 28)
        Me.grpUnitNoDen.Name = "grpUnitNoDen"
        Me.grpUnitNoDen.Size = New System.Drawing.Size(240, 92)
        Me.grpUnitNoDen.TabIndex = 9
        Me.grpUnitNoDen.TabStop = False
        Me.grpUnitNoDen.Text = "XXXXXXXXXX"
        '
        'txtUnit8
        '
        Me.txtUnit8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit8.Location = New System.Drawing.Point(196, 60)
        Me.txtUnit8.MaxLength = 2
        Me.txtUnit8.Name = "txtUnit8"
        Me.txtUnit8.PermitChars = New Char(-1) {}
        Me.txtUnit8.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit8.TabIndex = 11
        Me.txtUnit8.Text = "99"
        Me.txtUnit8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit7
        '
        Me.txtUnit7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit7.Location = New System.Drawing.Point(196, 28)
        Me.txtUnit7.MaxLength = 2
        Me.txtUnit7.Name = "txtUnit7"
        Me.txtUnit7.PermitChars = New Char(-1) {}
        Me.txtUnit7.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit7.TabIndex = 10
        Me.txtUnit7.Text = "99"
        Me.txtUnit7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnit8
        '
        Me.lblUnit8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit8.Location = New System.Drawing.Point(8, 60)
        Me.lblUnit8.Name = "lblUnit8"
        Me.lblUnit8.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit8.TabIndex = 25
        Me.lblUnit8.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit7
        '
        Me.lblUnit7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit7.Location = New System.Drawing.Point(8, 28)
        Me.lblUnit7.Name = "lblUnit7"
        Me.lblUnit7.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit7.TabIndex = 24
        Me.lblUnit7.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpUnitNoThr
        '
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit6)
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit5)
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit4)
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit3)
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit2)
        Me.grpUnitNoThr.Controls.Add(Me.txtUnit1)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit6)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit5)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit4)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit3)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit2)
        Me.grpUnitNoThr.Controls.Add(Me.lblUnit1)
        Me.grpUnitNoThr.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUnitNoThr.Location = New System.Drawing.Point(8, 28)
        Me.grpUnitNoThr.Name = "grpUnitNoThr"
        Me.grpUnitNoThr.Size = New System.Drawing.Size(484, 124)
        Me.grpUnitNoThr.TabIndex = 2
        Me.grpUnitNoThr.TabStop = False
        Me.grpUnitNoThr.Text = "XXXXXXXXXX"
        '
        'txtUnit6
        '
        Me.txtUnit6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit6.Location = New System.Drawing.Point(440, 92)
        Me.txtUnit6.MaxLength = 2
        Me.txtUnit6.Name = "txtUnit6"
        Me.txtUnit6.PermitChars = New Char(-1) {}
        Me.txtUnit6.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit6.TabIndex = 8
        Me.txtUnit6.Text = "99"
        Me.txtUnit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit5
        '
        Me.txtUnit5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit5.Location = New System.Drawing.Point(196, 92)
        Me.txtUnit5.MaxLength = 2
        Me.txtUnit5.Name = "txtUnit5"
        Me.txtUnit5.PermitChars = New Char(-1) {}
        Me.txtUnit5.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit5.TabIndex = 7
        Me.txtUnit5.Text = "99"
        Me.txtUnit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit4
        '
        Me.txtUnit4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit4.Location = New System.Drawing.Point(440, 60)
        Me.txtUnit4.MaxLength = 2
        Me.txtUnit4.Name = "txtUnit4"
        Me.txtUnit4.PermitChars = New Char(-1) {}
        Me.txtUnit4.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit4.TabIndex = 6
        Me.txtUnit4.Text = "99"
        Me.txtUnit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit3
        '
        Me.txtUnit3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit3.Location = New System.Drawing.Point(196, 60)
        Me.txtUnit3.MaxLength = 2
        Me.txtUnit3.Name = "txtUnit3"
        Me.txtUnit3.PermitChars = New Char(-1) {}
        Me.txtUnit3.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit3.TabIndex = 5
        Me.txtUnit3.Text = "99"
        Me.txtUnit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit2
        '
        Me.txtUnit2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit2.Location = New System.Drawing.Point(440, 28)
        Me.txtUnit2.MaxLength = 2
        Me.txtUnit2.Name = "txtUnit2"
        Me.txtUnit2.PermitChars = New Char(-1) {}
        Me.txtUnit2.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit2.TabIndex = 4
        Me.txtUnit2.Text = "99"
        Me.txtUnit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnit1
        '
        Me.txtUnit1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtUnit1.Location = New System.Drawing.Point(196, 28)
        Me.txtUnit1.MaxLength = 2
        Me.txtUnit1.Name = "txtUnit1"
        Me.txtUnit1.PermitChars = New Char(-1) {}
        Me.txtUnit1.Size = New System.Drawing.Size(32, 26)
        Me.txtUnit1.TabIndex = 3
        Me.txtUnit1.Text = "99"
        Me.txtUnit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnit6
        '
        Me.lblUnit6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit6.Location = New System.Drawing.Point(252, 92)
        Me.lblUnit6.Name = "lblUnit6"
        Me.lblUnit6.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit6.TabIndex = 27
        Me.lblUnit6.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit5
        '
        Me.lblUnit5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit5.Location = New System.Drawing.Point(8, 92)
        Me.lblUnit5.Name = "lblUnit5"
        Me.lblUnit5.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit5.TabIndex = 26
        Me.lblUnit5.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit4
        '
        Me.lblUnit4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit4.Location = New System.Drawing.Point(252, 60)
        Me.lblUnit4.Name = "lblUnit4"
        Me.lblUnit4.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit4.TabIndex = 25
        Me.lblUnit4.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit3
        '
        Me.lblUnit3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit3.Location = New System.Drawing.Point(8, 60)
        Me.lblUnit3.Name = "lblUnit3"
        Me.lblUnit3.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit3.TabIndex = 24
        Me.lblUnit3.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit2
        '
        Me.lblUnit2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit2.Location = New System.Drawing.Point(252, 28)
        Me.lblUnit2.Name = "lblUnit2"
        Me.lblUnit2.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit2.TabIndex = 23
        Me.lblUnit2.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnit1
        '
        Me.lblUnit1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit1.Location = New System.Drawing.Point(8, 28)
        Me.lblUnit1.Name = "lblUnit1"
        Me.lblUnit1.Size = New System.Drawing.Size(180, 24)
        Me.lblUnit1.TabIndex = 22
        Me.lblUnit1.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblUnit1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPortName
        '
        Me.cboPortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPortName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPortName.FormattingEnabled = True
        Me.cboPortName.Location = New System.Drawing.Point(44, 40)
        Me.cboPortName.Name = "cboPortName"
        Me.cboPortName.Size = New System.Drawing.Size(100, 24)
        Me.cboPortName.TabIndex = 1
        '
        'lblPortName
        '
        Me.lblPortName.AutoSize = True
        Me.lblPortName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPortName.Location = New System.Drawing.Point(16, 16)
        Me.lblPortName.Name = "lblPortName"
        Me.lblPortName.Size = New System.Drawing.Size(96, 16)
        Me.lblPortName.TabIndex = 0
        Me.lblPortName.Text = "XXXXXXXX"
        Me.lblPortName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabGraph
        '
        Me.tabGraph.BackColor = System.Drawing.Color.White
        Me.tabGraph.Controls.Add(Me.grpColor)
        Me.tabGraph.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabGraph.Location = New System.Drawing.Point(4, 21)
        Me.tabGraph.Name = "tabGraph"
        Me.tabGraph.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGraph.Size = New System.Drawing.Size(1000, 663)
        Me.tabGraph.TabIndex = 1
        Me.tabGraph.Text = "XXXXX"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.grpThrDen)
        Me.grpColor.Controls.Add(Me.grpComm)
        Me.grpColor.Controls.Add(Me.grpBothHistory)
        Me.grpColor.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpColor.Location = New System.Drawing.Point(4, 4)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(992, 652)
        Me.grpColor.TabIndex = 0
        Me.grpColor.TabStop = False
        Me.grpColor.Text = "XXXXXXXXXX"
        '
        'grpThrDen
        '
        Me.grpThrDen.Controls.Add(Me.lblAnnounce3)
        Me.grpThrDen.Controls.Add(Me.btnSeriesPvLineColor)
        Me.grpThrDen.Controls.Add(Me.lblSeriesPvLineColor)
        Me.grpThrDen.Controls.Add(Me.btnSeriesSvLineColor)
        Me.grpThrDen.Controls.Add(Me.lblSeriesSvLineColor)
        Me.grpThrDen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThrDen.Location = New System.Drawing.Point(8, 140)
        Me.grpThrDen.Name = "grpThrDen"
        Me.grpThrDen.Size = New System.Drawing.Size(980, 88)
        Me.grpThrDen.TabIndex = 1
        Me.grpThrDen.TabStop = False
        Me.grpThrDen.Text = "XXXXXXXXXX"
        '
        'lblAnnounce3
        '
        Me.lblAnnounce3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnnounce3.Location = New System.Drawing.Point(328, 24)
        Me.lblAnnounce3.Name = "lblAnnounce3"
        Me.lblAnnounce3.Size = New System.Drawing.Size(644, 56)
        Me.lblAnnounce3.TabIndex = 4
        Me.lblAnnounce3.Text = "XXXXXXXXXXXXXXXXXX"
        '
        'btnSeriesPvLineColor
        '
        Me.btnSeriesPvLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSeriesPvLineColor.Location = New System.Drawing.Point(272, 56)
        Me.btnSeriesPvLineColor.Name = "btnSeriesPvLineColor"
        Me.btnSeriesPvLineColor.Size = New System.Drawing.Size(44, 24)
        Me.btnSeriesPvLineColor.TabIndex = 3
        Me.btnSeriesPvLineColor.UseVisualStyleBackColor = True
        '
        'lblSeriesPvLineColor
        '
        Me.lblSeriesPvLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeriesPvLineColor.Location = New System.Drawing.Point(8, 52)
        Me.lblSeriesPvLineColor.Name = "lblSeriesPvLineColor"
        Me.lblSeriesPvLineColor.Size = New System.Drawing.Size(260, 24)
        Me.lblSeriesPvLineColor.TabIndex = 2
        Me.lblSeriesPvLineColor.Text = "XXXXXXXXXX"
        Me.lblSeriesPvLineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSeriesSvLineColor
        '
        Me.btnSeriesSvLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSeriesSvLineColor.Location = New System.Drawing.Point(272, 24)
        Me.btnSeriesSvLineColor.Name = "btnSeriesSvLineColor"
        Me.btnSeriesSvLineColor.Size = New System.Drawing.Size(44, 24)
        Me.btnSeriesSvLineColor.TabIndex = 1
        Me.btnSeriesSvLineColor.UseVisualStyleBackColor = True
        '
        'lblSeriesSvLineColor
        '
        Me.lblSeriesSvLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeriesSvLineColor.Location = New System.Drawing.Point(8, 20)
        Me.lblSeriesSvLineColor.Name = "lblSeriesSvLineColor"
        Me.lblSeriesSvLineColor.Size = New System.Drawing.Size(260, 24)
        Me.lblSeriesSvLineColor.TabIndex = 0
        Me.lblSeriesSvLineColor.Text = "XXXXXXXXXX"
        Me.lblSeriesSvLineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpComm
        '
        Me.grpComm.Controls.Add(Me.btnChartAreaY2LineColor)
        Me.grpComm.Controls.Add(Me.lblChartAreaY2LineColor)
        Me.grpComm.Controls.Add(Me.btnChartAreaYLineColor)
        Me.grpComm.Controls.Add(Me.lblChartAreaYLineColor)
        Me.grpComm.Controls.Add(Me.btnChartAreaXLineColor)
        Me.grpComm.Controls.Add(Me.lblChartAreaXLineColor)
        Me.grpComm.Controls.Add(Me.btnChartAreaBackUnderColor)
        Me.grpComm.Controls.Add(Me.lblChartAreaBackUnderColor)
        Me.grpComm.Controls.Add(Me.btnChartAreaBackTopColor)
        Me.grpComm.Controls.Add(Me.lblChartAreaBackTopColor)
        Me.grpComm.Controls.Add(Me.btnChartBackColor)
        Me.grpComm.Controls.Add(Me.lblChartBackColor)
        Me.grpComm.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpComm.Location = New System.Drawing.Point(8, 20)
        Me.grpComm.Name = "grpComm"
        Me.grpComm.Size = New System.Drawing.Size(980, 116)
        Me.grpComm.TabIndex = 0
        Me.grpComm.TabStop = False
        Me.grpComm.Text = "XXXXXXXXXX"
        '
        'btnChartAreaY2LineColor
        '
        Me.btnChartAreaY2LineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartAreaY2LineColor.Location = New System.Drawing.Point(912, 84)
        Me.btnChartAreaY2LineColor.Name = "btnChartAreaY2LineColor"
        Me.btnChartAreaY2LineColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartAreaY2LineColor.TabIndex = 11
        Me.btnChartAreaY2LineColor.UseVisualStyleBackColor = True
        '
        'lblChartAreaY2LineColor
        '
        Me.lblChartAreaY2LineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartAreaY2LineColor.Location = New System.Drawing.Point(648, 84)
        Me.lblChartAreaY2LineColor.Name = "lblChartAreaY2LineColor"
        Me.lblChartAreaY2LineColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartAreaY2LineColor.TabIndex = 10
        Me.lblChartAreaY2LineColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartAreaY2LineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChartAreaYLineColor
        '
        Me.btnChartAreaYLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartAreaYLineColor.Location = New System.Drawing.Point(592, 84)
        Me.btnChartAreaYLineColor.Name = "btnChartAreaYLineColor"
        Me.btnChartAreaYLineColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartAreaYLineColor.TabIndex = 9
        Me.btnChartAreaYLineColor.UseVisualStyleBackColor = True
        '
        'lblChartAreaYLineColor
        '
        Me.lblChartAreaYLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartAreaYLineColor.Location = New System.Drawing.Point(328, 84)
        Me.lblChartAreaYLineColor.Name = "lblChartAreaYLineColor"
        Me.lblChartAreaYLineColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartAreaYLineColor.TabIndex = 8
        Me.lblChartAreaYLineColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartAreaYLineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChartAreaXLineColor
        '
        Me.btnChartAreaXLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartAreaXLineColor.Location = New System.Drawing.Point(272, 84)
        Me.btnChartAreaXLineColor.Name = "btnChartAreaXLineColor"
        Me.btnChartAreaXLineColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartAreaXLineColor.TabIndex = 7
        Me.btnChartAreaXLineColor.UseVisualStyleBackColor = True
        '
        'lblChartAreaXLineColor
        '
        Me.lblChartAreaXLineColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartAreaXLineColor.Location = New System.Drawing.Point(8, 84)
        Me.lblChartAreaXLineColor.Name = "lblChartAreaXLineColor"
        Me.lblChartAreaXLineColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartAreaXLineColor.TabIndex = 6
        Me.lblChartAreaXLineColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartAreaXLineColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChartAreaBackUnderColor
        '
        Me.btnChartAreaBackUnderColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartAreaBackUnderColor.Location = New System.Drawing.Point(592, 52)
        Me.btnChartAreaBackUnderColor.Name = "btnChartAreaBackUnderColor"
        Me.btnChartAreaBackUnderColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartAreaBackUnderColor.TabIndex = 5
        Me.btnChartAreaBackUnderColor.UseVisualStyleBackColor = True
        '
        'lblChartAreaBackUnderColor
        '
        Me.lblChartAreaBackUnderColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartAreaBackUnderColor.Location = New System.Drawing.Point(328, 52)
        Me.lblChartAreaBackUnderColor.Name = "lblChartAreaBackUnderColor"
        Me.lblChartAreaBackUnderColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartAreaBackUnderColor.TabIndex = 4
        Me.lblChartAreaBackUnderColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartAreaBackUnderColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChartAreaBackTopColor
        '
        Me.btnChartAreaBackTopColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartAreaBackTopColor.Location = New System.Drawing.Point(272, 52)
        Me.btnChartAreaBackTopColor.Name = "btnChartAreaBackTopColor"
        Me.btnChartAreaBackTopColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartAreaBackTopColor.TabIndex = 3
        Me.btnChartAreaBackTopColor.UseVisualStyleBackColor = True
        '
        'lblChartAreaBackTopColor
        '
        Me.lblChartAreaBackTopColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartAreaBackTopColor.Location = New System.Drawing.Point(8, 52)
        Me.lblChartAreaBackTopColor.Name = "lblChartAreaBackTopColor"
        Me.lblChartAreaBackTopColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartAreaBackTopColor.TabIndex = 2
        Me.lblChartAreaBackTopColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartAreaBackTopColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChartBackColor
        '
        Me.btnChartBackColor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChartBackColor.Location = New System.Drawing.Point(272, 20)
        Me.btnChartBackColor.Name = "btnChartBackColor"
        Me.btnChartBackColor.Size = New System.Drawing.Size(44, 24)
        Me.btnChartBackColor.TabIndex = 1
        Me.btnChartBackColor.UseVisualStyleBackColor = True
        '
        'lblChartBackColor
        '
        Me.lblChartBackColor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChartBackColor.Location = New System.Drawing.Point(8, 20)
        Me.lblChartBackColor.Name = "lblChartBackColor"
        Me.lblChartBackColor.Size = New System.Drawing.Size(260, 24)
        Me.lblChartBackColor.TabIndex = 0
        Me.lblChartBackColor.Text = "XXXXXXXXXXXXXXXXXX"
        Me.lblChartBackColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpBothHistory
        '
        Me.grpBothHistory.Controls.Add(Me.grpHum2)
        Me.grpBothHistory.Controls.Add(Me.grpHum1)
        Me.grpBothHistory.Controls.Add(Me.grpDen2)
        Me.grpBothHistory.Controls.Add(Me.grpThr4)
        Me.grpBothHistory.Controls.Add(Me.grpDen1)
        Me.grpBothHistory.Controls.Add(Me.grpThr3)
        Me.grpBothHistory.Controls.Add(Me.grpThr6)
        Me.grpBothHistory.Controls.Add(Me.grpThr5)
        Me.grpBothHistory.Controls.Add(Me.grpThr2)
        Me.grpBothHistory.Controls.Add(Me.grpThr1)
        Me.grpBothHistory.Controls.Add(Me.lblAnnounce4)
        Me.grpBothHistory.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpBothHistory.Location = New System.Drawing.Point(8, 232)
        Me.grpBothHistory.Name = "grpBothHistory"
        Me.grpBothHistory.Size = New System.Drawing.Size(980, 416)
        Me.grpBothHistory.TabIndex = 2
        Me.grpBothHistory.TabStop = False
        Me.grpBothHistory.Text = "XXXXXXXXXX"
        '
        'grpHum2
        '
        Me.grpHum2.Controls.Add(Me.btnHumPv2)
        Me.grpHum2.Controls.Add(Me.lblHumPv2)
        Me.grpHum2.Controls.Add(Me.btnHumSv2)
        Me.grpHum2.Controls.Add(Me.lblHumSv2)
        Me.grpHum2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpHum2.Location = New System.Drawing.Point(740, 152)
        Me.grpHum2.Name = "grpHum2"
        Me.grpHum2.Size = New System.Drawing.Size(236, 124)
        Me.grpHum2.TabIndex = 10
        Me.grpHum2.TabStop = False
        Me.grpHum2.Text = "XXXXXXXXXX"
        Me.grpHum2.Visible = False
        '
        'btnHumPv2
        '
        Me.btnHumPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHumPv2.Location = New System.Drawing.Point(164, 60)
        Me.btnHumPv2.Name = "btnHumPv2"
        Me.btnHumPv2.Size = New System.Drawing.Size(44, 24)
        Me.btnHumPv2.TabIndex = 3
        Me.btnHumPv2.UseVisualStyleBackColor = True
        '
        'lblHumPv2
        '
        Me.lblHumPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHumPv2.Location = New System.Drawing.Point(8, 60)
        Me.lblHumPv2.Name = "lblHumPv2"
        Me.lblHumPv2.Size = New System.Drawing.Size(140, 24)
        Me.lblHumPv2.TabIndex = 2
        Me.lblHumPv2.Text = "XXXXXXXXXX"
        Me.lblHumPv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHumSv2
        '
        Me.btnHumSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHumSv2.Location = New System.Drawing.Point(164, 28)
        Me.btnHumSv2.Name = "btnHumSv2"
        Me.btnHumSv2.Size = New System.Drawing.Size(44, 24)
        Me.btnHumSv2.TabIndex = 1
        Me.btnHumSv2.UseVisualStyleBackColor = True
        '
        'lblHumSv2
        '
        Me.lblHumSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHumSv2.Location = New System.Drawing.Point(8, 28)
        Me.lblHumSv2.Name = "lblHumSv2"
        Me.lblHumSv2.Size = New System.Drawing.Size(140, 24)
        Me.lblHumSv2.TabIndex = 0
        Me.lblHumSv2.Text = "XXXXXXXXXX"
        Me.lblHumSv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpHum1
        '
        Me.grpHum1.Controls.Add(Me.btnHumPv1)
        Me.grpHum1.Controls.Add(Me.lblHumPv1)
        Me.grpHum1.Controls.Add(Me.btnHumSv1)
        Me.grpHum1.Controls.Add(Me.lblHumSv1)
        Me.grpHum1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpHum1.Location = New System.Drawing.Point(740, 20)
        Me.grpHum1.Name = "grpHum1"
        Me.grpHum1.Size = New System.Drawing.Size(236, 124)
        Me.grpHum1.TabIndex = 9
        Me.grpHum1.TabStop = False
        Me.grpHum1.Text = "XXXXXXXXXX"
        Me.grpHum1.Visible = False
        '
        'btnHumPv1
        '
        Me.btnHumPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHumPv1.Location = New System.Drawing.Point(164, 60)
        Me.btnHumPv1.Name = "btnHumPv1"
        Me.btnHumPv1.Size = New System.Drawing.Size(44, 24)
        Me.btnHumPv1.TabIndex = 3
        Me.btnHumPv1.UseVisualStyleBackColor = True
        '
        'lblHumPv1
        '
        Me.lblHumPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHumPv1.Location = New System.Drawing.Point(8, 60)
        Me.lblHumPv1.Name = "lblHumPv1"
        Me.lblHumPv1.Size = New System.Drawing.Size(140, 24)
        Me.lblHumPv1.TabIndex = 2
        Me.lblHumPv1.Text = "XXXXXXXXXX"
        Me.lblHumPv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHumSv1
        '
        Me.btnHumSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHumSv1.Location = New System.Drawing.Point(164, 28)
        Me.btnHumSv1.Name = "btnHumSv1"
        Me.btnHumSv1.Size = New System.Drawing.Size(44, 24)
        Me.btnHumSv1.TabIndex = 1
        Me.btnHumSv1.UseVisualStyleBackColor = True
        '
        'lblHumSv1
        '
        Me.lblHumSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHumSv1.Location = New System.Drawing.Point(8, 28)
        Me.lblHumSv1.Name = "lblHumSv1"
        Me.lblHumSv1.Size = New System.Drawing.Size(140, 24)
        Me.lblHumSv1.TabIndex = 0
        Me.lblHumSv1.Text = "XXXXXXXXXX"
        Me.lblHumSv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpDen2
        '
        Me.grpDen2.Controls.Add(Me.lblPtDenPv2)
        Me.grpDen2.Controls.Add(Me.cboThickDenPv2)
        Me.grpDen2.Controls.Add(Me.lblThickDenPv2)
        Me.grpDen2.Controls.Add(Me.btnDenPv2)
        Me.grpDen2.Controls.Add(Me.lblDenPv2)
        Me.grpDen2.Controls.Add(Me.btnDenSv2)
        Me.grpDen2.Controls.Add(Me.lblDenSv2)
        Me.grpDen2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDen2.Location = New System.Drawing.Point(496, 152)
        Me.grpDen2.Name = "grpDen2"
        Me.grpDen2.Size = New System.Drawing.Size(236, 124)
        Me.grpDen2.TabIndex = 7
        Me.grpDen2.TabStop = False
        Me.grpDen2.Text = "XXXXXXXXXX"
        '
        'lblPtDenPv2
        '
        Me.lblPtDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtDenPv2.Location = New System.Drawing.Point(204, 92)
        Me.lblPtDenPv2.Name = "lblPtDenPv2"
        Me.lblPtDenPv2.Size = New System.Drawing.Size(28, 24)
        Me.lblPtDenPv2.TabIndex = 13
        Me.lblPtDenPv2.Text = "XX"
        Me.lblPtDenPv2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtDenPv2.Visible = False
        '
        'cboThickDenPv2
        '
        Me.cboThickDenPv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickDenPv2.FormattingEnabled = True
        Me.cboThickDenPv2.Location = New System.Drawing.Point(164, 92)
        Me.cboThickDenPv2.Name = "cboThickDenPv2"
        Me.cboThickDenPv2.Size = New System.Drawing.Size(40, 24)
        Me.cboThickDenPv2.TabIndex = 5
        Me.cboThickDenPv2.Visible = False
        '
        'lblThickDenPv2
        '
        Me.lblThickDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickDenPv2.Location = New System.Drawing.Point(8, 92)
        Me.lblThickDenPv2.Name = "lblThickDenPv2"
        Me.lblThickDenPv2.Size = New System.Drawing.Size(148, 24)
        Me.lblThickDenPv2.TabIndex = 4
        Me.lblThickDenPv2.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickDenPv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickDenPv2.Visible = False
        '
        'btnDenPv2
        '
        Me.btnDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenPv2.Location = New System.Drawing.Point(164, 60)
        Me.btnDenPv2.Name = "btnDenPv2"
        Me.btnDenPv2.Size = New System.Drawing.Size(44, 24)
        Me.btnDenPv2.TabIndex = 3
        Me.btnDenPv2.UseVisualStyleBackColor = True
        '
        'lblDenPv2
        '
        Me.lblDenPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenPv2.Location = New System.Drawing.Point(8, 60)
        Me.lblDenPv2.Name = "lblDenPv2"
        Me.lblDenPv2.Size = New System.Drawing.Size(140, 24)
        Me.lblDenPv2.TabIndex = 2
        Me.lblDenPv2.Text = "XXXXXXXXXX"
        Me.lblDenPv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDenSv2
        '
        Me.btnDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenSv2.Location = New System.Drawing.Point(164, 28)
        Me.btnDenSv2.Name = "btnDenSv2"
        Me.btnDenSv2.Size = New System.Drawing.Size(44, 24)
        Me.btnDenSv2.TabIndex = 1
        Me.btnDenSv2.UseVisualStyleBackColor = True
        '
        'lblDenSv2
        '
        Me.lblDenSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenSv2.Location = New System.Drawing.Point(8, 28)
        Me.lblDenSv2.Name = "lblDenSv2"
        Me.lblDenSv2.Size = New System.Drawing.Size(140, 24)
        Me.lblDenSv2.TabIndex = 0
        Me.lblDenSv2.Text = "XXXXXXXXXX"
        Me.lblDenSv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr4
        '
        Me.grpThr4.Controls.Add(Me.lblPtThrPv4)
        Me.grpThr4.Controls.Add(Me.cboThickThrPv4)
        Me.grpThr4.Controls.Add(Me.lblThickThrPv4)
        Me.grpThr4.Controls.Add(Me.btnThrPv4)
        Me.grpThr4.Controls.Add(Me.lblThrPv4)
        Me.grpThr4.Controls.Add(Me.btnThrSv4)
        Me.grpThr4.Controls.Add(Me.lblThrSv4)
        Me.grpThr4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr4.Location = New System.Drawing.Point(252, 152)
        Me.grpThr4.Name = "grpThr4"
        Me.grpThr4.Size = New System.Drawing.Size(236, 124)
        Me.grpThr4.TabIndex = 3
        Me.grpThr4.TabStop = False
        Me.grpThr4.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv4
        '
        Me.lblPtThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv4.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv4.Name = "lblPtThrPv4"
        Me.lblPtThrPv4.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv4.TabIndex = 9
        Me.lblPtThrPv4.Text = "XX"
        Me.lblPtThrPv4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv4.Visible = False
        '
        'cboThickThrPv4
        '
        Me.cboThickThrPv4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv4.FormattingEnabled = True
        Me.cboThickThrPv4.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv4.Name = "cboThickThrPv4"
        Me.cboThickThrPv4.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv4.TabIndex = 5
        Me.cboThickThrPv4.Visible = False
        '
        'lblThickThrPv4
        '
        Me.lblThickThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv4.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv4.Name = "lblThickThrPv4"
        Me.lblThickThrPv4.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv4.TabIndex = 4
        Me.lblThickThrPv4.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickThrPv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv4.Visible = False
        '
        'btnThrPv4
        '
        Me.btnThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv4.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv4.Name = "btnThrPv4"
        Me.btnThrPv4.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv4.TabIndex = 3
        Me.btnThrPv4.UseVisualStyleBackColor = True
        '
        'lblThrPv4
        '
        Me.lblThrPv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv4.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv4.Name = "lblThrPv4"
        Me.lblThrPv4.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv4.TabIndex = 2
        Me.lblThrPv4.Text = "XXXXXXXXXX"
        Me.lblThrPv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv4
        '
        Me.btnThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv4.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv4.Name = "btnThrSv4"
        Me.btnThrSv4.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv4.TabIndex = 1
        Me.btnThrSv4.UseVisualStyleBackColor = True
        '
        'lblThrSv4
        '
        Me.lblThrSv4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv4.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv4.Name = "lblThrSv4"
        Me.lblThrSv4.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv4.TabIndex = 0
        Me.lblThrSv4.Text = "XXXXXXXXXX"
        Me.lblThrSv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpDen1
        '
        Me.grpDen1.Controls.Add(Me.lblPtDenPv1)
        Me.grpDen1.Controls.Add(Me.cboThickDenPv1)
        Me.grpDen1.Controls.Add(Me.lblThickDenPv1)
        Me.grpDen1.Controls.Add(Me.btnDenPv1)
        Me.grpDen1.Controls.Add(Me.lblDenPv1)
        Me.grpDen1.Controls.Add(Me.btnDenSv1)
        Me.grpDen1.Controls.Add(Me.lblDenSv1)
        Me.grpDen1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDen1.Location = New System.Drawing.Point(496, 20)
        Me.grpDen1.Name = "grpDen1"
        Me.grpDen1.Size = New System.Drawing.Size(236, 124)
        Me.grpDen1.TabIndex = 6
        Me.grpDen1.TabStop = False
        Me.grpDen1.Text = "XXXXXXXXXX"
        '
        'lblPtDenPv1
        '
        Me.lblPtDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtDenPv1.Location = New System.Drawing.Point(204, 92)
        Me.lblPtDenPv1.Name = "lblPtDenPv1"
        Me.lblPtDenPv1.Size = New System.Drawing.Size(28, 24)
        Me.lblPtDenPv1.TabIndex = 12
        Me.lblPtDenPv1.Text = "XX"
        Me.lblPtDenPv1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtDenPv1.Visible = False
        '
        'cboThickDenPv1
        '
        Me.cboThickDenPv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickDenPv1.FormattingEnabled = True
        Me.cboThickDenPv1.Location = New System.Drawing.Point(164, 92)
        Me.cboThickDenPv1.Name = "cboThickDenPv1"
        Me.cboThickDenPv1.Size = New System.Drawing.Size(40, 24)
        Me.cboThickDenPv1.TabIndex = 5
        Me.cboThickDenPv1.Visible = False
        '
        'lblThickDenPv1
        '
        Me.lblThickDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickDenPv1.Location = New System.Drawing.Point(8, 92)
        Me.lblThickDenPv1.Name = "lblThickDenPv1"
        Me.lblThickDenPv1.Size = New System.Drawing.Size(148, 24)
        Me.lblThickDenPv1.TabIndex = 4
        Me.lblThickDenPv1.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickDenPv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickDenPv1.Visible = False
        '
        'btnDenPv1
        '
        Me.btnDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenPv1.Location = New System.Drawing.Point(164, 60)
        Me.btnDenPv1.Name = "btnDenPv1"
        Me.btnDenPv1.Size = New System.Drawing.Size(44, 24)
        Me.btnDenPv1.TabIndex = 3
        Me.btnDenPv1.UseVisualStyleBackColor = True
        '
        'lblDenPv1
        '
        Me.lblDenPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenPv1.Location = New System.Drawing.Point(8, 60)
        Me.lblDenPv1.Name = "lblDenPv1"
        Me.lblDenPv1.Size = New System.Drawing.Size(140, 24)
        Me.lblDenPv1.TabIndex = 2
        Me.lblDenPv1.Text = "XXXXXXXXXX"
        Me.lblDenPv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDenSv1
        '
        Me.btnDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDenSv1.Location = New System.Drawing.Point(164, 28)
        Me.btnDenSv1.Name = "btnDenSv1"
        Me.btnDenSv1.Size = New System.Drawing.Size(44, 24)
        Me.btnDenSv1.TabIndex = 1
        Me.btnDenSv1.UseVisualStyleBackColor = True
        '
        'lblDenSv1
        '
        Me.lblDenSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenSv1.Location = New System.Drawing.Point(8, 28)
        Me.lblDenSv1.Name = "lblDenSv1"
        Me.lblDenSv1.Size = New System.Drawing.Size(140, 24)
        Me.lblDenSv1.TabIndex = 0
        Me.lblDenSv1.Text = "XXXXXXXXXX"
        Me.lblDenSv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr3
        '
        Me.grpThr3.Controls.Add(Me.lblPtThrPv3)
        Me.grpThr3.Controls.Add(Me.cboThickThrPv3)
        Me.grpThr3.Controls.Add(Me.lblThickThrPv3)
        Me.grpThr3.Controls.Add(Me.btnThrPv3)
        Me.grpThr3.Controls.Add(Me.lblThrPv3)
        Me.grpThr3.Controls.Add(Me.btnThrSv3)
        Me.grpThr3.Controls.Add(Me.lblThrSv3)
        Me.grpThr3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr3.Location = New System.Drawing.Point(8, 152)
        Me.grpThr3.Name = "grpThr3"
        Me.grpThr3.Size = New System.Drawing.Size(236, 124)
        Me.grpThr3.TabIndex = 2
        Me.grpThr3.TabStop = False
        Me.grpThr3.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv3
        '
        Me.lblPtThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv3.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv3.Name = "lblPtThrPv3"
        Me.lblPtThrPv3.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv3.TabIndex = 8
        Me.lblPtThrPv3.Text = "XX"
        Me.lblPtThrPv3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv3.Visible = False
        '
        'cboThickThrPv3
        '
        Me.cboThickThrPv3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv3.FormattingEnabled = True
        Me.cboThickThrPv3.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv3.Name = "cboThickThrPv3"
        Me.cboThickThrPv3.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv3.TabIndex = 5
        Me.cboThickThrPv3.Visible = False
        '
        'lblThickThrPv3
        '
        Me.lblThickThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv3.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv3.Name = "lblThickThrPv3"
        Me.lblThickThrPv3.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv3.TabIndex = 4
        Me.lblThickThrPv3.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickThrPv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv3.Visible = False
        '
        'btnThrPv3
        '
        Me.btnThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv3.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv3.Name = "btnThrPv3"
        Me.btnThrPv3.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv3.TabIndex = 3
        Me.btnThrPv3.UseVisualStyleBackColor = True
        '
        'lblThrPv3
        '
        Me.lblThrPv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv3.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv3.Name = "lblThrPv3"
        Me.lblThrPv3.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv3.TabIndex = 2
        Me.lblThrPv3.Text = "XXXXXXXXXX"
        Me.lblThrPv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv3
        '
        Me.btnThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv3.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv3.Name = "btnThrSv3"
        Me.btnThrSv3.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv3.TabIndex = 1
        Me.btnThrSv3.UseVisualStyleBackColor = True
        '
        'lblThrSv3
        '
        Me.lblThrSv3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv3.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv3.Name = "lblThrSv3"
        Me.lblThrSv3.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv3.TabIndex = 0
        Me.lblThrSv3.Text = "XXXXXXXXXX"
        Me.lblThrSv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr6
        '
        Me.grpThr6.Controls.Add(Me.lblPtThrPv6)
        Me.grpThr6.Controls.Add(Me.cboThickThrPv6)
        Me.grpThr6.Controls.Add(Me.lblThickThrPv6)
        Me.grpThr6.Controls.Add(Me.btnThrPv6)
        Me.grpThr6.Controls.Add(Me.lblThrPv6)
        Me.grpThr6.Controls.Add(Me.btnThrSv6)
        Me.grpThr6.Controls.Add(Me.lblThrSv6)
        Me.grpThr6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr6.Location = New System.Drawing.Point(252, 284)
        Me.grpThr6.Name = "grpThr6"
        Me.grpThr6.Size = New System.Drawing.Size(236, 124)
        Me.grpThr6.TabIndex = 5
        Me.grpThr6.TabStop = False
        Me.grpThr6.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv6
        '
        Me.lblPtThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv6.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv6.Name = "lblPtThrPv6"
        Me.lblPtThrPv6.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv6.TabIndex = 11
        Me.lblPtThrPv6.Text = "XX"
        Me.lblPtThrPv6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv6.Visible = False
        '
        'cboThickThrPv6
        '
        Me.cboThickThrPv6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv6.FormattingEnabled = True
        Me.cboThickThrPv6.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv6.Name = "cboThickThrPv6"
        Me.cboThickThrPv6.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv6.TabIndex = 5
        Me.cboThickThrPv6.Visible = False
        '
        'lblThickThrPv6
        '
        Me.lblThickThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv6.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv6.Name = "lblThickThrPv6"
        Me.lblThickThrPv6.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv6.TabIndex = 4
        Me.lblThickThrPv6.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickThrPv6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv6.Visible = False
        '
        'btnThrPv6
        '
        Me.btnThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv6.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv6.Name = "btnThrPv6"
        Me.btnThrPv6.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv6.TabIndex = 3
        Me.btnThrPv6.UseVisualStyleBackColor = True
        '
        'lblThrPv6
        '
        Me.lblThrPv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv6.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv6.Name = "lblThrPv6"
        Me.lblThrPv6.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv6.TabIndex = 2
        Me.lblThrPv6.Text = "XXXXXXXXXX"
        Me.lblThrPv6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv6
        '
        Me.btnThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv6.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv6.Name = "btnThrSv6"
        Me.btnThrSv6.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv6.TabIndex = 1
        Me.btnThrSv6.UseVisualStyleBackColor = True
        '
        'lblThrSv6
        '
        Me.lblThrSv6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv6.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv6.Name = "lblThrSv6"
        Me.lblThrSv6.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv6.TabIndex = 0
        Me.lblThrSv6.Text = "XXXXXXXXXX"
        Me.lblThrSv6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr5
        '
        Me.grpThr5.Controls.Add(Me.lblPtThrPv5)
        Me.grpThr5.Controls.Add(Me.cboThickThrPv5)
        Me.grpThr5.Controls.Add(Me.lblThickThrPv5)
        Me.grpThr5.Controls.Add(Me.btnThrPv5)
        Me.grpThr5.Controls.Add(Me.lblThrPv5)
        Me.grpThr5.Controls.Add(Me.btnThrSv5)
        Me.grpThr5.Controls.Add(Me.lblThrSv5)
        Me.grpThr5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr5.Location = New System.Drawing.Point(8, 284)
        Me.grpThr5.Name = "grpThr5"
        Me.grpThr5.Size = New System.Drawing.Size(236, 124)
        Me.grpThr5.TabIndex = 4
        Me.grpThr5.TabStop = False
        Me.grpThr5.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv5
        '
        Me.lblPtThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv5.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv5.Name = "lblPtThrPv5"
        Me.lblPtThrPv5.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv5.TabIndex = 10
        Me.lblPtThrPv5.Text = "XX"
        Me.lblPtThrPv5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv5.Visible = False
        '
        'cboThickThrPv5
        '
        Me.cboThickThrPv5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv5.FormattingEnabled = True
        Me.cboThickThrPv5.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv5.Name = "cboThickThrPv5"
        Me.cboThickThrPv5.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv5.TabIndex = 5
        Me.cboThickThrPv5.Visible = False
        '
        'lblThickThrPv5
        '
        Me.lblThickThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv5.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv5.Name = "lblThickThrPv5"
        Me.lblThickThrPv5.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv5.TabIndex = 4
        Me.lblThickThrPv5.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickThrPv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv5.Visible = False
        '
        'btnThrPv5
        '
        Me.btnThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv5.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv5.Name = "btnThrPv5"
        Me.btnThrPv5.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv5.TabIndex = 3
        Me.btnThrPv5.UseVisualStyleBackColor = True
        '
        'lblThrPv5
        '
        Me.lblThrPv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv5.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv5.Name = "lblThrPv5"
        Me.lblThrPv5.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv5.TabIndex = 2
        Me.lblThrPv5.Text = "XXXXXXXXXX"
        Me.lblThrPv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv5
        '
        Me.btnThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv5.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv5.Name = "btnThrSv5"
        Me.btnThrSv5.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv5.TabIndex = 1
        Me.btnThrSv5.UseVisualStyleBackColor = True
        '
        'lblThrSv5
        '
        Me.lblThrSv5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv5.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv5.Name = "lblThrSv5"
        Me.lblThrSv5.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv5.TabIndex = 0
        Me.lblThrSv5.Text = "XXXXXXXXXX"
        Me.lblThrSv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr2
        '
        Me.grpThr2.Controls.Add(Me.lblPtThrPv2)
        Me.grpThr2.Controls.Add(Me.cboThickThrPv2)
        Me.grpThr2.Controls.Add(Me.lblThickThrPv2)
        Me.grpThr2.Controls.Add(Me.btnThrPv2)
        Me.grpThr2.Controls.Add(Me.lblThrPv2)
        Me.grpThr2.Controls.Add(Me.btnThrSv2)
        Me.grpThr2.Controls.Add(Me.lblThrSv2)
        Me.grpThr2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr2.Location = New System.Drawing.Point(252, 20)
        Me.grpThr2.Name = "grpThr2"
        Me.grpThr2.Size = New System.Drawing.Size(236, 124)
        Me.grpThr2.TabIndex = 1
        Me.grpThr2.TabStop = False
        Me.grpThr2.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv2
        '
        Me.lblPtThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv2.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv2.Name = "lblPtThrPv2"
        Me.lblPtThrPv2.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv2.TabIndex = 7
        Me.lblPtThrPv2.Text = "XX"
        Me.lblPtThrPv2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv2.Visible = False
        '
        'cboThickThrPv2
        '
        Me.cboThickThrPv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv2.FormattingEnabled = True
        Me.cboThickThrPv2.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv2.Name = "cboThickThrPv2"
        Me.cboThickThrPv2.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv2.TabIndex = 5
        Me.cboThickThrPv2.Visible = False
        '
        'lblThickThrPv2
        '
        Me.lblThickThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv2.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv2.Name = "lblThickThrPv2"
        Me.lblThickThrPv2.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv2.TabIndex = 4
        Me.lblThickThrPv2.Text = "XXXXXXXXXXXXXXX"
        Me.lblThickThrPv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv2.Visible = False
        '
        'btnThrPv2
        '
        Me.btnThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv2.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv2.Name = "btnThrPv2"
        Me.btnThrPv2.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv2.TabIndex = 3
        Me.btnThrPv2.UseVisualStyleBackColor = True
        '
        'lblThrPv2
        '
        Me.lblThrPv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv2.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv2.Name = "lblThrPv2"
        Me.lblThrPv2.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv2.TabIndex = 2
        Me.lblThrPv2.Text = "XXXXXXXXXX"
        Me.lblThrPv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv2
        '
        Me.btnThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv2.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv2.Name = "btnThrSv2"
        Me.btnThrSv2.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv2.TabIndex = 1
        Me.btnThrSv2.UseVisualStyleBackColor = True
        '
        'lblThrSv2
        '
        Me.lblThrSv2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv2.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv2.Name = "lblThrSv2"
        Me.lblThrSv2.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv2.TabIndex = 0
        Me.lblThrSv2.Text = "XXXXXXXXXX"
        Me.lblThrSv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpThr1
        '
        Me.grpThr1.Controls.Add(Me.lblPtThrPv1)
        Me.grpThr1.Controls.Add(Me.cboThickThrPv1)
        Me.grpThr1.Controls.Add(Me.lblThickThrPv1)
        Me.grpThr1.Controls.Add(Me.btnThrPv1)
        Me.grpThr1.Controls.Add(Me.lblThrPv1)
        Me.grpThr1.Controls.Add(Me.btnThrSv1)
        Me.grpThr1.Controls.Add(Me.lblThrSv1)
        Me.grpThr1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpThr1.Location = New System.Drawing.Point(8, 20)
        Me.grpThr1.Name = "grpThr1"
        Me.grpThr1.Size = New System.Drawing.Size(236, 124)
        Me.grpThr1.TabIndex = 0
        Me.grpThr1.TabStop = False
        Me.grpThr1.Text = "XXXXXXXXXX"
        '
        'lblPtThrPv1
        '
        Me.lblPtThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPtThrPv1.Location = New System.Drawing.Point(204, 92)
        Me.lblPtThrPv1.Name = "lblPtThrPv1"
        Me.lblPtThrPv1.Size = New System.Drawing.Size(28, 24)
        Me.lblPtThrPv1.TabIndex = 6
        Me.lblPtThrPv1.Text = "Pt"
        Me.lblPtThrPv1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPtThrPv1.Visible = False
        '
        'cboThickThrPv1
        '
        Me.cboThickThrPv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboThickThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboThickThrPv1.FormattingEnabled = True
        Me.cboThickThrPv1.Location = New System.Drawing.Point(164, 92)
        Me.cboThickThrPv1.Name = "cboThickThrPv1"
        Me.cboThickThrPv1.Size = New System.Drawing.Size(40, 24)
        Me.cboThickThrPv1.TabIndex = 5
        Me.cboThickThrPv1.Visible = False
        '
        'lblThickThrPv1
        '
        Me.lblThickThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThickThrPv1.Location = New System.Drawing.Point(8, 92)
        Me.lblThickThrPv1.Name = "lblThickThrPv1"
        Me.lblThickThrPv1.Size = New System.Drawing.Size(148, 24)
        Me.lblThickThrPv1.TabIndex = 4
        Me.lblThickThrPv1.Text = "Thickness of PV Line"
        Me.lblThickThrPv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblThickThrPv1.Visible = False
        '
        'btnThrPv1
        '
        Me.btnThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrPv1.Location = New System.Drawing.Point(164, 60)
        Me.btnThrPv1.Name = "btnThrPv1"
        Me.btnThrPv1.Size = New System.Drawing.Size(44, 24)
        Me.btnThrPv1.TabIndex = 3
        Me.btnThrPv1.UseVisualStyleBackColor = True
        '
        'lblThrPv1
        '
        Me.lblThrPv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrPv1.Location = New System.Drawing.Point(8, 60)
        Me.lblThrPv1.Name = "lblThrPv1"
        Me.lblThrPv1.Size = New System.Drawing.Size(140, 24)
        Me.lblThrPv1.TabIndex = 2
        Me.lblThrPv1.Text = "PV Line"
        Me.lblThrPv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnThrSv1
        '
        Me.btnThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnThrSv1.Location = New System.Drawing.Point(164, 28)
        Me.btnThrSv1.Name = "btnThrSv1"
        Me.btnThrSv1.Size = New System.Drawing.Size(44, 24)
        Me.btnThrSv1.TabIndex = 1
        Me.btnThrSv1.UseVisualStyleBackColor = True
        '
        'lblThrSv1
        '
        Me.lblThrSv1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThrSv1.Location = New System.Drawing.Point(8, 28)
        Me.lblThrSv1.Name = "lblThrSv1"
        Me.lblThrSv1.Size = New System.Drawing.Size(140, 24)
        Me.lblThrSv1.TabIndex = 0
        Me.lblThrSv1.Text = "SV Line"
        Me.lblThrSv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnnounce4
        '
        Me.lblAnnounce4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAnnounce4.Location = New System.Drawing.Point(500, 292)
        Me.lblAnnounce4.Name = "lblAnnounce4"
        Me.lblAnnounce4.Size = New System.Drawing.Size(476, 116)
        Me.lblAnnounce4.TabIndex = 8
        Me.lblAnnounce4.Text = "XXXXXXXXXXXXXXXXXX"
        '
        'btnReload
        '
        Me.btnReload.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReload.Location = New System.Drawing.Point(752, 4)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(80, 40)
        Me.btnReload.TabIndex = 2
        Me.btnReload.Text = "XXXXX"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'frmSetIniEx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.btnReload)
        Me.Controls.Add(Me.tabCtrl)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetIniEx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XXXXX"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCtrl.ResumeLayout(False)
        Me.tabCommon.ResumeLayout(False)
        Me.tabCommon.PerformLayout()
        Me.grpUnitNo.ResumeLayout(False)
        Me.grpUnitNoDen.ResumeLayout(False)
        Me.grpUnitNoDen.PerformLayout()
        Me.grpUnitNoThr.ResumeLayout(False)
        Me.grpUnitNoThr.PerformLayout()
        Me.tabGraph.ResumeLayout(False)
        Me.grpColor.ResumeLayout(False)
        Me.grpThrDen.ResumeLayout(False)
        Me.grpComm.ResumeLayout(False)
        Me.grpBothHistory.ResumeLayout(False)
        Me.grpHum2.ResumeLayout(False)
        Me.grpHum1.ResumeLayout(False)
        Me.grpDen2.ResumeLayout(False)
        Me.grpThr4.ResumeLayout(False)
        Me.grpDen1.ResumeLayout(False)
        Me.grpThr3.ResumeLayout(False)
        Me.grpThr6.ResumeLayout(False)
        Me.grpThr5.ResumeLayout(False)
        Me.grpThr2.ResumeLayout(False)
        Me.grpThr1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
