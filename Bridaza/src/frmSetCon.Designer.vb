<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetCon
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetCon))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnReCheck = New System.Windows.Forms.Button()
        Me.pnlThr1 = New System.Windows.Forms.Panel()
        Me.rdoThrOff1 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn1 = New System.Windows.Forms.RadioButton()
        Me.lblThr1 = New System.Windows.Forms.Label()
        Me.pnlThr2 = New System.Windows.Forms.Panel()
        Me.rdoThrOff2 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn2 = New System.Windows.Forms.RadioButton()
        Me.lblThr2 = New System.Windows.Forms.Label()
        Me.pnlThr3 = New System.Windows.Forms.Panel()
        Me.rdoThrOff3 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn3 = New System.Windows.Forms.RadioButton()
        Me.lblThr3 = New System.Windows.Forms.Label()
        Me.pnlThr4 = New System.Windows.Forms.Panel()
        Me.lblThr4 = New System.Windows.Forms.Label()
        Me.rdoThrOff4 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn4 = New System.Windows.Forms.RadioButton()
        Me.pnlThr5 = New System.Windows.Forms.Panel()
        Me.rdoThrOff5 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn5 = New System.Windows.Forms.RadioButton()
        Me.lblThr5 = New System.Windows.Forms.Label()
        Me.pnlThr6 = New System.Windows.Forms.Panel()
        Me.rdoThrOff6 = New System.Windows.Forms.RadioButton()
        Me.rdoThrOn6 = New System.Windows.Forms.RadioButton()
        Me.lblThr6 = New System.Windows.Forms.Label()
        Me.pnlDen1 = New System.Windows.Forms.Panel()
        Me.rdoDenOff1 = New System.Windows.Forms.RadioButton()
        Me.rdoDenOn1 = New System.Windows.Forms.RadioButton()
        Me.lblDen1 = New System.Windows.Forms.Label()
        Me.pnlDen2 = New System.Windows.Forms.Panel()
        Me.lblDen2 = New System.Windows.Forms.Label()
        Me.rdoDenOff2 = New System.Windows.Forms.RadioButton()
        Me.rdoDenOn2 = New System.Windows.Forms.RadioButton()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlThr1.SuspendLayout()
        Me.pnlThr2.SuspendLayout()
        Me.pnlThr3.SuspendLayout()
        Me.pnlThr4.SuspendLayout()
        Me.pnlThr5.SuspendLayout()
        Me.pnlThr6.SuspendLayout()
        Me.pnlDen1.SuspendLayout()
        Me.pnlDen2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(244, 424)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 9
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
        Me.btnHelp.Location = New System.Drawing.Point(360, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.Text = "XXXXX"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(132, 424)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 40)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "XXXXX"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnReCheck
        '
        Me.btnReCheck.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReCheck.Location = New System.Drawing.Point(272, 4)
        Me.btnReCheck.Name = "btnReCheck"
        Me.btnReCheck.Size = New System.Drawing.Size(80, 40)
        Me.btnReCheck.TabIndex = 10
        Me.btnReCheck.Text = "XXXXX"
        Me.btnReCheck.UseVisualStyleBackColor = True
        '
        'pnlThr1
        '
        Me.pnlThr1.Controls.Add(Me.rdoThrOff1)
        Me.pnlThr1.Controls.Add(Me.rdoThrOn1)
        Me.pnlThr1.Controls.Add(Me.lblThr1)
        Me.pnlThr1.Location = New System.Drawing.Point(8, 60)
        Me.pnlThr1.Name = "pnlThr1"
        Me.pnlThr1.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr1.TabIndex = 0
        '
        'rdoThrOff1
        '
        Me.rdoThrOff1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff1.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff1.Location = New System.Drawing.Point(264, 8)
        Me.rdoThrOff1.Name = "rdoThrOff1"
        Me.rdoThrOff1.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff1.TabIndex = 1
        Me.rdoThrOff1.Text = "XXX"
        Me.rdoThrOff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff1.UseVisualStyleBackColor = True
        '
        'rdoThrOn1
        '
        Me.rdoThrOn1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn1.Location = New System.Drawing.Point(328, 8)
        Me.rdoThrOn1.Name = "rdoThrOn1"
        Me.rdoThrOn1.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn1.TabIndex = 2
        Me.rdoThrOn1.Text = "XXX"
        Me.rdoThrOn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn1.UseVisualStyleBackColor = True
        '
        'lblThr1
        '
        Me.lblThr1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr1.Location = New System.Drawing.Point(8, 12)
        Me.lblThr1.Name = "lblThr1"
        Me.lblThr1.Size = New System.Drawing.Size(228, 24)
        Me.lblThr1.TabIndex = 0
        Me.lblThr1.Text = "XXXXXXXX"
        Me.lblThr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlThr2
        '
        Me.pnlThr2.Controls.Add(Me.rdoThrOff2)
        Me.pnlThr2.Controls.Add(Me.rdoThrOn2)
        Me.pnlThr2.Controls.Add(Me.lblThr2)
        Me.pnlThr2.Location = New System.Drawing.Point(8, 104)
        Me.pnlThr2.Name = "pnlThr2"
        Me.pnlThr2.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr2.TabIndex = 1
        '
        'rdoThrOff2
        '
        Me.rdoThrOff2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff2.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff2.Location = New System.Drawing.Point(264, 6)
        Me.rdoThrOff2.Name = "rdoThrOff2"
        Me.rdoThrOff2.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff2.TabIndex = 1
        Me.rdoThrOff2.Text = "XXX"
        Me.rdoThrOff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff2.UseVisualStyleBackColor = True
        '
        'rdoThrOn2
        '
        Me.rdoThrOn2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn2.Location = New System.Drawing.Point(328, 6)
        Me.rdoThrOn2.Name = "rdoThrOn2"
        Me.rdoThrOn2.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn2.TabIndex = 2
        Me.rdoThrOn2.Text = "XXX"
        Me.rdoThrOn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn2.UseVisualStyleBackColor = True
        '
        'lblThr2
        '
        Me.lblThr2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr2.Location = New System.Drawing.Point(8, 10)
        Me.lblThr2.Name = "lblThr2"
        Me.lblThr2.Size = New System.Drawing.Size(228, 24)
        Me.lblThr2.TabIndex = 0
        Me.lblThr2.Text = "XXXXXXXX"
        Me.lblThr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlThr3
        '
        Me.pnlThr3.Controls.Add(Me.rdoThrOff3)
        Me.pnlThr3.Controls.Add(Me.rdoThrOn3)
        Me.pnlThr3.Controls.Add(Me.lblThr3)
        Me.pnlThr3.Location = New System.Drawing.Point(8, 148)
        Me.pnlThr3.Name = "pnlThr3"
        Me.pnlThr3.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr3.TabIndex = 2
        '
        'rdoThrOff3
        '
        Me.rdoThrOff3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff3.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff3.Location = New System.Drawing.Point(264, 6)
        Me.rdoThrOff3.Name = "rdoThrOff3"
        Me.rdoThrOff3.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff3.TabIndex = 1
        Me.rdoThrOff3.Text = "XXX"
        Me.rdoThrOff3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff3.UseVisualStyleBackColor = True
        '
        'rdoThrOn3
        '
        Me.rdoThrOn3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn3.Location = New System.Drawing.Point(328, 6)
        Me.rdoThrOn3.Name = "rdoThrOn3"
        Me.rdoThrOn3.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn3.TabIndex = 2
        Me.rdoThrOn3.Text = "XXX"
        Me.rdoThrOn3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn3.UseVisualStyleBackColor = True
        '
        'lblThr3
        '
        Me.lblThr3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr3.Location = New System.Drawing.Point(8, 10)
        Me.lblThr3.Name = "lblThr3"
        Me.lblThr3.Size = New System.Drawing.Size(228, 24)
        Me.lblThr3.TabIndex = 0
        Me.lblThr3.Text = "XXXXXXXX"
        Me.lblThr3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlThr4
        '
        Me.pnlThr4.Controls.Add(Me.lblThr4)
        Me.pnlThr4.Controls.Add(Me.rdoThrOff4)
        Me.pnlThr4.Controls.Add(Me.rdoThrOn4)
        Me.pnlThr4.Location = New System.Drawing.Point(8, 192)
        Me.pnlThr4.Name = "pnlThr4"
        Me.pnlThr4.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr4.TabIndex = 3
        '
        'lblThr4
        '
        Me.lblThr4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr4.Location = New System.Drawing.Point(8, 10)
        Me.lblThr4.Name = "lblThr4"
        Me.lblThr4.Size = New System.Drawing.Size(228, 24)
        Me.lblThr4.TabIndex = 0
        Me.lblThr4.Text = "XXXXXXXX"
        Me.lblThr4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoThrOff4
        '
        Me.rdoThrOff4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff4.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff4.Location = New System.Drawing.Point(264, 6)
        Me.rdoThrOff4.Name = "rdoThrOff4"
        Me.rdoThrOff4.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff4.TabIndex = 1
        Me.rdoThrOff4.Text = "XXX"
        Me.rdoThrOff4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff4.UseVisualStyleBackColor = True
        '
        'rdoThrOn4
        '
        Me.rdoThrOn4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn4.Location = New System.Drawing.Point(328, 6)
        Me.rdoThrOn4.Name = "rdoThrOn4"
        Me.rdoThrOn4.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn4.TabIndex = 2
        Me.rdoThrOn4.Text = "XXX"
        Me.rdoThrOn4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn4.UseVisualStyleBackColor = True
        '
        'pnlThr5
        '
        Me.pnlThr5.Controls.Add(Me.rdoThrOff5)
        Me.pnlThr5.Controls.Add(Me.rdoThrOn5)
        Me.pnlThr5.Controls.Add(Me.lblThr5)
        Me.pnlThr5.Location = New System.Drawing.Point(8, 236)
        Me.pnlThr5.Name = "pnlThr5"
        Me.pnlThr5.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr5.TabIndex = 4
        '
        'rdoThrOff5
        '
        Me.rdoThrOff5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff5.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff5.Location = New System.Drawing.Point(264, 6)
        Me.rdoThrOff5.Name = "rdoThrOff5"
        Me.rdoThrOff5.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff5.TabIndex = 1
        Me.rdoThrOff5.Text = "XXX"
        Me.rdoThrOff5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff5.UseVisualStyleBackColor = True
        '
        'rdoThrOn5
        '
        Me.rdoThrOn5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn5.Location = New System.Drawing.Point(328, 6)
        Me.rdoThrOn5.Name = "rdoThrOn5"
        Me.rdoThrOn5.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn5.TabIndex = 2
        Me.rdoThrOn5.Text = "XXX"
        Me.rdoThrOn5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn5.UseVisualStyleBackColor = True
        '
        'lblThr5
        '
        Me.lblThr5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr5.Location = New System.Drawing.Point(8, 10)
        Me.lblThr5.Name = "lblThr5"
        Me.lblThr5.Size = New System.Drawing.Size(228, 24)
        Me.lblThr5.TabIndex = 0
        Me.lblThr5.Text = "XXXXXXXX"
        Me.lblThr5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlThr6
        '
        Me.pnlThr6.Controls.Add(Me.rdoThrOff6)
        Me.pnlThr6.Controls.Add(Me.rdoThrOn6)
        Me.pnlThr6.Controls.Add(Me.lblThr6)
        Me.pnlThr6.Location = New System.Drawing.Point(8, 280)
        Me.pnlThr6.Name = "pnlThr6"
        Me.pnlThr6.Size = New System.Drawing.Size(432, 44)
        Me.pnlThr6.TabIndex = 5
        '
        'rdoThrOff6
        '
        Me.rdoThrOff6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOff6.BackColor = System.Drawing.SystemColors.Control
        Me.rdoThrOff6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOff6.Location = New System.Drawing.Point(264, 6)
        Me.rdoThrOff6.Name = "rdoThrOff6"
        Me.rdoThrOff6.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOff6.TabIndex = 1
        Me.rdoThrOff6.Text = "XXX"
        Me.rdoThrOff6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOff6.UseVisualStyleBackColor = True
        '
        'rdoThrOn6
        '
        Me.rdoThrOn6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoThrOn6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoThrOn6.Location = New System.Drawing.Point(328, 6)
        Me.rdoThrOn6.Name = "rdoThrOn6"
        Me.rdoThrOn6.Size = New System.Drawing.Size(56, 32)
        Me.rdoThrOn6.TabIndex = 2
        Me.rdoThrOn6.Text = "XXX"
        Me.rdoThrOn6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoThrOn6.UseVisualStyleBackColor = True
        '
        'lblThr6
        '
        Me.lblThr6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblThr6.Location = New System.Drawing.Point(8, 10)
        Me.lblThr6.Name = "lblThr6"
        Me.lblThr6.Size = New System.Drawing.Size(228, 24)
        Me.lblThr6.TabIndex = 0
        Me.lblThr6.Text = "XXXXXXXX"
        Me.lblThr6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDen1
        '
        Me.pnlDen1.Controls.Add(Me.rdoDenOff1)
        Me.pnlDen1.Controls.Add(Me.rdoDenOn1)
        Me.pnlDen1.Controls.Add(Me.lblDen1)
        Me.pnlDen1.Location = New System.Drawing.Point(8, 324)
        Me.pnlDen1.Name = "pnlDen1"
        Me.pnlDen1.Size = New System.Drawing.Size(432, 44)
        Me.pnlDen1.TabIndex = 6
        '
        'rdoDenOff1
        '
        Me.rdoDenOff1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOff1.BackColor = System.Drawing.SystemColors.Control
        Me.rdoDenOff1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOff1.Location = New System.Drawing.Point(264, 6)
        Me.rdoDenOff1.Name = "rdoDenOff1"
        Me.rdoDenOff1.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOff1.TabIndex = 1
        Me.rdoDenOff1.Text = "XXX"
        Me.rdoDenOff1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOff1.UseVisualStyleBackColor = True
        '
        'rdoDenOn1
        '
        Me.rdoDenOn1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOn1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOn1.Location = New System.Drawing.Point(328, 6)
        Me.rdoDenOn1.Name = "rdoDenOn1"
        Me.rdoDenOn1.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOn1.TabIndex = 2
        Me.rdoDenOn1.Text = "XXX"
        Me.rdoDenOn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOn1.UseVisualStyleBackColor = True
        '
        'lblDen1
        '
        Me.lblDen1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDen1.Location = New System.Drawing.Point(8, 10)
        Me.lblDen1.Name = "lblDen1"
        Me.lblDen1.Size = New System.Drawing.Size(228, 24)
        Me.lblDen1.TabIndex = 0
        Me.lblDen1.Text = "XXXXXXXX"
        Me.lblDen1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDen2
        '
        Me.pnlDen2.Controls.Add(Me.lblDen2)
        Me.pnlDen2.Controls.Add(Me.rdoDenOff2)
        Me.pnlDen2.Controls.Add(Me.rdoDenOn2)
        Me.pnlDen2.Location = New System.Drawing.Point(8, 368)
        Me.pnlDen2.Name = "pnlDen2"
        Me.pnlDen2.Size = New System.Drawing.Size(432, 44)
        Me.pnlDen2.TabIndex = 7
        '
        'lblDen2
        '
        Me.lblDen2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDen2.Location = New System.Drawing.Point(8, 10)
        Me.lblDen2.Name = "lblDen2"
        Me.lblDen2.Size = New System.Drawing.Size(228, 24)
        Me.lblDen2.TabIndex = 0
        Me.lblDen2.Text = "XXXXXXXX"
        Me.lblDen2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoDenOff2
        '
        Me.rdoDenOff2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOff2.BackColor = System.Drawing.SystemColors.Control
        Me.rdoDenOff2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOff2.Location = New System.Drawing.Point(264, 6)
        Me.rdoDenOff2.Name = "rdoDenOff2"
        Me.rdoDenOff2.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOff2.TabIndex = 1
        Me.rdoDenOff2.Text = "XXX"
        Me.rdoDenOff2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOff2.UseVisualStyleBackColor = True
        '
        'rdoDenOn2
        '
        Me.rdoDenOn2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoDenOn2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoDenOn2.Location = New System.Drawing.Point(328, 6)
        Me.rdoDenOn2.Name = "rdoDenOn2"
        Me.rdoDenOn2.Size = New System.Drawing.Size(56, 32)
        Me.rdoDenOn2.TabIndex = 2
        Me.rdoDenOn2.Text = "XXX"
        Me.rdoDenOn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoDenOn2.UseVisualStyleBackColor = True
        '
        'frmSetCon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(448, 476)
        Me.Controls.Add(Me.pnlDen2)
        Me.Controls.Add(Me.pnlDen1)
        Me.Controls.Add(Me.pnlThr6)
        Me.Controls.Add(Me.pnlThr5)
        Me.Controls.Add(Me.pnlThr4)
        Me.Controls.Add(Me.pnlThr3)
        Me.Controls.Add(Me.pnlThr2)
        Me.Controls.Add(Me.pnlThr1)
        Me.Controls.Add(Me.btnReCheck)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetCon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XXXXX"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlThr1.ResumeLayout(False)
        Me.pnlThr2.ResumeLayout(False)
        Me.pnlThr3.ResumeLayout(False)
        Me.pnlThr4.ResumeLayout(False)
        Me.pnlThr5.ResumeLayout(False)
        Me.pnlThr6.ResumeLayout(False)
        Me.pnlDen1.ResumeLayout(False)
        Me.pnlDen2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnReCheck As System.Windows.Forms.Button
    Friend WithEvents pnlThr1 As System.Windows.Forms.Panel
    Friend WithEvents rdoThrOff1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblThr1 As System.Windows.Forms.Label
    Friend WithEvents pnlThr2 As System.Windows.Forms.Panel
    Friend WithEvents rdoThrOff2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblThr2 As System.Windows.Forms.Label
    Friend WithEvents pnlThr3 As System.Windows.Forms.Panel
    Friend WithEvents pnlThr4 As System.Windows.Forms.Panel
    Friend WithEvents rdoThrOff3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblThr3 As System.Windows.Forms.Label
    Friend WithEvents lblThr4 As System.Windows.Forms.Label
    Friend WithEvents rdoThrOff4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn4 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlThr5 As System.Windows.Forms.Panel
    Friend WithEvents rdoThrOff5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn5 As System.Windows.Forms.RadioButton
    Friend WithEvents lblThr5 As System.Windows.Forms.Label
    Friend WithEvents pnlThr6 As System.Windows.Forms.Panel
    Friend WithEvents rdoThrOff6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoThrOn6 As System.Windows.Forms.RadioButton
    Friend WithEvents lblThr6 As System.Windows.Forms.Label
    Friend WithEvents pnlDen1 As System.Windows.Forms.Panel
    Friend WithEvents rdoDenOff1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDenOn1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblDen1 As System.Windows.Forms.Label
    Friend WithEvents pnlDen2 As System.Windows.Forms.Panel
    Friend WithEvents lblDen2 As System.Windows.Forms.Label
    Friend WithEvents rdoDenOff2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDenOn2 As System.Windows.Forms.RadioButton

End Class
