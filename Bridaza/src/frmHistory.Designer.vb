<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTargetFile = New System.Windows.Forms.Label
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.btnDialog = New System.Windows.Forms.Button
        Me.btnFileRead = New System.Windows.Forms.Button
        Me.lblTargetDate = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.chtHistory = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.btnReturn = New System.Windows.Forms.Button
        CType(Me.chtHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTargetFile
        '
        Me.lblTargetFile.Location = New System.Drawing.Point(12, 16)
        Me.lblTargetFile.Name = "lblTargetFile"
        Me.lblTargetFile.Size = New System.Drawing.Size(120, 20)
        Me.lblTargetFile.Text = "XXXXX"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(136, 14)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(560, 20)
        Me.txtFile.TabIndex = 0
        '
        'btnDialog
        '
        Me.btnDialog.Location = New System.Drawing.Point(704, 12)
        Me.btnDialog.Name = "btnDialog"
        Me.btnDialog.Size = New System.Drawing.Size(80, 24)
        Me.btnDialog.TabIndex = 1
        Me.btnDialog.Text = "XXXXX"
        '
        'btnFileRead
        '
        Me.btnFileRead.Location = New System.Drawing.Point(792, 12)
        Me.btnFileRead.Name = "btnFileRead"
        Me.btnFileRead.Size = New System.Drawing.Size(80, 24)
        Me.btnFileRead.TabIndex = 2
        Me.btnFileRead.Text = "XXXXX"
        '
        'lblTargetDate
        '
        Me.lblTargetDate.Location = New System.Drawing.Point(12, 48)
        Me.lblTargetDate.Name = "lblTargetDate"
        Me.lblTargetDate.Size = New System.Drawing.Size(120, 20)
        Me.lblTargetDate.Text = "XXXXX"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(136, 48)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(560, 20)
        '
        'chtHistory
        '
        Me.chtHistory.Location = New System.Drawing.Point(12, 76)
        Me.chtHistory.Name = "chtHistory"
        Me.chtHistory.Size = New System.Drawing.Size(860, 440)
        '
        'btnReturn
        '
        Me.btnReturn.Location = New System.Drawing.Point(792, 524)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(80, 24)
        Me.btnReturn.TabIndex = 3
        Me.btnReturn.Text = "XXXXX"
        '
        'frmHistory
        '
        Me.ClientSize = New System.Drawing.Size(884, 560)
        Me.Controls.Add(Me.lblTargetFile)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.btnDialog)
        Me.Controls.Add(Me.btnFileRead)
        Me.Controls.Add(Me.lblTargetDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.chtHistory)
        Me.Controls.Add(Me.btnReturn)
        Me.Name = "frmHistory"
        Me.ShowIcon = False
        Me.Text = "XXXXX"
        CType(Me.chtHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTargetFile As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnDialog As System.Windows.Forms.Button
    Friend WithEvents btnFileRead As System.Windows.Forms.Button
    Friend WithEvents lblTargetDate As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents chtHistory As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnReturn As System.Windows.Forms.Button
End Class
