' Lets the user pick which of six thermostats and two density meters are switched on, and probes
' each unit over the serial link before it is accepted as on. SetComm can rebuild TkhMain and
' reopen the units, then reads gblnInitStatus and runs each slot's On or Off routine. On routines
' probe through CheckUnit and drop back to Off on failure; Off routines only restyle the pair and
' clear the slot. Slots 0 to 5 are thermostats and 6 and 7 are density meters, and that index is
' shared by gblnInitStatus, gblnUnitStatus and CheckSwitch. Radio CheckedChanged handlers call the
' same routines, so setting Checked from code re-enters them.
Imports GARVETIA.clsCom

Public Class frmSetCon

#Region " Definition of Variable "
    '処理モード（0:通常、1:キャンセル、2:保存＋再起動）
    Public Property ProcMode As Integer
        Set(value As Integer)
            mintProcMode = value
        End Set
        Get
            Return mintProcMode
        End Get
    End Property
    ''' <summary>
    ''' Backing field for ProcMode. It holds 0 until the form closes; FormClosing then leaves only 1
    ''' or 2.
    ''' </summary>
    Private mintProcMode As Integer
    ''' <summary>
    ''' Controls whether the On routines show probe errors in a message box. It is False from the
    ''' constructor until Load completes, and during Re-check.
    ''' </summary>
    Private mblnShowError As Boolean
#End Region

#Region " Definition of Sub & Function "
    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSetCon_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Captions are set before visibility, and errors are switched on only after both succeed.
        ' If either step throws, the message is shown, the form closes and mblnShowError stays
        ' False.
        Try
            'キャプションの設定
            SetCaption()
            '各項目の設定
            SetVisible()

            mblnShowError = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' フォームクロージング処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSetCon_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any exception from CloseUnit is swallowed, so a unit error never stops the form from
            ' closing.
            CloseUnit()
        Catch ex As Exception

        End Try

        ' Every close other than Save ends with ProcMode 1, including the title-bar close button.
        ' A value of 0 therefore never survives closing.
        If ProcMode <> 2 Then
            ProcMode = 1
        End If
    End Sub
    ''' <summary>
    ''' 保存＋再起動ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Save is refused when every enabled unit is Off. CheckSwitch has already shown the
        ' warning by then.
        If CheckSwitch() = False Then
            Return
        End If
        ' ProcMode is set before Close so that the FormClosing check keeps 2 instead of turning it
        ' into 1.
        ProcMode = 2
        Me.Close()
    End Sub
    ''' <summary>
    ''' 閉じるボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ProcMode = 1
        Me.Close()
    End Sub
    ''' <summary>
    ''' 再確認ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReCheck_Click(sender As System.Object, e As System.EventArgs) Handles btnReCheck.Click
        'ステータス表示を一旦オフして再確認
        mblnShowError = False
        ' Passing True skips rebuilding TkhMain and reopening the units; only the per-slot probes
        ' are rerun on the existing connection. Because errors are muted, a unit that no longer
        ' answers just flips to Off.
        SetComm(True)

        ' Errors are switched back on so that later manual clicks on an On button report probe
        ' failures again.
        mblnShowError = True
    End Sub
    ''' <summary>
    ''' ヘルプ（上）ボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Dim ExecFullName As String
        Dim HelpFullName As String

        ExecFullName = Application.ExecutablePath
        ' The help file is expected in a HELP folder next to the executable. The folder path is
        ' cut at the last directory separator of the executable path.
        HelpFullName = ExecFullName.Substring(0, ExecFullName.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\HELP\Bridaza.chm"
        ' HelpNavigator.Topic opens the page whose path inside the .chm is given as the last
        ' argument.
        Help.ShowHelp(Me, HelpFullName, HelpNavigator.Topic, "html\consettingform-01.html")
    End Sub
    ''' <summary>
    ''' 切り替えボタン選択時の表示変更処理
    ''' </summary>
    ''' <param name="flg"></param>
    ''' <param name="rdoOn"></param>
    ''' <param name="rdoOff"></param>
    ''' <remarks></remarks>
    Private Sub ChangeSwitchInfo(flg As Boolean, _
                                 rdoOn As RadioButton, _
                                 rdoOff As RadioButton)
        '初期化ボタンステータス表示変更
        If flg = True Then          'ON
            ' The active side of the pair is bolded and coloured (green for On, pink for Off), and
            ' the other side goes back to transparent and regular. Only the appearance changes
            ' here; Checked is left as it is.
            rdoOn.BackColor = Color.LightGreen
            rdoOn.Font = New Font(rdoOn.Font, FontStyle.Bold)
            rdoOff.BackColor = Color.Transparent
            rdoOff.Font = New Font(rdoOff.Font, FontStyle.Regular)
        Else                        'OFF
            rdoOn.BackColor = Color.Transparent
            rdoOn.Font = New Font(rdoOn.Font, FontStyle.Regular)
            rdoOff.BackColor = Color.LightPink
            rdoOff.Font = New Font(rdoOff.Font, FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Each handler acts only when its own button becomes checked, so the event raised when the
    ''' partner button is unchecked does nothing. The Off handlers only restyle the pair and clear
    ''' the slot, without contacting the device.
    ''' </summary>
    Private Sub rdoThrOff1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff1.CheckedChanged
        If rdoThrOff1.Checked = True Then
            rdoThrOff_1()
        End If
    End Sub
    Private Sub rdoThrOff2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff2.CheckedChanged
        If rdoThrOff2.Checked = True Then
            rdoThrOff_2()
        End If
    End Sub
    Private Sub rdoThrOff3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff3.CheckedChanged
        If rdoThrOff3.Checked = True Then
            rdoThrOff_3()
        End If
    End Sub
    Private Sub rdoThrOff4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff4.CheckedChanged
        If rdoThrOff4.Checked = True Then
            rdoThrOff_4()
        End If
    End Sub
    Private Sub rdoThrOff5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff5.CheckedChanged
        If rdoThrOff5.Checked = True Then
            rdoThrOff_5()
        End If
    End Sub
    Private Sub rdoThrOff6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOff6.CheckedChanged
        If rdoThrOff6.Checked = True Then
            rdoThrOff_6()
        End If
    End Sub
    ''' <summary>
    ''' Checking an On button starts a probe of that unit. A failed probe checks the Off partner,
    ''' which in turn runs the matching Off handler.
    ''' </summary>
    Private Sub rdoThrOn1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn1.CheckedChanged
        If rdoThrOn1.Checked = True Then
            rdoThrOn_1()
        End If
    End Sub
    Private Sub rdoThrOn2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn2.CheckedChanged
        If rdoThrOn2.Checked = True Then
            rdoThrOn_2()
        End If
    End Sub
    Private Sub rdoThrOn3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn3.CheckedChanged
        If rdoThrOn3.Checked = True Then
            rdoThrOn_3()
        End If
    End Sub
    Private Sub rdoThrOn4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn4.CheckedChanged
        If rdoThrOn4.Checked = True Then
            rdoThrOn_4()
        End If
    End Sub
    Private Sub rdoThrOn5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn5.CheckedChanged
        If rdoThrOn5.Checked = True Then
            rdoThrOn_5()
        End If
    End Sub
    Private Sub rdoThrOn6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoThrOn6.CheckedChanged
        If rdoThrOn6.Checked = True Then
            rdoThrOn_6()
        End If
    End Sub
    ''' <summary>
    ''' Density meter Off buttons behave like the thermostat ones, for slots 6 and 7.
    ''' </summary>
    Private Sub rdoDenOff1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoDenOff1.CheckedChanged
        If rdoDenOff1.Checked = True Then
            rdoDenOff_1()
        End If
    End Sub
    Private Sub rdoDenOff2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoDenOff2.CheckedChanged
        If rdoDenOff2.Checked = True Then
            rdoDenOff_2()
        End If
    End Sub
    ''' <summary>
    ''' Density meter On routines add a second probe with an alternate unit number before giving up.
    ''' </summary>
    Private Sub rdoDenOn1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoDenOn1.CheckedChanged
        If rdoDenOn1.Checked = True Then
            rdoDenOn_1()
        End If
    End Sub
    Private Sub rdoDenOn2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoDenOn2.CheckedChanged
        If rdoDenOn2.Checked = True Then
            rdoDenOn_2()
        End If
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Error boxes stay muted until Load finishes, so probes run between construction and Load
        ' fail silently.
        mblnShowError = False
    End Sub
    ''' <summary>
    ''' シリアル通信の設定
    ''' </summary>
    ''' <param name="ConnectFlg"></param>
    ''' <remarks></remarks>
    Public Sub SetComm(ConnectFlg As Boolean)
        Try

            ' With ConnectFlg False, the connection object is replaced, the serial settings are
            ' applied and the units are opened again before probing. With True, the existing
            ' TkhMain is reused as it is.
            If ConnectFlg = False Then
                '初期化
                If Not TkhMain Is Nothing Then
                    TkhMain = Nothing
                End If
                TkhMain = New GARVETIA.Main()

                'シリアル通信の設定
                SettingComm()

                'ユニットをオープン
                OpenUnit()
            End If

            '上部サーモスタット
            If gblnInitStatus(0) = True Then
                ' Passing True makes each routine set Checked itself. Slots that gblnInitStatus
                ' leaves out are forced Off, which clears their gblnUnitStatus even though
                ' SetVisible hides their rows.
                rdoThrOn_1(True)
            Else
                rdoThrOff_1(True)
            End If
            '下部サーモスタット
            If gblnInitStatus(1) = True Then
                rdoThrOn_2(True)
            Else
                rdoThrOff_2(True)
            End If
            '第３サーモスタット
            If gblnInitStatus(2) = True Then
                rdoThrOn_3(True)
            Else
                rdoThrOff_3(True)
            End If
            '第４サーモスタット
            If gblnInitStatus(3) = True Then
                rdoThrOn_4(True)
            Else
                rdoThrOff_4(True)
            End If
            '第５サーモスタット
            If gblnInitStatus(4) = True Then
                rdoThrOn_5(True)
            Else
                rdoThrOff_5(True)
            End If
            '第６サーモスタット
            If gblnInitStatus(5) = True Then
                rdoThrOn_6(True)
            Else
                rdoThrOff_6(True)
            End If
            '上部密度計
            If gblnInitStatus(6) = True Then
                rdoDenOn_1(True)
            Else
                rdoDenOff_1(True)
            End If
            '下部密度計
            If gblnInitStatus(7) = True Then
                rdoDenOn_2(True)
            Else
                rdoDenOff_2(True)
            End If

        Catch ex As Exception
            ' Failures are passed up to the caller. The On routines catch their own probe errors,
            ' so those do not arrive here.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' シリアルユニット情報チェック
    ''' </summary>
    ''' <param name="UnitType">チェックするユニットの種類</param>
    ''' <param name="UnitNo">使用するユニット№</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckUnit(UnitType As UnitType, _
                               UnitNo As Integer) As Boolean
        Dim dSetDegree As Double
        Dim blnReturn As Boolean

        dSetDegree = 0
        blnReturn = False

        ' Only whether GetSv completes matters; the value it writes into dSetDegree is discarded.
        Try
            're-check
            Call GetSv(UnitType, UnitNo, dSetDegree)

            ' True is reached only when GetSv returns normally. A probe failure leaves this
            ' function as the exception GetSv raised, not as a False result.
            blnReturn = True

        Catch ex As Exception
            Throw ex
        End Try

        Return blnReturn
    End Function

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' キャプションを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetCaption()
        '画面タイトル
        Me.Text = gFormConSetting & " Ver" & _
                    My.Application.Info.Version.Major.ToString & "." & _
                    My.Application.Info.Version.Minor.ToString & "." & _
                    My.Application.Info.Version.Build.ToString

        'サーモスタット、密度計表示
        lblThr1.Text = gThermoStat1
        ' Every row label takes its caption from a global string, and all On and Off buttons share
        ' gRdoOn and gRdoOff.
        lblThr2.Text = gThermoStat2
        lblThr3.Text = gThermoStat3
        lblThr4.Text = gThermoStat4
        lblThr5.Text = gThermoStat5
        lblThr6.Text = gThermoStat6
        lblDen1.Text = gDensiMeter1
        lblDen2.Text = gDensiMeter2

        '切り替えスイッチ
        'サーモ
        rdoThrOff1.Text = gRdoOff
        rdoThrOn1.Text = gRdoOn
        rdoThrOff2.Text = gRdoOff
        rdoThrOn2.Text = gRdoOn
        rdoThrOff3.Text = gRdoOff
        rdoThrOn3.Text = gRdoOn
        rdoThrOff4.Text = gRdoOff
        rdoThrOn4.Text = gRdoOn
        rdoThrOff5.Text = gRdoOff
        rdoThrOn5.Text = gRdoOn
        rdoThrOff6.Text = gRdoOff
        rdoThrOn6.Text = gRdoOn
        '密度
        rdoDenOff1.Text = gRdoOff
        rdoDenOn1.Text = gRdoOn
        rdoDenOff2.Text = gRdoOff
        rdoDenOn2.Text = gRdoOn

        '上段ボタン
        btnSave.Text = gBtnExec
        ' The top row of buttons holds Save, Re-check and Help; Cancel sits alone in the bottom
        ' row.
        btnReCheck.Text = gBtnReCheck
        btnHelp.Text = gBtnHelp

        '下段ボタン
        btnCancel.Text = gBtnCancel

    End Sub
    ''' <summary>
    ''' 項目の表示切り替え
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetVisible()
        'サーモスタット、密度計表示
        lblThr1.Visible = gblnInitStatus(0)
        ' Row visibility follows gblnInitStatus slot by slot, and a whole row is hidden when its
        ' unit is not listed: the label and both buttons.
        lblThr2.Visible = gblnInitStatus(1)
        lblThr3.Visible = gblnInitStatus(2)
        lblThr4.Visible = gblnInitStatus(3)
        lblThr5.Visible = gblnInitStatus(4)
        lblThr6.Visible = gblnInitStatus(5)
        lblDen1.Visible = gblnInitStatus(6)
        lblDen2.Visible = gblnInitStatus(7)

        '切り替えスイッチ
        'サーモ
        rdoThrOff1.Visible = gblnInitStatus(0)
        rdoThrOn1.Visible = gblnInitStatus(0)
        rdoThrOff2.Visible = gblnInitStatus(1)
        rdoThrOn2.Visible = gblnInitStatus(1)
        rdoThrOff3.Visible = gblnInitStatus(2)
        rdoThrOn3.Visible = gblnInitStatus(2)
        rdoThrOff4.Visible = gblnInitStatus(3)
        rdoThrOn4.Visible = gblnInitStatus(3)
        rdoThrOff5.Visible = gblnInitStatus(4)
        rdoThrOn5.Visible = gblnInitStatus(4)
        rdoThrOff6.Visible = gblnInitStatus(5)
        rdoThrOn6.Visible = gblnInitStatus(5)
        '密度
        rdoDenOff1.Visible = gblnInitStatus(6)
        rdoDenOn1.Visible = gblnInitStatus(6)
        rdoDenOff2.Visible = gblnInitStatus(7)
        rdoDenOn2.Visible = gblnInitStatus(7)

    End Sub
    ''' <summary>
    ''' スイッチチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckSwitch() As Boolean
        Dim i As Integer
        Dim intAllCnt As Integer        'チェックするスイッチ数
        Dim intOffCnt As Integer        'OFFに設定されているスイッチ数
        i = 0
        intOffCnt = 0
        intAllCnt = 0

        '全てのスイッチがOFFだったら
        For i = 0 To 7
            ' The eight cases share one pattern: a slot counts only when it is enabled in
            ' gblnInitStatus, and it adds to intOffCnt when its Off button is checked.
            Select Case i
                Case 0
                    ' Disabled slots add to neither total, so their hidden buttons never affect
                    ' the result.
                    If (gblnInitStatus(0) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff1.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 1
                    If (gblnInitStatus(1) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff2.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 2
                    If (gblnInitStatus(2) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff3.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 3
                    If (gblnInitStatus(3) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff4.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 4
                    If (gblnInitStatus(4) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff5.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 5
                    If (gblnInitStatus(5) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoThrOff6.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 6
                    If (gblnInitStatus(6) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoDenOff1.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
                Case 7
                    If (gblnInitStatus(7) = True) Then
                        '使用している場合
                        intAllCnt = intAllCnt + 1
                        If rdoDenOff2.Checked = True Then
                            intOffCnt = intOffCnt + 1
                        End If
                    End If
            End Select

        Next

        ' Example: with slots 0, 1 and 6 enabled and slots 0 and 6 set Off, intAllCnt is 3 and
        ' intOffCnt is 2, so saving goes ahead. With no slot enabled both counts stay 0, so Save
        ' is refused as well.
        If intAllCnt = intOffCnt Then
            MessageBox.Show(gErrMesM10, _
                            gErrTtl01, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)

            Return False
        End If

        Return True
    End Function

    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    'スイッチ選択ボタン表示処理
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（上部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_1(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                ' When the button was not yet checked, this assignment raises
                ' rdoThrOn1_CheckedChanged. That handler runs this routine again with Chk False
                ' and probes the unit once before the probe below runs.
                rdoThrOn1.Checked = True
            End If

            ' A probe failure reaches the Catch either as the exception from CheckUnit or as the
            ' one thrown here for a False result.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat1) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn1, rdoThrOff1)
            ' The slot is marked on only after the probe has succeeded.
            gblnUnitStatus(0) = True
        Catch ex As Exception
            ' The message appears only while mblnShowError is True, so failures during
            ' construction or Re-check stay silent.
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' When its Checked value changes, the Off partner's handler runs rdoThrOff_1. That
            ' call restyles the pair and clears gblnUnitStatus(0); the slot is not cleared here
            ' directly.
            rdoThrOff1.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（下部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_2(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoThrOn2.Checked = True
            End If

            ' Same as the upper thermostat, for slot 1 and gUnitThrmoStat2.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat2) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn2, rdoThrOff2)
            gblnUnitStatus(1) = True
        Catch ex As Exception
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rdoThrOff2.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（第３）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_3(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoThrOn3.Checked = True
            End If

            ' Same as the upper thermostat, for slot 2 and gUnitThrmoStat3.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat3) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn3, rdoThrOff3)
            gblnUnitStatus(2) = True
        Catch ex As Exception
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rdoThrOff3.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（第４）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_4(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoThrOn4.Checked = True
            End If

            ' Same as the upper thermostat, for slot 3 and gUnitThrmoStat4.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat4) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn4, rdoThrOff4)
            gblnUnitStatus(3) = True
        Catch ex As Exception
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rdoThrOff4.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（第５）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_5(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoThrOn5.Checked = True
            End If

            ' Same as the upper thermostat, for slot 4 and gUnitThrmoStat5.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat5) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn5, rdoThrOff5)
            gblnUnitStatus(4) = True
        Catch ex As Exception
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rdoThrOff5.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' サーモスタット（第６）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOn_6(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoThrOn6.Checked = True
            End If

            ' Same as the upper thermostat, for slot 5 and gUnitThrmoStat6.
            If CheckUnit(UnitType.THERMOSTAT, gUnitThrmoStat6) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoThrOn6, rdoThrOff6)
            gblnUnitStatus(5) = True
        Catch ex As Exception
            If mblnShowError = True Then
                MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rdoThrOff6.Checked = True
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' 密度計（上部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoDenOn_1(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoDenOn1.Checked = True
            End If

            ' If the configured unit number fails, the Catch tries one alternate number before
            ' giving up.
            If CheckUnit(UnitType.DENSIMETER, gUnitDensiMeter1) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoDenOn1, rdoDenOff1)
            gblnUnitStatus(6) = True
        Catch ex As Exception
            Dim beforeMaker As MAKER
            Dim beforeValue As Integer
            ' The configured unit number and maker are saved first, so that a failed retry can put
            ' them back exactly.
            beforeValue = gUnitDensiMeter1
            beforeMaker = CType(gMakerDensiMeter1, MAKER)
            Try

                ' Unit 9 switches to 7 with YAMATAKE. Any other value, 7 included, is tried as 9
                ' with OMRON. So a failed 7 retries as 9/OMRON, and a failed 9 retries as 7/YAMATAKE.
                If gUnitDensiMeter1 = 9 Then
                    gUnitDensiMeter1 = 7
                    gMakerDensiMeter1 = MAKER.YAMATAKE
                Else
                    gUnitDensiMeter1 = 9
                    gMakerDensiMeter1 = MAKER.OMRON
                End If

                ' The retry probes the alternate unit number that has just been written into the
                ' global.
                If CheckUnit(UnitType.DENSIMETER, gUnitDensiMeter1) = False Then
                    Throw New Exception
                End If

                Call ChangeSwitchInfo(True, _
                                      rdoDenOn1, rdoDenOff1)
                ' On success the alternate unit number and maker stay in the globals, so any later
                ' use of them sees the pair that answered.
                gblnUnitStatus(6) = True

            Catch ex2 As Exception
                ' Only the retry's error is shown; the first failure never produces a message.
                If mblnShowError = True Then
                    MessageBox.Show(ex2.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Example: unit 7 fails, and the retry as 9 with OMRON also fails. The unit number
                ' goes back to 7, the maker goes back to its earlier value, and the Off button is
                ' checked.
                gUnitDensiMeter1 = beforeValue
                gMakerDensiMeter1 = beforeMaker
                rdoDenOff1.Checked = True
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' スイッチON処理
    ''' 密度計（下部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoDenOn_2(Optional Chk As Boolean = False)
        Try
            If Chk = True Then
                rdoDenOn2.Checked = True
            End If

            ' Same flow as the upper density meter, for slot 7 and gUnitDensiMeter2.
            If CheckUnit(UnitType.DENSIMETER, gUnitDensiMeter2) = False Then
                Throw New Exception
            End If

            Call ChangeSwitchInfo(True, _
                                  rdoDenOn2, rdoDenOff2)
            gblnUnitStatus(7) = True
        Catch ex As Exception
            Dim beforeMaker As MAKER
            Dim beforeValue As Integer
            ' The unit number and maker are saved so that the Catch below can restore them if the
            ' retry fails.
            beforeValue = gUnitDensiMeter2
            beforeMaker = CType(gMakerDensiMeter2, MAKER)
            Try
                ' This is the same fallback as the upper density meter, using the pair 10 (OMRON)
                ' and 8 (YAMATAKE).
                If gUnitDensiMeter2 = 10 Then
                    gUnitDensiMeter2 = 8
                    gMakerDensiMeter2 = MAKER.YAMATAKE
                Else
                    gUnitDensiMeter2 = 10
                    gMakerDensiMeter2 = MAKER.OMRON
                End If
                ' The retry probes the alternate unit number that was just stored.
                If CheckUnit(UnitType.DENSIMETER, gUnitDensiMeter2) = False Then
                    Throw New Exception
                End If

                Call ChangeSwitchInfo(True, _
                                      rdoDenOn2, rdoDenOff2)
                ' On success the alternate unit number and maker remain in the globals.
                gblnUnitStatus(7) = True
            Catch ex2 As Exception
                If mblnShowError = True Then
                    MessageBox.Show(ex2.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' After a failed retry, the original unit number and maker are restored before the
                ' slot is switched Off.
                gUnitDensiMeter2 = beforeValue
                gMakerDensiMeter2 = beforeMaker
                rdoDenOff2.Checked = True
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（上部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_1(Optional Chk As Boolean = False)
        ' Switching Off never probes or contacts the unit, so it cannot fail.
        If Chk = True Then
            rdoThrOff1.Checked = True
        End If
        Call ChangeSwitchInfo(False, _
                              rdoThrOn1, rdoThrOff1)
        ' Clearing the slot here is how a failed On probe ends up marked off, through the Off
        ' button's handler.
        gblnUnitStatus(0) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（下部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_2(Optional Chk As Boolean = False)
        If Chk = True Then
            rdoThrOff2.Checked = True
        End If

        ' Same as rdoThrOff_1, for slot 1.
        Call ChangeSwitchInfo(False, _
                              rdoThrOn2, rdoThrOff2)
        gblnUnitStatus(1) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（第３）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_3(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoThrOff3.Checked = True
        End If

        ' Same as rdoThrOff_1, for slot 2.
        Call ChangeSwitchInfo(False, _
                              rdoThrOn3, rdoThrOff3)
        gblnUnitStatus(2) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（第４）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_4(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoThrOff4.Checked = True
        End If

        ' Same as rdoThrOff_1, for slot 3.
        Call ChangeSwitchInfo(False, _
                              rdoThrOn4, rdoThrOff4)
        gblnUnitStatus(3) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（第５）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_5(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoThrOff5.Checked = True
        End If

        ' Same as rdoThrOff_1, for slot 4.
        Call ChangeSwitchInfo(False, _
                              rdoThrOn5, rdoThrOff5)
        gblnUnitStatus(4) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' サーモスタット（第６）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoThrOff_6(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoThrOff6.Checked = True
        End If

        ' Same as rdoThrOff_1, for slot 5.
        Call ChangeSwitchInfo(False, _
                              rdoThrOn6, rdoThrOff6)
        gblnUnitStatus(5) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' 密度計（上部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoDenOff_1(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoDenOff1.Checked = True
        End If

        ' Only the slot is cleared; gUnitDensiMeter1 and gMakerDensiMeter1 keep whatever an
        ' earlier successful retry left in them.
        Call ChangeSwitchInfo(False, _
                              rdoDenOn1, rdoDenOff1)
        gblnUnitStatus(6) = False
    End Sub
    ''' <summary>
    ''' スイッチOFF処理
    ''' 密度計（下部）用処理
    ''' </summary>
    ''' <param name="Chk">接続チェック時にコールされる場合True</param>
    ''' <remarks></remarks>
    Private Sub rdoDenOff_2(Optional Chk As Boolean = False)

        If Chk = True Then
            rdoDenOff2.Checked = True
        End If

        ' Same as rdoDenOff_1, for slot 7; gUnitDensiMeter2 and gMakerDensiMeter2 are left
        ' untouched.
        Call ChangeSwitchInfo(False, _
                              rdoDenOn2, rdoDenOff2)
        gblnUnitStatus(7) = False
    End Sub

#End Region

End Class
