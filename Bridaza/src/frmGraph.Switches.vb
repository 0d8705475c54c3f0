' Runs the monitoring form's switches and shutdown. It lets the user turn six thermostat units and
' two densimeter units on or off, open an SV-setting dialog for each unit, start and stop
' monitoring, and save or discard the working CSV under Work\BridazaTemp.csv. The handlers share
' state: gblnUnitStatus uses indexes 0–5 for thermostats 1–6 and 6–7 for densimeters 1–2, and
' chtSerBothPv and the lblValPv/lblValSv labels follow the same order. ProcMode, gblnMonitorMode
' and whether the working CSV exists decide whether FormClosing lets the form close. When the
' close goes ahead, FormClosed closes the unit and disposes the workers, charts, windows and
' timer.
Imports System.IO
Imports UnitType = GARVETIA.clsCom.UnitType

Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    '　終了確認
    Private Sub frmGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim strFilePosi As String

        ' While monitoring is active the close is refused every time, whatever ProcMode is, so the
        ' working file is left untouched.
        If (gblnMonitorMode = True) Then
            '　モニタリング中
            MessageBox.Show(gErrMesM15, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Exit Sub
        End If

        ' If the working CSV exists, the close needs confirmation, because the file is deleted
        ' below. ProcMode 1 comes from btnSetIni and uses message M06; any other mode uses M07.
        strFilePosi = Application.StartupPath & "\Work\BridazaTemp.csv"
        If (My.Computer.FileSystem.FileExists(strFilePosi) = True) Then

            If (ProcMode = 1) Then
                ' Answering No returns ProcMode to 0 and cancels the close, so a later plain close
                ' is not treated as an initial-settings request.
                If (MessageBox.Show(gCnfMesM06, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                    '　処理モードを取消
                    ProcMode = 0
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                If (MessageBox.Show(gCnfMesM07, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                    '　処理モードを取消
                    ProcMode = 0
                    e.Cancel = True
                    Exit Sub
                End If
                ' Only the non-initial-settings branch moves ProcMode to 2; a confirmed ProcMode 1
                ' stays 1.
                ProcMode = 2
            End If

            ' A failed delete is ignored, so a locked or vanished file never blocks closing.
            Try
                '　データファイル削除
                File.Delete(strFilePosi)
            Catch ex As Exception
            End Try

        Else
            ' With no working file, an initial-settings close (ProcMode 1) goes ahead without a
            ' question; any other close asks M02 and then sets ProcMode to 2.
            If (ProcMode <> 1) Then
                If (MessageBox.Show(gCnfMesM02, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                    '　処理モードを取消
                    ProcMode = 0
                    e.Cancel = True
                    Exit Sub
                End If
                ProcMode = 2
            End If
        End If

        '　アプリケーション終了フラグセット
        mblnAppEndFlg = True

        ' mblnAppEndFlg is set before cancellation is requested. The loop then calls DoEvents and
        ' sleeps 100 ms per pass, so the UI thread keeps handling messages while it waits. It
        ' exits only once mblnComNormalEndFlg is True.
        If (bgWorker_Normal.IsBusy = True) Then
            bgWorker_Normal.CancelAsync()
            Do While True
                System.Windows.Forms.Application.DoEvents()
                If (mblnComNormalEndFlg = True) Then
                    Exit Do
                End If
                System.Threading.Thread.Sleep(100)
            Loop
        End If

    End Sub

    '　終了時
    Private Sub frmGraph_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim iCtr As Integer

        ' All three calls share one Try. An exception in CloseUnit therefore skips both worker
        ' disposals, and an exception in the first Dispose skips the second.
        Try
            Call CloseUnit()                    '　機体クローズ
            bgWorker.Dispose()                  '　データ管理用スレッド破棄
            bgWorker_Normal.Dispose()           '　監視用スレッド(通常)破棄
        Catch ex As Exception
        End Try

        '　温調モニタリンググラフ
        For iCtr = 0 To 5
            ' Each chart object is checked for Nothing before disposal, because these arrays may
            ' hold entries that were never created. Six thermostat areas and series are handled
            ' here, then two densimeter ones, then eight combined-view series with their matching
            ' mfrmLarge windows.
            If (chtAreaThr(iCtr) IsNot Nothing) Then
                chtAreaThr(iCtr).Dispose()     '　グラフ(仮想)
            End If
            If (chtSerThrPv(iCtr) IsNot Nothing) Then
                chtSerThrPv(iCtr).Dispose()    '　PV 系列
            End If
            If (chtSerThrSv(iCtr) IsNot Nothing) Then
                chtSerThrSv(iCtr).Dispose()    '　SV 系列
            End If
        Next

        '　密度モニタリンググラフ
        For iCtr = 0 To 1
            If (chtAreaDen(iCtr) IsNot Nothing) Then
                chtAreaDen(iCtr).Dispose()     '　グラフ(仮想)
            End If
            If (chtSerDenPv(iCtr) IsNot Nothing) Then
                chtSerDenPv(iCtr).Dispose()    '　PV 系列
            End If
            If (chtSerDenSv(iCtr) IsNot Nothing) Then
                chtSerDenSv(iCtr).Dispose()    '　SV 系列
            End If
        Next

        '　共通表示モニタリンググラフ
        For iCtr = 0 To 7
            If (chtSerBothPv(iCtr) IsNot Nothing) Then
                chtSerBothPv(iCtr).Dispose()
            End If
            If (mfrmLarge(iCtr) IsNot Nothing) Then
                mfrmLarge(iCtr).Dispose()
            End If
        Next
        If (chtAreaBoth IsNot Nothing) Then
            chtAreaBoth.Dispose()
        End If
        If (chtLegBoth IsNot Nothing) Then
            chtLegBoth.Dispose()
        End If

        ' Setting TkhMain to Nothing only drops this form's reference to it; nothing is called on
        ' the object.
        If (TkhMain IsNot Nothing) Then
            TkhMain = Nothing               '　データ保存用クラス開放
        End If

        ' The timer is stopped and disposed only while it is enabled; a timer that is already
        ' stopped is left undisposed here.
        If (TimNow.Enabled = True) Then
            TimNow.Stop()                   '　タイマー停止
            TimNow.Dispose()                '　タイマー開放
        End If

    End Sub


    '　スイッチ状態変更
    Private Sub ChangeSwitchInfo(ByVal flg As Boolean, _
                                 ByVal rdoOn As RadioButton, ByVal rdoOff As RadioButton, ByVal btnSetSv As Button, _
                                 ByVal lblPv As Label, ByVal lblSv As Label, _
                                 ByVal lblBothPv As Label, ByVal lblBothSv As Label)

        ' The ON branch keeps whatever PV/SV text the caller has already put in the labels and
        ' only turns their backgrounds black. The OFF branch clears both texts and makes the
        ' backgrounds transparent.
        If (flg = True) Then
            rdoOn.BackColor = Color.LightGreen
            ' A new Font is built from the control's current font each time, so only the style
            ' changes between Bold and Regular; family and size carry over.
            rdoOn.Font = New System.Drawing.Font(rdoOn.Font, FontStyle.Bold)
            rdoOff.BackColor = Color.Transparent
            rdoOff.Font = New System.Drawing.Font(rdoOff.Font, FontStyle.Regular)
            btnSetSv.Enabled = True
            lblPv.BackColor = Color.Black
            lblSv.BackColor = Color.Black
        Else
            rdoOn.BackColor = Color.Transparent
            rdoOn.Font = New System.Drawing.Font(rdoOn.Font, FontStyle.Regular)
            rdoOff.BackColor = Color.LightPink
            rdoOff.Font = New System.Drawing.Font(rdoOff.Font, FontStyle.Bold)
            btnSetSv.Enabled = False
            lblPv.Text = ""
            lblSv.Text = ""
            lblPv.BackColor = Color.Transparent
            lblSv.BackColor = Color.Transparent
        End If

        ' After either branch the combined-view labels copy the unit labels' text and background,
        ' so the two panels always show the same state for a unit.
        lblBothPv.Text = lblPv.Text
        lblBothSv.Text = lblSv.Text
        lblBothPv.BackColor = lblPv.BackColor
        lblBothSv.BackColor = lblSv.BackColor

    End Sub

#Region "   温調スイッチ（OFF)"

    '　温調スイッチ→ＯＦＦ(1)
    Private Sub rdoThrOff1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff1.CheckedChanged
        ' CheckedChanged fires both when a radio button is checked and when it is unchecked. The
        ' guard makes only the newly checked OFF button do the work. Thermostat 1 maps to index 0
        ' in chtSerBothPv and gblnUnitStatus and to lblValPv1/lblValSv1.
        If (rdoThrOff1.Checked = True) Then
            chtThr1.Enabled = False            '　温調チャート１無効
            chkThr1Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr1Visible.Enabled = False     '　温調チャートの表示チェック無効
            ' The combined series may not exist yet when the form first sets its radio buttons, so
            ' it is checked for Nothing before it is disabled.
            If (chtSerBothPv(0) IsNot Nothing) Then
                chtSerBothPv(0).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn1, rdoThrOff1, btnThrSv1, _
                                  lblValThrPv1, lblValThrSv1, _
                                  lblValPv1, lblValSv1)
            ' The status flag is cleared last, after the charts and labels already show OFF.
            gblnUnitStatus(0) = False          '　機体状態セット（No.1)
        End If
    End Sub

    '　温調スイッチ→ＯＦＦ(2)
    Private Sub rdoThrOff2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff2.CheckedChanged
        ' Same as switch 1, for thermostat 2 (index 1, lblValPv2/lblValSv2).
        If (rdoThrOff2.Checked = True) Then
            chtThr2.Enabled = False            '　温調チャート２無効
            chkThr2Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr2Visible.Enabled = False     '　温調チャートの表示チェック無効
            If (chtSerBothPv(1) IsNot Nothing) Then
                chtSerBothPv(1).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn2, rdoThrOff2, btnThrSv2, _
                                  lblValThrPv2, lblValThrSv2, _
                                  lblValPv2, lblValSv2)
            gblnUnitStatus(1) = False          '　機体状態セット（No.2)
        End If
    End Sub

    '　温調スイッチ→ＯＦＦ(3)
    Private Sub rdoThrOff3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff3.CheckedChanged
        ' Same as switch 1, for thermostat 3 (index 2, lblValPv3/lblValSv3).
        If (rdoThrOff3.Checked = True) Then
            chtThr3.Enabled = False            '　温調チャート３無効
            chkThr3Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr3Visible.Enabled = False     '　温調チャートの表示チェック無効
            If (chtSerBothPv(2) IsNot Nothing) Then
                chtSerBothPv(2).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn3, rdoThrOff3, btnThrSv3, _
                                  lblValThrPv3, lblValThrSv3, _
                                  lblValPv3, lblValSv3)
            gblnUnitStatus(2) = False          '　機体状態セット（No.3)
        End If
    End Sub

    '　温調スイッチ→ＯＦＦ(4)
    Private Sub rdoThrOff4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff4.CheckedChanged
        ' Same as switch 1, for thermostat 4 (index 3, lblValPv4/lblValSv4).
        If (rdoThrOff4.Checked = True) Then
            chtThr4.Enabled = False            '　温調チャート4無効
            chkThr4Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr4Visible.Enabled = False     '　温調チャートの表示チェック無効
            If (chtSerBothPv(3) IsNot Nothing) Then
                chtSerBothPv(3).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn4, rdoThrOff4, btnThrSv4, _
                                  lblValThrPv4, lblValThrSv4, _
                                  lblValPv4, lblValSv4)
            gblnUnitStatus(3) = False          '　機体状態セット（No.4)
        End If
    End Sub

    '　温調スイッチ→ＯＦＦ(5)
    Private Sub rdoThrOff5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff5.CheckedChanged
        ' Same as switch 1, for thermostat 5 (index 4, lblValPv5/lblValSv5).
        If (rdoThrOff5.Checked = True) Then
            chtThr5.Enabled = False            '　温調チャート5無効
            chkThr5Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr5Visible.Enabled = False     '　温調チャートの表示チェック無効
            If (chtSerBothPv(4) IsNot Nothing) Then
                chtSerBothPv(4).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn5, rdoThrOff5, btnThrSv5, _
                                  lblValThrPv5, lblValThrSv5, _
                                  lblValPv5, lblValSv5)
            gblnUnitStatus(4) = False          '　機体状態セット（No.5)
        End If
    End Sub

    '　温調スイッチ→ＯＦＦ(6)
    Private Sub rdoThrOff6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOff6.CheckedChanged
        ' Same as switch 1, for thermostat 6 (index 5, lblValPv6/lblValSv6).
        If (rdoThrOff6.Checked = True) Then
            chtThr6.Enabled = False            '　温調チャート6無効
            chkThr6Visible.Checked = False     '　温調チャートの表示チェックオフ
            chkThr6Visible.Enabled = False     '　温調チャートの表示チェック無効
            If (chtSerBothPv(5) IsNot Nothing) Then
                chtSerBothPv(5).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoThrOn6, rdoThrOff6, btnThrSv6, _
                                  lblValThrPv6, lblValThrSv6, _
                                  lblValPv6, lblValSv6)
            gblnUnitStatus(5) = False          '　機体状態セット（No.6)
        End If
    End Sub
#End Region

#Region "   温調スイッチ（ON)"

    '　温調スイッチ→ON(1)
    Private Sub rdoThrOn1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn1.CheckedChanged
        ' Only the newly checked ON button acts. The chart and visibility box are enabled before
        ' the unit is read, so if a read throws, the Catch block's switch back to OFF runs
        ' rdoThrOff1_CheckedChanged and undoes them.
        If (rdoThrOn1.Checked = True) Then
            Try
                chtThr1.Enabled = True             '　温調チャート1有効
                chkThr1Visible.Checked = True     '　温調チャートの表示チェックオンに
                chkThr1Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(0) IsNot Nothing) Then
                    chtSerBothPv(0).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                ' dbWk starts at 0 before each read and is shown with the "0.0" format. For
                ' example, a PV of 23.46 displays as "23.5", and a value of 25 as "25.0".
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat1, dbWk)
                lblValThrPv1.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat1, dbWk)
                lblValThrSv1.Text = dbWk.ToString("0.0")

                ' ChangeSwitchInfo runs after both labels are filled, so the ON branch copies the
                ' fresh readings into the combined-view labels.
                Call ChangeSwitchInfo(True, rdoThrOn1, rdoThrOff1, btnThrSv1, _
                                      lblValThrPv1, lblValThrSv1, _
                                      lblValPv1, lblValSv1)
                ' gblnUnitStatus(0) becomes True only after both readings and the UI update have
                ' succeeded.
                gblnUnitStatus(0) = True          '　機体状態セット（No.1)

            Catch ex As Exception
                ' On any failure the error is shown and OFF is checked. That checking raises the
                ' OFF handler, which resets the chart, the labels and gblnUnitStatus(0) to False.
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff1.Checked = True
            End Try
        End If
    End Sub

    '　温調スイッチ→ON(2)
    Private Sub rdoThrOn2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn2.CheckedChanged
        ' Same sequence as switch 1, for thermostat 2, using gUnitThrmoStat2 and index 1.
        If (rdoThrOn2.Checked = True) Then
            Try
                chtThr2.Enabled = True             '　温調チャート２有効
                chkThr2Visible.Checked = True     '　温調チャートの表示チェックオン
                chkThr2Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(1) IsNot Nothing) Then
                    chtSerBothPv(1).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat2, dbWk)
                lblValThrPv2.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat2, dbWk)
                lblValThrSv2.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoThrOn2, rdoThrOff2, btnThrSv2, _
                                     lblValThrPv2, lblValThrSv2, _
                                     lblValPv2, lblValSv2)
                gblnUnitStatus(1) = True          '　機体状態セット（No.2)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff2.Checked = True
            End Try
        End If
    End Sub

    '　温調スイッチ→ON(3)
    Private Sub rdoThrOn3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn3.CheckedChanged
        ' Same sequence as switch 1, for thermostat 3, using gUnitThrmoStat3 and index 2.
        If (rdoThrOn3.Checked = True) Then
            Try
                chtThr3.Enabled = True             '　温調チャート３有効
                chkThr3Visible.Checked = True     '　温調チャートの表示チェックオン
                chkThr3Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(2) IsNot Nothing) Then
                    chtSerBothPv(2).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat3, dbWk)
                lblValThrPv3.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat3, dbWk)
                lblValThrSv3.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoThrOn3, rdoThrOff3, btnThrSv3, _
                                      lblValThrPv3, lblValThrSv3, _
                                      lblValPv3, lblValSv3)
                gblnUnitStatus(2) = True          '　機体状態セット（No.3)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff3.Checked = True
            End Try
        End If
    End Sub

    '　温調スイッチ→ON(4)
    Private Sub rdoThrOn4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn4.CheckedChanged
        ' Same sequence as switch 1, for thermostat 4, using gUnitThrmoStat4 and index 3.
        If (rdoThrOn4.Checked = True) Then
            Try
                chtThr4.Enabled = True             '　温調チャート4有効
                chkThr4Visible.Checked = True     '　温調チャートの表示チェックオン
                chkThr4Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(3) IsNot Nothing) Then
                    chtSerBothPv(3).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat4, dbWk)
                lblValThrPv4.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat4, dbWk)
                lblValThrSv4.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoThrOn4, rdoThrOff4, btnThrSv4, _
                                      lblValThrPv4, lblValThrSv4, _
                                      lblValPv4, lblValSv4)
                gblnUnitStatus(3) = True          '　機体状態セット（No.4)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff4.Checked = True
            End Try
        End If
    End Sub

    '　温調スイッチ→ON(5)
    Private Sub rdoThrOn5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn5.CheckedChanged
        ' Same sequence as switch 1, for thermostat 5, using gUnitThrmoStat5 and index 4.
        If (rdoThrOn5.Checked = True) Then
            Try
                chtThr5.Enabled = True             '　温調チャート5有効
                chkThr5Visible.Checked = True     '　温調チャートの表示チェックオン
                chkThr5Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(4) IsNot Nothing) Then
                    chtSerBothPv(4).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat5, dbWk)
                lblValThrPv5.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat5, dbWk)
                lblValThrSv5.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoThrOn5, rdoThrOff5, btnThrSv5, _
                                      lblValThrPv5, lblValThrSv5, _
                                      lblValPv5, lblValSv5)
                gblnUnitStatus(4) = True          '　機体状態セット（No.5)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff5.Checked = True
            End Try
        End If
    End Sub

    '　温調スイッチ→ON(6)
    Private Sub rdoThrOn6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoThrOn6.CheckedChanged
        ' Same sequence as switch 1, for thermostat 6, using gUnitThrmoStat6 and index 5.
        If (rdoThrOn6.Checked = True) Then
            Try
                chtThr6.Enabled = True             '　温調チャート6有効
                chkThr6Visible.Checked = True     '　温調チャートの表示チェックオン
                chkThr6Visible.Enabled = True     '　温調チャートの表示チェック有効
                If (chtSerBothPv(5) IsNot Nothing) Then
                    chtSerBothPv(5).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.THERMOSTAT, gUnitThrmoStat6, dbWk)
                lblValThrPv6.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.THERMOSTAT, gUnitThrmoStat6, dbWk)
                lblValThrSv6.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoThrOn6, rdoThrOff6, btnThrSv6, _
                                      lblValThrPv6, lblValThrSv6, _
                                      lblValPv6, lblValSv6)
                gblnUnitStatus(5) = True          '　機体状態セット（No.6)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoThrOff6.Checked = True
            End Try
        End If
    End Sub

#End Region

#Region "   温調スイッチ（SV設定)"

    '　温調(1)の SV 設定
    Private Sub btnThrSv1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv1.Click
        ' The dialog receives the unit, its setting object, its type and the label texts for PV
        ' and SV as they are currently shown. Using disposes the dialog whatever result it
        ' returns.
        Using frmChSv As New frmSetSv(gUnitThrmoStat1, gThermoStat1, UnitType.THERMOSTAT, _
                                      lblValThrPv1.Text, lblValThrSv1.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' The new SV is written into the labels only after OK and only while gblnCommOpen
                ' is False; otherwise both labels keep their text.
                If (gblnCommOpen = False) Then
                    lblValThrSv1.Text = frmChSv.GetNewValue().ToString("0.0")
                    ' The combined-view SV label is copied from the unit label, so both show the
                    ' same formatted value.
                    lblValSv1.Text = lblValThrSv1.Text
                End If
            End If
        End Using
    End Sub

    '　温調(2)の SV 設定
    Private Sub btnThrSv2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv2.Click
        ' Same as thermostat 1's SV setting, for unit 2 and labels lblValThrSv2/lblValSv2.
        Using frmChSv As New frmSetSv(gUnitThrmoStat2, gThermoStat2, UnitType.THERMOSTAT, _
                                      lblValThrPv2.Text, lblValThrSv2.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValThrSv2.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv2.Text = lblValThrSv2.Text
                End If
            End If
        End Using
    End Sub

    '　温調(3)の SV 設定
    Private Sub btnThrSv3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv3.Click
        ' Same as thermostat 1's SV setting, for unit 3 and labels lblValThrSv3/lblValSv3.
        Using frmChSv As New frmSetSv(gUnitThrmoStat3, gThermoStat3, UnitType.THERMOSTAT, _
                                      lblValThrPv3.Text, lblValThrSv3.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValThrSv3.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv3.Text = lblValThrSv3.Text
                End If
            End If
        End Using
    End Sub

    '　温調(4)の SV 設定
    Private Sub btnThrSv4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv4.Click
        ' Same as thermostat 1's SV setting, for unit 4 and labels lblValThrSv4/lblValSv4.
        Using frmChSv As New frmSetSv(gUnitThrmoStat4, gThermoStat4, UnitType.THERMOSTAT, _
                                      lblValThrPv4.Text, lblValThrSv4.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValThrSv4.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv4.Text = lblValThrSv4.Text
                End If
            End If
        End Using
    End Sub

    '　温調(5)の SV 設定
    Private Sub btnThrSv5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv5.Click
        ' Same as thermostat 1's SV setting, for unit 5 and labels lblValThrSv5/lblValSv5.
        Using frmChSv As New frmSetSv(gUnitThrmoStat5, gThermoStat5, UnitType.THERMOSTAT, _
                                      lblValThrPv5.Text, lblValThrSv5.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValThrSv5.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv5.Text = lblValThrSv5.Text
                End If
            End If
        End Using
    End Sub

    '　温調(6)の SV 設定
    Private Sub btnThrSv6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThrSv6.Click
        ' Same as thermostat 1's SV setting, for unit 6 and labels lblValThrSv6/lblValSv6.
        Using frmChSv As New frmSetSv(gUnitThrmoStat6, gThermoStat6, UnitType.THERMOSTAT, _
                                      lblValThrPv6.Text, lblValThrSv6.Text)
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValThrSv6.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv6.Text = lblValThrSv6.Text
                End If
            End If
        End Using
    End Sub

#End Region

#Region "   密度スイッチ（OFF)"

    '　密度スイッチ→ＯＦＦ(1)
    Private Sub rdoDenOff1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenOff1.CheckedChanged
        ' Densimeter 1 continues the shared numbering after the six thermostats: index 6 in
        ' chtSerBothPv and gblnUnitStatus, and lblValPv7/lblValSv7 in the combined view.
        If (rdoDenOff1.Checked = True) Then
            chtDen1.Enabled = False            '　密度チャート１無効
            chkDen1Visible.Checked = False     '　密度チャートの表示チェックオフ
            chkDen1Visible.Enabled = False     '　密度チャートの表示チェック無効
            If (chtSerBothPv(6) IsNot Nothing) Then
                chtSerBothPv(6).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoDenOn1, rdoDenOff1, btnDenSv1, _
                                  lblValDenPv1, lblValDenSv1, _
                                  lblValPv7, lblValSv7)
            gblnUnitStatus(6) = False          '　機体状態セット（No.7)
        End If
    End Sub

    '　密度スイッチ→ＯＦＦ(2)
    Private Sub rdoDenOff2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenOff2.CheckedChanged
        ' Densimeter 2 uses index 7 and lblValPv8/lblValSv8.
        If (rdoDenOff2.Checked = True) Then
            chtDen2.Enabled = False            '　密度チャート２無効
            chkDen2Visible.Checked = False     '　密度チャートの表示チェックオフ
            chkDen2Visible.Enabled = False     '　密度チャートの表示チェック無効
            If (chtSerBothPv(7) IsNot Nothing) Then
                chtSerBothPv(7).Enabled = False   '　全体表示チャート（PV)の無効
            End If
            Call ChangeSwitchInfo(False, rdoDenOn2, rdoDenOff2, btnDenSv2, _
                                  lblValDenPv2, lblValDenSv2, _
                                  lblValPv8, lblValSv8)
            gblnUnitStatus(7) = False          '　機体状態セット（No.8)
        End If
    End Sub

#End Region

#Region "   密度スイッチ（ON)"

    '　密度スイッチ→ON(1)
    Private Sub rdoDenOn1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenOn1.CheckedChanged
        ' Same order as the thermostat ON handlers, using UnitType.DENSIMETER. A failed read
        ' checks rdoDenOff1, which reverts the chart, the labels and gblnUnitStatus(6).
        If (rdoDenOn1.Checked = True) Then
            Try
                chtDen1.Enabled = True             '　密度チャート1有効
                chkDen1Visible.Checked = True     '　密度チャートの表示チェックオン
                chkDen1Visible.Enabled = True     '　密度チャートの表示チェック有効
                If (chtSerBothPv(6) IsNot Nothing) Then
                    chtSerBothPv(6).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.DENSIMETER, gUnitDensiMeter1, dbWk)
                lblValDenPv1.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.DENSIMETER, gUnitDensiMeter1, dbWk)
                lblValDenSv1.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoDenOn1, rdoDenOff1, btnDenSv1, _
                                      lblValDenPv1, lblValDenSv1, _
                                      lblValPv7, lblValSv7)
                gblnUnitStatus(6) = True          '　機体状態セット（No.7)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoDenOff1.Checked = True
            End Try
        End If
    End Sub

    '　密度スイッチ→ON(2)
    Private Sub rdoDenOn2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDenOn2.CheckedChanged
        ' Same as densimeter 1, for unit 2. A failure checks rdoDenOff2, which clears
        ' gblnUnitStatus(7).
        If (rdoDenOn2.Checked = True) Then
            Try
                chtDen2.Enabled = True             '　密度チャート2 有効
                chkDen2Visible.Checked = True     '　密度チャートの表示チェックオン
                chkDen2Visible.Enabled = True     '　密度チャートの表示チェック有効
                If (chtSerBothPv(7) IsNot Nothing) Then
                    chtSerBothPv(7).Enabled = True    '　全体表示チャート（PV)の有効
                End If

                ' PV 取得して Label に表示（一応値が取れている事を確認に）
                Dim dbWk As Double = 0
                Call GetPv(UnitType.DENSIMETER, gUnitDensiMeter2, dbWk)
                lblValDenPv2.Text = dbWk.ToString("0.0")

                ' SV 取得して Label に表示（一応値が取れている事を確認に）
                dbWk = 0
                Call GetSv(UnitType.DENSIMETER, gUnitDensiMeter2, dbWk)
                lblValDenSv2.Text = dbWk.ToString("0.0")

                Call ChangeSwitchInfo(True, rdoDenOn2, rdoDenOff2, btnDenSv2, _
                                      lblValDenPv2, lblValDenSv2, _
                                      lblValPv8, lblValSv8)
                gblnUnitStatus(7) = True          '　機体状態セット（No.8)

            Catch ex As Exception
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                rdoDenOff2.Checked = True
            End Try
        End If
    End Sub

#End Region

#Region "   密度スイッチ（SV設定)"

    '　密度(1)の SV 設定
    Private Sub btnDenSv1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDenSv1.Click
        '　密度１
        Using frmChSv As New frmSetSv(gUnitDensiMeter1, gDensiMeter1, UnitType.DENSIMETER, _
                                      lblValDenPv1.Text, lblValDenSv1.Text)
            ' As with the thermostats, the labels change only after OK while gblnCommOpen is
            ' False; lblValSv7 mirrors the unit label.
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValDenSv1.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv7.Text = lblValDenSv1.Text
                End If
            End If
        End Using
    End Sub

    '　密度(2)の SV 設定
    Private Sub btnDenSv2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDenSv2.Click
        '　密度２
        Using frmChSv As New frmSetSv(gUnitDensiMeter2, gDensiMeter2, UnitType.DENSIMETER, _
                                      lblValDenPv2.Text, lblValDenSv2.Text)

            ' Same as densimeter 1's SV setting, with lblValSv8 as the combined-view label.
            If (frmChSv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                If (gblnCommOpen = False) Then
                    lblValDenSv2.Text = frmChSv.GetNewValue().ToString("0.0")
                    lblValSv8.Text = lblValDenSv2.Text
                End If
            End If
        End Using
    End Sub

#End Region

    '　初期設定
    Private Sub btnSetIni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetIni.Click
        ' ProcMode must be set before Close. FormClosing reads it to choose the M06 question when
        ' the working file exists, or to close without asking when it does not.
        ProcMode = 1        '　処理モードを「初期設定」へ
        Me.Close()
    End Sub

    '　モニタリング再開ボタン押下
    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim strFilePosi As String

        ' Nothing happens unless CheckSwitch returns True.
        If (CheckSwitch() = True) Then
            '　ファイル場所をチェック
            Dim strPath As String
            strPath = Application.StartupPath & "\Work"
            ' CreateDirectory does nothing when the folder already exists, so the Work folder is
            ' sure to exist before the file check.
            Directory.CreateDirectory(strPath)

            strFilePosi = Application.StartupPath & "\Work\BridazaTemp.csv"
            ' An existing working CSV triggers the M08 question. No leaves every flag as it was,
            ' and monitoring is not started.
            If (My.Computer.FileSystem.FileExists(strFilePosi) = True) Then
                If (MessageBox.Show(gCnfMesM08, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then
                    Exit Sub
                End If
            End If

            '　モニタリング再開
            gstrWriteFilePath = strPath
            ' The file name is stored without its extension, while the path checked above includes
            ' ".csv".
            gstrWriteFileName = "BridazaTemp"
            ' Once this flag is True, FormClosing refuses every close attempt.
            gblnMonitorMode = True      '　モニタリング中

            ' The write path, file name and monitoring flag are all set before cancellation of the
            ' normal worker is requested.
            bgWorker_Normal.CancelAsync()

        End If
    End Sub


    '　モニタリング中止
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only the data-management worker is asked to cancel; gblnMonitorMode is not changed in
        ' this handler.
        If (MessageBox.Show(gCnfMesM01, gCnfTtl01, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
            bgWorker.CancelAsync()
        End If
    End Sub

    '　保存して終了
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim strTmpFilePosi As String
        Dim sfd As SaveFileDialog

        strTmpFilePosi = Application.StartupPath & "\Work\BridazaTemp.csv"
        ' Saving needs the working CSV; without it, M12 is shown and no dialog opens.
        If (My.Computer.FileSystem.FileExists(strTmpFilePosi) = False) Then
            MessageBox.Show(gErrMesM12, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        'SaveFileDialog インスタンスを作成する
        sfd = New SaveFileDialog()

        Dim cSize As Long           '　現在のファイルサイズ
        Dim tSize As Long           '　空き領域
        Dim fiMain As FileInfo
        Dim diMain As DriveInfo

        '[ファイルの種類]に表示されるオプションを指定する
        sfd.Filter = "CSV(*.csv)|*.csv"
        '初期フォルダを設定する
        sfd.InitialDirectory = GetIniString("DATA_HOLD", "FILE_PATH", "")

        'ダイアログを表示する
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '　ファイルの空き容量と比較
            cSize = 0
            fiMain = New FileInfo(strTmpFilePosi)
            ' Refresh reloads the file's current state, so Length is the file's size at this
            ' moment.
            fiMain.Refresh()
            cSize = fiMain.Length
            tSize = 0
            ' Only the first character of the chosen path is used as the drive letter. A path
            ' without one (a network share) has no drive to ask, and the move below reports a lack
            ' of space itself.
            Try
                diMain = New DriveInfo(sfd.FileName.Substring(0, 1))
                tSize = diMain.TotalFreeSpace
            Catch ex As ArgumentException
                ' Long.MaxValue makes the size check below always pass when the drive cannot be
                ' named.
                tSize = Long.MaxValue
            End Try
            ' The file must be strictly smaller than the free space. For example, a 10 MB file on
            ' a drive with exactly 10 MB free is refused with M13.
            If (cSize >= tSize) Then
                MessageBox.Show(gErrMesM13, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                sfd.Dispose()
                Exit Sub
            End If

            ' MoveFile with OnlyErrorDialogs shows the system's own error dialogs, and DoNothing
            ' means a user cancel in those dialogs raises no exception. After a successful move
            ' the working CSV is gone, so a later close does not ask about deleting it.
            Try
                'ファイルの移動
                My.Computer.FileSystem.MoveFile(strTmpFilePosi, sfd.FileName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                                    Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)

                ' The chosen folder is stored as the next dialog's starting folder only when the
                ' move did not throw, because it shares the Try with the move.
                PutIniString("DATA_HOLD", "FILE_PATH", Path.GetDirectoryName(sfd.FileName))

            Catch ex As Exception
                MessageBox.Show(gErrMesM14, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' The dialog is disposed here whenever the user did not choose OK or the save either
        ' succeeded or failed in the move. The size-refusal path disposes it separately before its
        ' early exit.
        sfd.Dispose()

    End Sub


End Class
