<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetSv
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.lblTitle2 = New System.Windows.Forms.Label
        Me.lblTitlePv = New System.Windows.Forms.Label
        Me.lblTitleSv = New System.Windows.Forms.Label
        Me.lblValuePv = New System.Windows.Forms.Label
        Me.lblUnitPv = New System.Windows.Forms.Label
        Me.lblUnitSv = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.txtValueSv = New MyTextBox
        Me.SuspendLayout()
        '
        'lblTitle2
        '
        Me.lblTitle2.AutoSize = True
        Me.lblTitle2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2.Location = New System.Drawing.Point(24, 56)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(69, 19)
        Me.lblTitle2.TabIndex = 0
        Me.lblTitle2.Text = "XXXXX"
        '
        'lblTitlePv
        '
        Me.lblTitlePv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitlePv.Location = New System.Drawing.Point(12, 96)
        Me.lblTitlePv.Name = "lblTitlePv"
        Me.lblTitlePv.Size = New System.Drawing.Size(176, 19)
        Me.lblTitlePv.TabIndex = 1
        Me.lblTitlePv.Text = "XXXXXXXX XXXXX"
        Me.lblTitlePv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitleSv
        '
        Me.lblTitleSv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSv.Location = New System.Drawing.Point(12, 140)
        Me.lblTitleSv.Name = "lblTitleSv"
        Me.lblTitleSv.Size = New System.Drawing.Size(176, 24)
        Me.lblTitleSv.TabIndex = 2
        Me.lblTitleSv.Text = "XXXXXXXX XXXXX"
        Me.lblTitleSv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblValuePv
        '
        Me.lblValuePv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValuePv.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValuePv.Location = New System.Drawing.Point(196, 96)
        Me.lblValuePv.Name = "lblValuePv"
        Me.lblValuePv.Size = New System.Drawing.Size(69, 19)
        Me.lblValuePv.TabIndex = 3
        Me.lblValuePv.Text = "-999.9"
        Me.lblValuePv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitPv
        '
        Me.lblUnitPv.AutoSize = True
        Me.lblUnitPv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnitPv.Location = New System.Drawing.Point(280, 96)
        Me.lblUnitPv.Name = "lblUnitPv"
        Me.lblUnitPv.Size = New System.Drawing.Size(21, 19)
        Me.lblUnitPv.TabIndex = 4
        Me.lblUnitPv.Text = "X"
        Me.lblUnitPv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUnitSv
        '
        Me.lblUnitSv.AutoSize = True
        Me.lblUnitSv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnitSv.Location = New System.Drawing.Point(280, 140)
        Me.lblUnitSv.Name = "lblUnitSv"
        Me.lblUnitSv.Size = New System.Drawing.Size(21, 19)
        Me.lblUnitSv.TabIndex = 6
        Me.lblUnitSv.Text = "X"
        Me.lblUnitSv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(80, 192)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 40)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "XXXXX"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(224, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 40)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "XXXXX"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1.Location = New System.Drawing.Point(24, 24)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(249, 19)
        Me.lblTitle1.TabIndex = 9
        Me.lblTitle1.Text = "XXXXXXXXXXXXXXXXXXXX"
        '
        'txtValueSv
        '
        Me.txtValueSv.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtValueSv.Location = New System.Drawing.Point(192, 136)
        Me.txtValueSv.MaxLength = 6
        Me.txtValueSv.Name = "txtValueSv"
        Me.txtValueSv.PermitChars = New Char(-1) {}
        Me.txtValueSv.Size = New System.Drawing.Size(72, 26)
        Me.txtValueSv.TabIndex = 0
        Me.txtValueSv.Text = "-999.9"
        Me.txtValueSv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmSetSv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(395, 247)
        Me.Controls.Add(Me.txtValueSv)
        Me.Controls.Add(Me.lblTitle1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblUnitSv)
        Me.Controls.Add(Me.lblUnitPv)
        Me.Controls.Add(Me.lblValuePv)
        Me.Controls.Add(Me.lblTitleSv)
        Me.Controls.Add(Me.lblTitlePv)
        Me.Controls.Add(Me.lblTitle2)
        Me.MinimizeBox = False
        Me.Name = "frmSetSv"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "XXXXX"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents lblTitlePv As System.Windows.Forms.Label
    Friend WithEvents lblTitleSv As System.Windows.Forms.Label
    Friend WithEvents lblValuePv As System.Windows.Forms.Label
    Friend WithEvents lblUnitPv As System.Windows.Forms.Label
    Friend WithEvents lblUnitSv As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents txtValueSv As MyTextBox
End Class
