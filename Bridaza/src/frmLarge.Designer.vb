<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLarge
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpUnit = New System.Windows.Forms.GroupBox
        Me.lblTitlePv = New System.Windows.Forms.Label
        Me.lblTitleSv = New System.Windows.Forms.Label
        Me.lblValuePv = New System.Windows.Forms.Label
        Me.lblValueSv = New System.Windows.Forms.Label
        Me.lblUnitPv = New System.Windows.Forms.Label
        Me.lblUnitSv = New System.Windows.Forms.Label
        Me.chtLarge = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblSv = New System.Windows.Forms.Label
        Me.lblPv = New System.Windows.Forms.Label
        Me.lblBlue = New System.Windows.Forms.Label
        Me.lblRed = New System.Windows.Forms.Label
        Me.grpType = New System.Windows.Forms.GroupBox
        Me.btnScale = New System.Windows.Forms.Button
        Me.rdoAutoScale = New System.Windows.Forms.RadioButton
        Me.lblMinScale = New System.Windows.Forms.Label
        Me.lblMaxScale = New System.Windows.Forms.Label
        Me.rdoManuScale = New System.Windows.Forms.RadioButton
        Me.txtMinScale = New Bridaza.MyTextBox
        Me.txtMaxScale = New Bridaza.MyTextBox
        Me.grpUnit.SuspendLayout()
        CType(Me.chtLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpType.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpUnit
        '
        Me.grpUnit.Controls.Add(Me.lblTitlePv)
        Me.grpUnit.Controls.Add(Me.lblTitleSv)
        Me.grpUnit.Controls.Add(Me.lblValuePv)
        Me.grpUnit.Controls.Add(Me.lblValueSv)
        Me.grpUnit.Controls.Add(Me.lblUnitPv)
        Me.grpUnit.Controls.Add(Me.lblUnitSv)
        Me.grpUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUnit.Location = New System.Drawing.Point(8, 8)
        Me.grpUnit.Name = "grpUnit"
        Me.grpUnit.Size = New System.Drawing.Size(232, 64)
        Me.grpUnit.TabIndex = 82
        Me.grpUnit.TabStop = False
        Me.grpUnit.Text = "XXXXXXXXXX"
        '
        'lblTitlePv
        '
        Me.lblTitlePv.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitlePv.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitlePv.Location = New System.Drawing.Point(8, 18)
        Me.lblTitlePv.Name = "lblTitlePv"
        Me.lblTitlePv.Size = New System.Drawing.Size(112, 16)
        Me.lblTitlePv.TabIndex = 67
        Me.lblTitlePv.Text = "XXXXXXXXXX"
        Me.lblTitlePv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleSv
        '
        Me.lblTitleSv.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleSv.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitleSv.Location = New System.Drawing.Point(8, 40)
        Me.lblTitleSv.Name = "lblTitleSv"
        Me.lblTitleSv.Size = New System.Drawing.Size(112, 16)
        Me.lblTitleSv.TabIndex = 68
        Me.lblTitleSv.Text = "XXXXXXXXXX"
        Me.lblTitleSv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValuePv
        '
        Me.lblValuePv.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValuePv.Location = New System.Drawing.Point(128, 16)
        Me.lblValuePv.Name = "lblValuePv"
        Me.lblValuePv.Size = New System.Drawing.Size(57, 20)
        Me.lblValuePv.TabIndex = 69
        Me.lblValuePv.Text = "-999.9"
        Me.lblValuePv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValueSv
        '
        Me.lblValueSv.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValueSv.Location = New System.Drawing.Point(128, 36)
        Me.lblValueSv.Name = "lblValueSv"
        Me.lblValueSv.Size = New System.Drawing.Size(57, 20)
        Me.lblValueSv.TabIndex = 70
        Me.lblValueSv.Text = "-999.9"
        Me.lblValueSv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitPv
        '
        Me.lblUnitPv.AutoSize = True
        Me.lblUnitPv.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnitPv.Location = New System.Drawing.Point(192, 20)
        Me.lblUnitPv.Name = "lblUnitPv"
        Me.lblUnitPv.Size = New System.Drawing.Size(17, 15)
        Me.lblUnitPv.TabIndex = 71
        Me.lblUnitPv.Text = "X"
        '
        'lblUnitSv
        '
        Me.lblUnitSv.AutoSize = True
        Me.lblUnitSv.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnitSv.Location = New System.Drawing.Point(192, 40)
        Me.lblUnitSv.Name = "lblUnitSv"
        Me.lblUnitSv.Size = New System.Drawing.Size(17, 15)
        Me.lblUnitSv.TabIndex = 72
        Me.lblUnitSv.Text = "X"
        '
        'chtLarge
        '
        Me.chtLarge.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtLarge.Cursor = System.Windows.Forms.Cursors.Default
        Me.chtLarge.Location = New System.Drawing.Point(4, 76)
        Me.chtLarge.Name = "chtLarge"
        Me.chtLarge.Size = New System.Drawing.Size(1008, 656)
        Me.chtLarge.TabIndex = 79
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(928, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "XXXXX"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblSv
        '
        Me.lblSv.BackColor = System.Drawing.Color.Transparent
        Me.lblSv.Location = New System.Drawing.Point(780, 32)
        Me.lblSv.Name = "lblSv"
        Me.lblSv.Size = New System.Drawing.Size(109, 16)
        Me.lblSv.TabIndex = 89
        Me.lblSv.Text = "XXXXXXX XXXXX"
        Me.lblSv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPv
        '
        Me.lblPv.BackColor = System.Drawing.Color.Transparent
        Me.lblPv.Location = New System.Drawing.Point(780, 16)
        Me.lblPv.Name = "lblPv"
        Me.lblPv.Size = New System.Drawing.Size(109, 12)
        Me.lblPv.TabIndex = 88
        Me.lblPv.Text = "XXXXXXX XXXXX"
        Me.lblPv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBlue
        '
        Me.lblBlue.BackColor = System.Drawing.Color.Blue
        Me.lblBlue.Location = New System.Drawing.Point(896, 34)
        Me.lblBlue.Name = "lblBlue"
        Me.lblBlue.Size = New System.Drawing.Size(16, 8)
        Me.lblBlue.TabIndex = 87
        '
        'lblRed
        '
        Me.lblRed.BackColor = System.Drawing.Color.Red
        Me.lblRed.Location = New System.Drawing.Point(896, 18)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(16, 8)
        Me.lblRed.TabIndex = 86
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.btnScale)
        Me.grpType.Controls.Add(Me.txtMinScale)
        Me.grpType.Controls.Add(Me.txtMaxScale)
        Me.grpType.Controls.Add(Me.rdoAutoScale)
        Me.grpType.Controls.Add(Me.lblMinScale)
        Me.grpType.Controls.Add(Me.lblMaxScale)
        Me.grpType.Controls.Add(Me.rdoManuScale)
        Me.grpType.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpType.Location = New System.Drawing.Point(248, 8)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(308, 64)
        Me.grpType.TabIndex = 0
        Me.grpType.TabStop = False
        Me.grpType.Text = "XXXXXXXXXX"
        '
        'btnScale
        '
        Me.btnScale.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScale.Location = New System.Drawing.Point(244, 16)
        Me.btnScale.Name = "btnScale"
        Me.btnScale.Size = New System.Drawing.Size(60, 40)
        Me.btnScale.TabIndex = 5
        Me.btnScale.Text = "XXXXXX"
        Me.btnScale.UseVisualStyleBackColor = True
        '
        'rdoAutoScale
        '
        Me.rdoAutoScale.AutoSize = True
        Me.rdoAutoScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoAutoScale.Location = New System.Drawing.Point(8, 16)
        Me.rdoAutoScale.Name = "rdoAutoScale"
        Me.rdoAutoScale.Size = New System.Drawing.Size(79, 17)
        Me.rdoAutoScale.TabIndex = 1
        Me.rdoAutoScale.TabStop = True
        Me.rdoAutoScale.Text = "XXXXXX"
        Me.rdoAutoScale.UseVisualStyleBackColor = True
        '
        'lblMinScale
        '
        Me.lblMinScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMinScale.Location = New System.Drawing.Point(92, 40)
        Me.lblMinScale.Name = "lblMinScale"
        Me.lblMinScale.Size = New System.Drawing.Size(84, 20)
        Me.lblMinScale.TabIndex = 87
        Me.lblMinScale.Text = "XXXXXXX"
        Me.lblMinScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxScale
        '
        Me.lblMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxScale.Location = New System.Drawing.Point(92, 16)
        Me.lblMaxScale.Name = "lblMaxScale"
        Me.lblMaxScale.Size = New System.Drawing.Size(84, 20)
        Me.lblMaxScale.TabIndex = 86
        Me.lblMaxScale.Text = "XXXXXXX"
        Me.lblMaxScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoManuScale
        '
        Me.rdoManuScale.AutoSize = True
        Me.rdoManuScale.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoManuScale.Location = New System.Drawing.Point(8, 40)
        Me.rdoManuScale.Name = "rdoManuScale"
        Me.rdoManuScale.Size = New System.Drawing.Size(79, 17)
        Me.rdoManuScale.TabIndex = 2
        Me.rdoManuScale.TabStop = True
        Me.rdoManuScale.Text = "XXXXXX"
        Me.rdoManuScale.UseVisualStyleBackColor = True
        '
        'txtMinScale
        '
        Me.txtMinScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMinScale.Location = New System.Drawing.Point(180, 36)
        Me.txtMinScale.MaxLength = 5
        Me.txtMinScale.Name = "txtMinScale"
        Me.txtMinScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46)}
        Me.txtMinScale.Size = New System.Drawing.Size(60, 23)
        Me.txtMinScale.TabIndex = 4
        Me.txtMinScale.Text = "999.9"
        Me.txtMinScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaxScale
        '
        Me.txtMaxScale.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMaxScale.Location = New System.Drawing.Point(180, 12)
        Me.txtMaxScale.MaxLength = 5
        Me.txtMaxScale.Name = "txtMaxScale"
        Me.txtMaxScale.PermitChars = New Char() {Global.Microsoft.VisualBasic.ChrW(48), Global.Microsoft.VisualBasic.ChrW(49), Global.Microsoft.VisualBasic.ChrW(50), Global.Microsoft.VisualBasic.ChrW(51), Global.Microsoft.VisualBasic.ChrW(52), Global.Microsoft.VisualBasic.ChrW(53), Global.Microsoft.VisualBasic.ChrW(54), Global.Microsoft.VisualBasic.ChrW(55), Global.Microsoft.VisualBasic.ChrW(56), Global.Microsoft.VisualBasic.ChrW(57), Global.Microsoft.VisualBasic.ChrW(46)}
        Me.txtMaxScale.Size = New System.Drawing.Size(60, 23)
        Me.txtMaxScale.TabIndex = 3
        Me.txtMaxScale.Text = "999.9"
        Me.txtMaxScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmLarge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.lblSv)
        Me.Controls.Add(Me.lblPv)
        Me.Controls.Add(Me.lblBlue)
        Me.Controls.Add(Me.lblRed)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpUnit)
        Me.Controls.Add(Me.chtLarge)
        Me.MinimizeBox = False
        Me.Name = "frmLarge"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XXXXX"
        Me.grpUnit.ResumeLayout(False)
        Me.grpUnit.PerformLayout()
        CType(Me.chtLarge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpUnit As System.Windows.Forms.GroupBox
    Friend WithEvents lblTitlePv As System.Windows.Forms.Label
    Friend WithEvents lblTitleSv As System.Windows.Forms.Label
    Friend WithEvents lblValuePv As System.Windows.Forms.Label
    Friend WithEvents lblValueSv As System.Windows.Forms.Label
    Friend WithEvents lblUnitPv As System.Windows.Forms.Label
    Friend WithEvents lblUnitSv As System.Windows.Forms.Label
    Friend WithEvents chtLarge As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblSv As System.Windows.Forms.Label
    Friend WithEvents lblPv As System.Windows.Forms.Label
    Friend WithEvents lblBlue As System.Windows.Forms.Label
    Friend WithEvents lblRed As System.Windows.Forms.Label
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents lblMinScale As System.Windows.Forms.Label
    Friend WithEvents lblMaxScale As System.Windows.Forms.Label
    Friend WithEvents rdoManuScale As System.Windows.Forms.RadioButton
    Friend WithEvents txtMinScale As MyTextBox
    Friend WithEvents txtMaxScale As MyTextBox
    Friend WithEvents btnScale As System.Windows.Forms.Button
End Class
