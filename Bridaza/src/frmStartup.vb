'---------------------------------------------------------------------------------------------
'   フォームスタートアップ動作
'
'   フォームの透過制御を行う
'----------------------------------------------------------------------------------------------
Public Class frmStartup

#Region "Form Events"
    '//----------------------------------------------
    '// フォームロード時
    '//----------------------------------------------
    Private Sub frmStartup_Load ( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles MyBase.Load
        '///* Form's Properties Opacity set 0 */
        Me.Opacity = 0

    End Sub
    '//----------------------------------------------
    '// フォームシュ時
    '//----------------------------------------------
    Private Sub frmStartup_Shown ( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles MyBase.Shown

        '///* フォーム画面ウエイト */
        Dim iCounter As Integer
        ' The step is +1 while fading in and is flipped to -1 once the form is nearly opaque, so
        ' the same loop fades it out.
        Dim iChangeValue As Integer = 1

        Me.DoubleBuffered = True
        '/* 起動画面表示 */
        iCounter = 1
        Do
            If iCounter = 100 Then
                ' Steps 1 to 99 give opacity 0.01 to 0.99. Step 100 gives 0.999, which just meets
                ' the reversal test below.
                Me.Opacity = 1 - 0.001
            Else
                '/* フォームウィンドウの透明度を設定 */
                Me.Opacity = 0.01 * iCounter
            End If
            iCounter = iCounter + iChangeValue

            '/* フォームウィンドウが表示される */
            '/* 指定の透明度の時表示停止 */
            If Me.Opacity >= 1 - 0.001 Then
                '/* 起動画面消去 */
                iChangeValue = -1
                ' The counter has already moved to 101, so restarting at 99 begins the fade-out at
                ' 0.99 after a half-second hold. It ends when the counter reaches 0, giving
                ' opacity 0.
                iCounter = 99
                System.Threading.Thread.Sleep(500)
            End If

            '/* フォームウィンドウが消去される */
            If Me.Opacity <= 0 Then Exit Do

            ' The loop blocks the UI thread, so Update forces a repaint at each step. The 1 ms
            ' sleep sets the pace of each step.
            Me.Update()
            System.Threading.Thread.Sleep(1)
        Loop
        '/* ちらつき防止消去 */
        Me.DoubleBuffered = False
        '/* フォームウィンドウを閉じる */
        Me.Close()

    End Sub
#End Region

End Class
