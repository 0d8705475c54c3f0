' Sets up the main graph form: it handles the history, help and exit buttons, fills every caption
' from comModule string fields, clears the displayed values and sets the starting control states,
' and decides which of eight channels are in use and enables their group boxes. Index 0–5 stands
' for thermostats 1–6 and index 6–7 for densimeters 1–2 in every array and control series here.
' The settings tab group (grpThrN/grpDenN) and the graph tab group (grp1–grp8) always change
' together. SetUnitStatus(0) fills comModule.gblnInitStatus, and SetInitValue and SetGrpBox(0)
' read it, so what they show depends on SetUnitStatus having run first.
Imports GARVETIA
Imports System.IO
Imports System.IO.Ports


Partial Public Class frmGraph
    Inherits Form

#Region "  フォームイベント  "

    '---------------------------------------------------------------------------------
    '   機能：履歴ボタンクリック
    '   引数：sender, e ボタンの状態
    '   戻値：なし
    '---------------------------------------------------------------------------------
    Private Sub btnHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        ' A new frmHistory is created on every click and shown non-modally, so this form stays
        ' usable and repeated clicks open separate history windows.
        Dim frmHis As New frmHistory
        frmHis.StartPosition = FormStartPosition.CenterParent
        frmHis.Show()
    End Sub

    '---------------------------------------------------------------------------------
    '   機能：ヘルプボタンクリック
    '   引数：sender, e ボタンの状態
    '   戻値：なし
    '---------------------------------------------------------------------------------
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        ' The help file is looked for in a HELP folder next to the executable. For example,
        ' D:\Tool\app.exe gives D:\Tool\HELP\Bridaza.chm.
        Dim path As String = Application.ExecutablePath
        Dim strHelpFilePath As String = path.Substring(0, path.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\HELP\Bridaza.chm"

        ' Each of tabs 0–3 opens its own topic page inside the same help file; any other
        ' SelectedIndex, such as -1 when no tab is selected, opens no help at all.
        Select Case tabCtrl.SelectedIndex
            Case 0
                Help.ShowHelp(Me, strHelpFilePath, HelpNavigator.Topic, "html\mainform-01.html")
            Case 1
                Help.ShowHelp(Me, strHelpFilePath, HelpNavigator.Topic, "html\mainform-02.html")
            Case 2
                Help.ShowHelp(Me, strHelpFilePath, HelpNavigator.Topic, "html\mainform-03.html")
            Case 3
                Help.ShowHelp(Me, strHelpFilePath, HelpNavigator.Topic, "html\mainform-04.html")
        End Select
    End Sub

    '---------------------------------------------------------------------------------
    '   機能：終了ボタンクリック
    '   引数：sender, e ボタンの状態
    '   戻値：なし
    '---------------------------------------------------------------------------------
    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    '---------------------------------------------------------------------------------
    '   機能：INI読込
    '   引数：なし
    '   戻値：False
    '---------------------------------------------------------------------------------
    Private Function ReadIni() As Boolean
        Dim i As Integer = 0
    End Function

    '---------------------------------------------------------------------------------
    '   機能：画面の表示文字列を設定する
    '   引数：なし
    '   戻値：なし
    '---------------------------------------------------------------------------------
    Private Sub SetCaption()
        ' タイトルバーにバージョンを表示
        Me.Text = comModule.gFormMain & " Ver" & My.Application.Info.Version.Major.ToString _
                 & "." & My.Application.Info.Version.Minor.ToString _
                 & "." & My.Application.Info.Version.Build.ToString
        ' --------------------------------------------
        ' ステータスバーの経過時間に使用するタイマー
        ' --------------------------------------------
        TimNow.Interval = 100
        ' The timer is started as part of caption setup, so calling SetCaption again restarts it
        ' with the same 100 ms interval, ten ticks a second.
        TimNow.Start()

        ' メニュー設定
        tabThermo.Text = comModule.gTabThermoStat
        ' None of the visible text is fixed here; each tab title, like every caption below, is
        ' read from a comModule string field, so changing those fields before this call changes
        ' the whole screen's wording.
        tabDensi.Text = comModule.gTabDensiMeter
        tabBoth.Text = comModule.gTabBoth
        tabFeed.Text = comModule.gTabFeedBack

        ' タブ
        ' サーモスタット
        grpThr1.Text = comModule.gThermoStat1
        ' The present-value, setting-value, unit, off/on and setting-button strings are the same
        ' for all six thermostat groups; only the group title differs per channel.
        lblThrPv1.Text = comModule.gLblPresentValue
        lblThrSv1.Text = comModule.gLblSettingValue
        lblUntThrPv1.Text = comModule.gLblUnitThermoStat
        lblUntThrSv1.Text = comModule.gLblUnitThermoStat
        rdoThrOff1.Text = comModule.gRdoOff
        rdoThrOn1.Text = comModule.gRdoOn
        btnThrSv1.Text = comModule.gBtnSetting

        grpThr2.Text = comModule.gThermoStat2
        lblThrPv2.Text = comModule.gLblPresentValue
        lblThrSv2.Text = comModule.gLblSettingValue
        lblUntThrPv2.Text = comModule.gLblUnitThermoStat
        lblUntThrSv2.Text = comModule.gLblUnitThermoStat
        rdoThrOff2.Text = comModule.gRdoOff
        rdoThrOn2.Text = comModule.gRdoOn
        btnThrSv2.Text = comModule.gBtnSetting

        grpThr3.Text = comModule.gThermoStat3
        lblThrPv3.Text = comModule.gLblPresentValue
        lblThrSv3.Text = comModule.gLblSettingValue
        lblUntThrPv3.Text = comModule.gLblUnitThermoStat
        lblUntThrSv3.Text = comModule.gLblUnitThermoStat
        rdoThrOff3.Text = comModule.gRdoOff
        rdoThrOn3.Text = comModule.gRdoOn
        btnThrSv3.Text = comModule.gBtnSetting

        grpThr4.Text = comModule.gThermoStat4
        lblThrPv4.Text = comModule.gLblPresentValue
        lblThrSv4.Text = comModule.gLblSettingValue
        lblUntThrPv4.Text = comModule.gLblUnitThermoStat
        lblUntThrSv4.Text = comModule.gLblUnitThermoStat
        rdoThrOff4.Text = comModule.gRdoOff
        rdoThrOn4.Text = comModule.gRdoOn
        btnThrSv4.Text = comModule.gBtnSetting

        grpThr5.Text = comModule.gThermoStat5
        lblThrPv5.Text = comModule.gLblPresentValue
        lblThrSv5.Text = comModule.gLblSettingValue
        lblUntThrPv5.Text = comModule.gLblUnitThermoStat
        lblUntThrSv5.Text = comModule.gLblUnitThermoStat
        rdoThrOff5.Text = comModule.gRdoOff
        rdoThrOn5.Text = comModule.gRdoOn
        btnThrSv5.Text = comModule.gBtnSetting

        grpThr6.Text = comModule.gThermoStat6
        lblThrPv6.Text = comModule.gLblPresentValue
        lblThrSv6.Text = comModule.gLblSettingValue
        lblUntThrPv6.Text = comModule.gLblUnitThermoStat
        lblUntThrSv6.Text = comModule.gLblUnitThermoStat
        rdoThrOff6.Text = comModule.gRdoOff
        rdoThrOn6.Text = comModule.gRdoOn
        btnThrSv6.Text = comModule.gBtnSetting
        ' 濃度
        grpDen1.Text = comModule.gDensiMeter1
        ' The densimeter groups use the same shared strings as the thermostats, except the unit
        ' labels, which take gLblUnitDensiMeter instead of the thermostat unit.
        lblDenPv1.Text = comModule.gLblPresentValue
        lblDenSv1.Text = comModule.gLblSettingValue
        lblUntDenPv1.Text = comModule.gLblUnitDensiMeter
        lblUntDenSv1.Text = comModule.gLblUnitDensiMeter
        rdoDenOff1.Text = comModule.gRdoOff
        rdoDenOn1.Text = comModule.gRdoOn
        btnDenSv1.Text = comModule.gBtnSetting

        grpDen2.Text = comModule.gDensiMeter2
        lblDenPv2.Text = comModule.gLblPresentValue
        lblDenSv2.Text = comModule.gLblSettingValue
        lblUntDenPv2.Text = comModule.gLblUnitDensiMeter
        lblUntDenSv2.Text = comModule.gLblUnitDensiMeter
        rdoDenOff2.Text = comModule.gRdoOff
        rdoDenOn2.Text = comModule.gRdoOn
        btnDenSv2.Text = comModule.gBtnSetting

        ' グラフタブ
        grp1.Text = comModule.gThermoStat1        '      グループボックス 1 テキスト設定
        ' Graph tab groups 1–6 take the thermostat 1–6 titles and groups 7–8 take the densimeter
        ' 1–2 titles, which matches the channel indexes used by gblnInitStatus.
        lblPv1.Text = comModule.gLblPresentValue  '       Ｐ Ｖ ラベル設定
        lblSv1.Text = comModule.gLblSettingValue  '       Ｓ Ｖ ラベル設定
        lblUntPv1.Text = comModule.gLblUnitThermoStat '  Ｐ Ｖ 単位表示
        lblUntSv1.Text = comModule.gLblUnitThermoStat  ' Ｓ Ｖ 単位表示

        grp2.Text = comModule.gThermoStat2            ' グループボックス 2 テキスト設定
        lblPv2.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv2.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv2.Text = comModule.gLblUnitThermoStat '   Ｐ Ｖ 単位表示
        lblUntSv2.Text = comModule.gLblUnitThermoStat '   Ｓ Ｖ 単位表示

        grp3.Text = comModule.gThermoStat3            ' グループボックス 3 テキスト設定
        lblPv3.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv3.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv3.Text = comModule.gLblUnitThermoStat '   Ｐ Ｖ 単位表示
        lblUntSv3.Text = comModule.gLblUnitThermoStat '   Ｓ Ｖ 単位表示

        grp4.Text = comModule.gThermoStat4            ' グループボックス 4 テキスト設定
        lblPv4.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv4.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv4.Text = comModule.gLblUnitThermoStat '   Ｐ Ｖ 単位表示
        lblUntSv4.Text = comModule.gLblUnitThermoStat '   Ｓ Ｖ 単位表示

        grp5.Text = comModule.gThermoStat5            ' グループボックス 5 テキスト設定
        lblPv5.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv5.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv5.Text = comModule.gLblUnitThermoStat '   Ｐ Ｖ 単位表示
        lblUntSv5.Text = comModule.gLblUnitThermoStat '   Ｓ Ｖ 単位表示

        grp6.Text = comModule.gThermoStat6            ' グループボックス 6 テキスト設定
        lblPv6.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv6.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv6.Text = comModule.gLblUnitThermoStat '   Ｐ Ｖ 単位表示
        lblUntSv6.Text = comModule.gLblUnitThermoStat '   Ｓ Ｖ 単位表示

        grp7.Text = comModule.gDensiMeter1            ' グループボックス 7 テキスト設定
        lblPv7.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv7.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv7.Text = comModule.gLblUnitDensiMeter '   Ｐ Ｖ 単位表示
        lblUntSv7.Text = comModule.gLblUnitDensiMeter '   Ｓ Ｖ 単位表示

        grp8.Text = comModule.gDensiMeter2            ' グループボックス 8 テキスト設定
        lblPv8.Text = comModule.gLblPresentValue      '   Ｐ Ｖ ラベル設定
        lblSv8.Text = comModule.gLblSettingValue      '   Ｓ Ｖ ラベル設定
        lblUntPv8.Text = comModule.gLblUnitDensiMeter '   Ｐ Ｖ 単位表示
        lblUntSv8.Text = comModule.gLblUnitDensiMeter '   Ｓ Ｖ 単位表示

        ' サーモグループ
        grpThrScale.Text = comModule.gGrpThermoStat ' サーモサブグループ
        ' The thermostat and densimeter scale groups share their radio, label and button captions;
        ' only the group titles differ.
        rdoThrAutoScale.Text = comModule.gRdoAutoScale  ' オートスケールラジオボタン
        rdoThrManuScale.Text = comModule.gRdoManualScale  ' マニュアルスケールラジオボタン
        lblThrMaxScale.Text = comModule.gLblMaximumScale ' サーモメモリスケール最大ラベル
        lblThrMinScale.Text = comModule.gLblMinimumScale  ' サーモメモリスケール最小ラベル
        btnThrScale.Text = comModule.gBtnUpdate  ' アップデートボタン

        ' 濃度グループ
        grpDenScale.Text = comModule.gGrpDensiMeter  ' 濃度サブグループ
        rdoDenAutoScale.Text = comModule.gRdoAutoScale  ' オートスケールラジオボタン
        rdoDenManuScale.Text = comModule.gRdoManualScale  ' マニュアルスケールラジオボタン
        lblDenMaxScale.Text = comModule.gLblMaximumScale ' 濃度メモリスケール最大ラベル
        lblDenMinScale.Text = comModule.gLblMinimumScale  ' 濃度メモリスケール最小ラベル
        btnDenScale.Text = comModule.gBtnUpdate  ' アップデートボタン

        ' チェックボックス
        chkAutoScroll.Text = comModule.gChkAutoScroll

        ' フィードバック
        ' キャビネット
        grpCal.Text = comModule.gLblFeedCabGroup
        lblCabMessage.Text = comModule.gLblFeedCabMessage1
        If Not comModule.gLblFeedCabMessage2.Trim = "" Then
            lblCabMessage.Text &= vbCr & comModule.gLblFeedCabMessage2
        End If
        If Not comModule.gLblFeedCabMessage3.Trim = "" Then
            lblCabMessage.Text &= vbCr & comModule.gLblFeedCabMessage3
        End If

        ' The two sub-messages follow the same rule as the cabinet message: the second part is
        ' added after a carriage return only when it is not blank.
        lblCabSubMes1.Text = comModule.gLblFeedCabSubMes1_1
        If Not comModule.gLblFeedCabSubMes1_2.Trim = "" Then
            lblCabSubMes1.Text &= vbCr & comModule.gLblFeedCabSubMes1_2
        End If
        lblCabSubMes2.Text = comModule.gLblFeedCabSubMes2_1
        If Not comModule.gLblFeedCabSubMes2_2.Trim = "" Then
            lblCabSubMes2.Text &= vbCr & comModule.gLblFeedCabSubMes2_2
        End If
        lblStsHead.Text = comModule.gLblFeedCabStatus
        lblResHead.Text = comModule.gLblFeedCabResult
        lblSaveHead.Text = comModule.gLblFeedCabSave

        ' 動作表示ランプ
        lampRun.LampColor = Brushes.Red

        ' キャビネットボタン無効化
        Call CabStatus(False)

        ' Gridの初期化
        Call InitializeGridResult()
        ' The result grid and the save grid are both initialised inside SetCaption, so calling
        ' SetCaption a second time also re-runs their initialisation and the CabStatus(False) call
        ' above.
        Call InitializeGridSave()

        ' リビジョン
        grpRev.Text = comModule.gLblFeedRevGroup
        ' The revision group reuses the thermostat unit string for both PV and SV, so its values
        ' are shown in the same unit as the thermostat channels.
        lblRevPVTitle.Text = comModule.gLblPresentValue
        lblRevSVTitle.Text = comModule.gLblSettingValue
        lblRevPVUnit.Text = comModule.gLblUnitThermoStat
        lblRevSVUnit.Text = comModule.gLblUnitThermoStat
        lblRevision.Text = comModule.gLblFeedRevRevision
        lblRevMessage.Text = comModule.gLblFeedRevMessage1
        If Not comModule.gLblFeedRevMessage2.Trim = "" Then
            lblRevMessage.Text &= vbCr & comModule.gLblFeedRevMessage2
        End If

        ' ボタン
        btnStart.Text = comModule.gBtnCalStart
        btnCancel.Text = comModule.gBtnCalEnd
        btnResRestore.Text = comModule.gBtnRestore
        btnResRead.Text = comModule.gBtnRead
        btnResWrite.Text = comModule.gBtnWrite
        btnResSave.Text = comModule.gBtnSave
        btnRevRead.Text = comModule.gBtnRead
        btnRevWrite.Text = comModule.gBtnWrite
        btnSetIni.Text = comModule.gBtnIniSetting
        ' btnOpen and btnClose get their captions here. SetInitValue later disables btnClose, so
        ' btnOpen is the one that is usable at start.
        btnOpen.Text = comModule.gBtnComStart
        btnClose.Text = comModule.gBtnComEnd
        btnSave.Text = comModule.gBtnCsvSave
        btnHistory.Text = comModule.gBtnHistory
        btnHelp.Text = comModule.gBtnHelp
        btnEnd.Text = comModule.gBtnSystemEnd

        ' ラベル
        lblPv.Text = comModule.gLblPresentValue
        lblSv.Text = comModule.gLblSettingValue

    End Sub

    ''' <summary>
    ''' Empties every PV/SV value label, sets the starting states of the controls from
    ''' gblnInitStatus, and sets the revision spinner's step for the feedback model, so
    ''' SetUnitStatus(0) should already have set the flags.
    ''' </summary>
    Private Sub SetInitValue()
        ''''''''''''''''
        ' GroupBox 1～8
        ''''''''''''''''
        ' Ｐ Ｖ
        lblValThrPv1.Text = ""
        lblValThrPv2.Text = ""
        lblValThrPv3.Text = ""
        lblValThrPv4.Text = ""
        lblValThrPv5.Text = ""
        lblValThrPv6.Text = ""
        ' Ｓ Ｖ
        lblValThrSv1.Text = ""
        lblValThrSv2.Text = ""
        lblValThrSv3.Text = ""
        lblValThrSv4.Text = ""
        lblValThrSv5.Text = ""
        lblValThrSv6.Text = ""
        ' 濃度
        ' Ｐ Ｖ
        lblValDenPv1.Text = ""
        lblValDenPv2.Text = ""
        ' Ｓ Ｖ
        lblValDenSv1.Text = ""
        lblValDenSv2.Text = ""

        ''''''''''''''''''
        ' Tab page 1 & 2
        ''''''''''''''''''
        ' サーモ
        lblValPv1.Text = lblValThrPv1.Text              ' 現在値
        ' The graph tab labels copy the settings tab labels that were just emptied, so both sets
        ' start blank. Label N mirrors thermostat N, and 7 and 8 mirror densimeters 1 and 2.
        lblValPv2.Text = lblValThrPv2.Text              ' 現在値
        lblValPv3.Text = lblValThrPv3.Text              ' 現在値
        lblValPv4.Text = lblValThrPv4.Text              ' 現在値
        lblValPv5.Text = lblValThrPv5.Text              ' 現在値
        lblValPv6.Text = lblValThrPv6.Text              ' 現在値
        ' 濃度
        lblValPv7.Text = lblValDenPv1.Text              ' 濃度 1 現在値
        lblValPv8.Text = lblValDenPv2.Text              ' 濃度 2 現在値
        ' サーモ
        lblValSv1.Text = lblValThrSv1.Text              ' 設定値
        lblValSv2.Text = lblValThrSv2.Text              ' 設定値
        lblValSv3.Text = lblValThrSv3.Text              ' 設定値
        lblValSv4.Text = lblValThrSv4.Text              ' 設定値
        lblValSv5.Text = lblValThrSv5.Text              ' 設定値
        lblValSv6.Text = lblValThrSv6.Text              ' 設定値
        ' 濃度
        lblValSv7.Text = lblValDenSv1.Text              ' 濃度 1 設定値
        lblValSv8.Text = lblValDenSv2.Text              ' 濃度 2 設定値

        ' サーモ
        ' 設定値変更ボタン
        If comModule.gblnInitStatus(0) Then btnThrSv1.Enabled = False  ' サーモ 1
        If comModule.gblnInitStatus(1) Then btnThrSv2.Enabled = False  ' サーモ 2
        If comModule.gblnInitStatus(2) Then btnThrSv3.Enabled = False  ' サーモ 3
        If comModule.gblnInitStatus(3) Then btnThrSv4.Enabled = False  ' サーモ 4
        If comModule.gblnInitStatus(4) Then btnThrSv5.Enabled = False  ' サーモ 5
        If comModule.gblnInitStatus(5) Then btnThrSv6.Enabled = False  ' サーモ 6
        ' 濃度
        ' 設定値変更ボタン
        If comModule.gblnInitStatus(6) Then btnDenSv1.Enabled = False  ' 濃度 1 設定値
        If comModule.gblnInitStatus(7) Then btnDenSv2.Enabled = False  ' 濃度 2 設定値

        ' サーモスケール
        rdoThrAutoScale.Checked = True                  ' オートスケールラジオボタン 初期値
        ' 濃度スケール
        rdoDenAutoScale.Checked = True                  ' オートスケールラジオボタン 初期値

        ' TextBox(txtThrMaxScale,      txtThrMinScale,      txtDenMaxScale, txtDenMinScale) 初期値
        txtThrMaxScale.Text = ""        ' サーモメモリ 最大値 
        txtThrMinScale.Text = ""        ' サーモメモリ 最小値 
        txtDenMaxScale.Text = ""        ' 濃度メモリ 最大値 
        txtDenMinScale.Text = ""        ' 濃度メモリ 最小値 

        ' グラフの線選択
        chkThr1Visible.Checked = comModule.gblnInitStatus(0) ' サーモグラフ１
        ' Each graph line checkbox starts checked only for a channel flagged True in
        ' gblnInitStatus, so at start lines are shown just for channels that passed
        ' SetUnitStatus(0).
        chkThr2Visible.Checked = comModule.gblnInitStatus(1) ' サーモグラフ２
        chkThr3Visible.Checked = comModule.gblnInitStatus(2) ' サーモグラフ３
        chkThr4Visible.Checked = comModule.gblnInitStatus(3) ' サーモグラフ４
        chkThr5Visible.Checked = comModule.gblnInitStatus(4) ' サーモグラフ５
        chkThr6Visible.Checked = comModule.gblnInitStatus(5) ' サーモグラフ６
        chkDen1Visible.Checked = comModule.gblnInitStatus(6) ' 濃度グラフ１
        chkDen2Visible.Checked = comModule.gblnInitStatus(7) ' 濃度グラフ２

        ' リビジョン
        If comModule.gFeedBackModel = GARVETIA.clsCom.ThermoModel.E5CN Then
            ' With the E5CN feedback model the revision spinner takes one decimal and steps by 0.1
            ' (for example 1.0, 1.1, 1.2). Every other model steps by whole numbers with no
            ' decimals.
            numRevision.DecimalPlaces = 1
            numRevision.Increment = 0.1D
        Else
            numRevision.DecimalPlaces = 0
            numRevision.Increment = 1
        End If

        ' btnClose starts disabled, so at start only btnOpen can be used of the two.
        btnClose.Enabled = False

        ' The three from/to range labels start empty, like the value labels above.
        lblFrom.Text = ""
        lblFromTo.Text = ""
        lblTo.Text = ""
    End Sub

    ''' <summary>
    ''' With flg = 0, marks each channel as in use and returns False when no channel qualifies. With
    ''' any other flg, clears gblnUnitStatus for every channel that is not in use and always returns
    ''' True.
    ''' </summary>
    Private Function SetUnitStatus(ByVal flg As Integer) As Boolean
        ' The return value defaults to False, so the Exit Function below returns False without any
        ' further assignment.
        SetUnitStatus = False

        If flg = 0 Then
            ' チェック対象
            If Not (comModule.gUnitThrmoStat1 = 0 Or comModule.gThermoStat1 = "") Then comModule.gblnInitStatus(0) = True
            If Not (comModule.gUnitThrmoStat2 = 0 Or comModule.gThermoStat2 = "") Then comModule.gblnInitStatus(1) = True
            If Not (comModule.gUnitThrmoStat3 = 0 Or comModule.gThermoStat3 = "") Then comModule.gblnInitStatus(2) = True
            If Not (comModule.gUnitThrmoStat4 = 0 Or comModule.gThermoStat4 = "") Then comModule.gblnInitStatus(3) = True
            If Not (comModule.gUnitThrmoStat5 = 0 Or comModule.gThermoStat5 = "") Then comModule.gblnInitStatus(4) = True
            If Not (comModule.gUnitThrmoStat6 = 0 Or comModule.gThermoStat6 = "") Then comModule.gblnInitStatus(5) = True
            If Not (comModule.gUnitDensiMeter1 = 0 Or comModule.gDensiMeter1 = "") Then comModule.gblnInitStatus(6) = True
            If Not (comModule.gUnitDensiMeter2 = 0 Or comModule.gDensiMeter2 = "") Then comModule.gblnInitStatus(7) = True
            ' If all eight flags are still False, no channel is usable, and the function returns
            ' False from here.
            If (gblnInitStatus(0) = False And gblnInitStatus(1) = False And gblnInitStatus(2) = False And _
                    gblnInitStatus(3) = False And gblnInitStatus(4) = False And gblnInitStatus(5) = False And _
                    gblnInitStatus(6) = False And gblnInitStatus(7) = False) Then
                Exit Function
            End If
        Else
            ' Only entries whose init flag is False are touched, and each is set to False. Entries
            ' for channels in use keep their current gblnUnitStatus.
            For cnt As Integer = 0 To 7
                If gblnInitStatus(cnt) = False Then
                    gblnUnitStatus(cnt) = gblnInitStatus(cnt)
                End If
            Next
        End If
        SetUnitStatus = True
    End Function

    ''' <summary>
    ''' With flg = 0, each settings tab group and its matching graph tab group are enabled exactly
    ''' when the channel's gblnInitStatus flag is True. With any other flg, both groups of each
    ''' in-use channel whose gblnUnitStatus is False are set to sts, and all other groups keep their
    ''' state. Both paths then recompute the two scale groups.
    ''' </summary>
    Private Sub SetGrpBox(ByVal flg As Integer, Optional ByVal sts As Boolean = False)
        If flg = 0 Then
            ' Default Status
            grpThr1.Enabled = comModule.gblnInitStatus(0)        ' Thermostat 1
            grpThr2.Enabled = comModule.gblnInitStatus(1)        ' Thermostat 2
            grpThr3.Enabled = comModule.gblnInitStatus(2)        ' Thermostat 3
            grpThr4.Enabled = comModule.gblnInitStatus(3)        ' Thermostat 4
            grpThr5.Enabled = comModule.gblnInitStatus(4)        ' Thermostat 5
            grpThr6.Enabled = comModule.gblnInitStatus(5)        ' Thermostat 6
            grpDen1.Enabled = comModule.gblnInitStatus(6)        ' Densimeter 1 
            grpDen2.Enabled = comModule.gblnInitStatus(7)        ' Densimeter 2
            grp1.Enabled = comModule.gblnInitStatus(0)        ' Thermostat 1
            grp2.Enabled = comModule.gblnInitStatus(1)        ' Thermostat 2
            grp3.Enabled = comModule.gblnInitStatus(2)        ' Thermostat 3
            grp4.Enabled = comModule.gblnInitStatus(3)        ' Thermostat 4
            grp5.Enabled = comModule.gblnInitStatus(4)        ' Thermostat 5
            grp6.Enabled = comModule.gblnInitStatus(5)        ' Thermostat 6
            grp7.Enabled = comModule.gblnInitStatus(6)        ' Densimeter 1 
            grp8.Enabled = comModule.gblnInitStatus(7)        ' Densimeter 2
        Else
            ' THR
            If gblnInitStatus(0) And gblnUnitStatus(0) = False Then
                grpThr1.Enabled = sts   ' Thermostat 1
                grp1.Enabled = sts      ' Thermostat 1
            End If
            If gblnInitStatus(1) And gblnUnitStatus(1) = False Then
                grpThr2.Enabled = sts   ' Thermostat 2
                grp2.Enabled = sts      ' Thermostat 2
            End If
            If gblnInitStatus(2) And gblnUnitStatus(2) = False Then
                grpThr3.Enabled = sts   ' Thermostat 3
                grp3.Enabled = sts      ' Thermostat 3
            End If
            If gblnInitStatus(3) And gblnUnitStatus(3) = False Then
                grpThr4.Enabled = sts   ' Thermostat 4
                grp4.Enabled = sts      ' Thermostat 4
            End If
            If gblnInitStatus(4) And gblnUnitStatus(4) = False Then
                grpThr5.Enabled = sts   ' Thermostat 5
                grp5.Enabled = sts      ' Thermostat 5
            End If
            If gblnInitStatus(5) And gblnUnitStatus(5) = False Then
                grpThr6.Enabled = sts   ' Thermostat 6
                grp6.Enabled = sts      ' Thermostat 6
            End If
            ' DEN
            If gblnInitStatus(6) And gblnUnitStatus(6) = False Then
                grpDen1.Enabled = sts   ' Densimeter 1
                grp7.Enabled = sts      ' Densimeter 1
            End If
            If gblnInitStatus(7) And gblnUnitStatus(7) = False Then
                grpDen2.Enabled = sts   ' Densimeter 2
                grp8.Enabled = sts      ' Densimeter 2
            End If
        End If

        ' The thermostat scale group is enabled when at least one of grpThr1–grpThr6 is enabled.
        ' For example, if only grpThr3 is enabled, grpThrScale stays enabled. Only the settings
        ' tab groups are checked, and these always change together with grp1–grp6 above.
        If grpThr1.Enabled = False And grpThr2.Enabled = False And grpThr3.Enabled = False And _
           grpThr4.Enabled = False And grpThr5.Enabled = False And grpThr6.Enabled = False Then
            grpThrScale.Enabled = False
        Else
            grpThrScale.Enabled = True
        End If
        ' The densimeter scale group follows the same rule over grpDen1 and grpDen2: it is
        ' disabled only when both are disabled.
        If grpDen1.Enabled = False And grpDen2.Enabled = False Then
            grpDenScale.Enabled = False
        Else
            grpDenScale.Enabled = True
        End If
    End Sub
#End Region

End Class
