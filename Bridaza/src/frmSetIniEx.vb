' Designer half of a partial Windows Forms class: the constructor builds its controls through
' InitializeComponent, and the Dispose override releases the designer's component container before
' disposing the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetIniEx
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if releasing the container
        ' throws.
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

    ''' <summary>
    ''' Form-level state: a color dialog and a Boolean flag, both private to this form.
    ''' </summary>
    Private colorDlg As System.Windows.Forms.ColorDialog
    Private blnConfirm As Boolean
    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach to these labels' events.
    ''' </summary>
    Friend WithEvents lblPtThrPv4 As System.Windows.Forms.Label
    Friend WithEvents lblPtDenPv1 As System.Windows.Forms.Label
    Friend WithEvents lblPtThrPv3 As System.Windows.Forms.Label
    Friend WithEvents lblPtThrPv6 As System.Windows.Forms.Label
    Friend WithEvents lblPtThrPv5 As System.Windows.Forms.Label
    Friend WithEvents lblPtThrPv2 As System.Windows.Forms.Label

End Class
