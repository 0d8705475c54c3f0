' Shows an enlarged chart of one unit's present and setting values. It also shows the reading at
' one index as large text, and lets the user switch the value axis between automatic and manual
' scaling. New builds the chart area and both series once, for the unit type it receives. The
' caller then sets the unit name, X labels, value arrays and index through the write-only
' properties, calls SetCaption to label the form and bind the data first, and calls SetLargeValue
' for each later update. Every path that redraws the chart reads the axis limits back into
' mstrKeepMax and mstrKeepMin, which the scale handlers pass on. Thermostat units use AxisY, and
' every other type uses AxisY2.
Imports GARVETIA.clsCom

Public Class frmLarge

    '*****************************************************
    '　タイトル：フォーム作成フォーム
    '　機能　　：初期化を行うメイン処理
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    '************************************************************
    'フォームレベル定数・変数・列挙の宣言
    '************************************************************
    ' ユニット番号
    Dim mCnt As Integer
    ' ユニット種類
    Dim mUnitType As GARVETIA.clsCom.UnitType
    ' ユニット名称
    Dim mUnitName As String
    ' チャートエリア
    Dim chtArea As System.Windows.Forms.DataVisualization.Charting.ChartArea
    ' サブスクリーン
    Dim chtSerPv As System.Windows.Forms.DataVisualization.Charting.Series
    Dim chtSerSv As System.Windows.Forms.DataVisualization.Charting.Series
    ' データ領域
    Dim chtDatX() As String
    ''' <summary>
    ''' Y values for the present-value series, paired element by element with chtDatX. SetLargeValue
    ''' reads element mCnt, and a NaN element shows as a blank label.
    ''' </summary>
    Dim chtDatPv() As Double
    Dim chtDatSv() As Double
    ' スケール更新可否
    Dim mstrKeepMax As String
    ''' <summary>
    ''' mstrKeepMax and mstrKeepMin hold the last axis limits read, as text. An empty string stands
    ''' for a limit that was NaN, meaning the axis is on automatic scaling; any other Double is
    ''' converted implicitly to its string form.
    ''' </summary>
    Dim mstrKeepMin As String

    ''' <summary>
    ''' SetChart runs only here, so the chart layout follows the type passed to New. Setting
    ''' UnitType later changes labels, axis reads and scale calls, but not the area and series
    ''' already added.
    ''' </summary>
    Public Sub New(ByVal unitType As GARVETIA.clsCom.UnitType)
        Call Me.InitializeComponent()

        chtArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea

        chtSerPv = New System.Windows.Forms.DataVisualization.Charting.Series
        chtSerSv = New System.Windows.Forms.DataVisualization.Charting.Series

        mUnitType = unitType

        mstrKeepMax = ""
        mstrKeepMin = ""
        txtMaxScale.Text = ""
        txtMinScale.Text = ""

        ' A failure while building the chart only shows a message box, so construction still
        ' completes; frmLarge_Activated checks ChartAreas.Count for that case.
        Try
            ' チャートの基本設定
            Call SetChart()
        Catch ex As Exception
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Index into the value arrays whose elements SetLargeValue shows as the current readings; it
    ''' must lie within both arrays before that call.
    ''' </summary>
    Public WriteOnly Property Cnt() As Integer
        Set(ByVal Value As Integer)
            mCnt = Value
        End Set
    End Property

    Public WriteOnly Property UnitType() As GARVETIA.clsCom.UnitType
        Set(ByVal value As GARVETIA.clsCom.UnitType)
            mUnitType = value
        End Set
    End Property

    Public WriteOnly Property UnitName() As String
        Set(ByVal value As String)
            mUnitName = value
        End Set
    End Property

    ''' <summary>
    ''' The arrays are stored as given and are bound to the chart only when SetCaption or
    ''' SetLargeValue runs, so set them before either call.
    ''' </summary>
    Public WriteOnly Property DataX() As String()
        Set(ByVal Value As String())
            chtDatX = Value
        End Set
    End Property

    Public WriteOnly Property DataPv() As Double()
        Set(ByVal Value As Double())
            chtDatPv = Value
        End Set
    End Property

    Public WriteOnly Property DataSv() As Double()
        Set(ByVal Value As Double())
            chtDatSv = Value
        End Set
    End Property
    '*****************************************************
    '　タイトル：１分ータチャート基本設定処理
    '　機能　　：１分ータチャートの初期表示を行う
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    Private Sub SetChart()
        ' チャートの基本設定
        Call InitChart(chtLarge, "chtLarge")

        ' The thermostat branch passes False where every other type passes True, and the rest of
        ' the form reads AxisY for thermostats and AxisY2 otherwise. These flags and those axis
        ' reads must be changed together.
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            ' チャートエリアの追加
            Call AddChartArea(chtLarge, chtArea, "chtArea", 100, False, False, False)
            ' サブスクリーンの追加
            Call AddSeries(chtLarge, chtSerPv, "chtSerPv", gSrsPvLiColor, False, True, 2)
            Call AddSeries(chtLarge, chtSerSv, "chtSerSv", gSrsSvLiColor, False, True, 2)
        Else
            ' チャートエリアの追加
            Call AddChartArea(chtLarge, chtArea, "chtArea", 100, True, False, False)

            ' サブスクリーンの追加
            Call AddSeries(chtLarge, chtSerPv, "chtSerPv", gSrsPvLiColor, True, True, 2)
            Call AddSeries(chtLarge, chtSerSv, "chtSerSv", gSrsSvLiColor, True, True, 2)
        End If

    End Sub

    '*****************************************************
    '　タイトル：フォームアクティブ処理
    '　機能　　：アクティブ条件下で処理を行う
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    Private Sub frmLarge_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Does nothing when no chart area exists, because every lookup below uses the area named
        ' chtArea.
        If (0 <> chtLarge.ChartAreas.Count) Then
            Call Me.Refresh()

            If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
                ' 恒温槽
                If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Maximum)) Then
                    ' 最大値表示オートスケール設定時
                    mstrKeepMax = ""
                Else
                    ' A NaN limit means automatic scaling and is kept as an empty string; any
                    ' other limit is converted implicitly from Double to String.
                    mstrKeepMax = chtLarge.ChartAreas("chtArea").AxisY.Maximum
                End If

                If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Minimum)) Then
                    ' 最小値表示オートスケール設定時
                    mstrKeepMin = ""
                Else
                    mstrKeepMin = chtLarge.ChartAreas("chtArea").AxisY.Minimum
                End If
            Else
                ' 密度計
                If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Maximum)) Then
                    ' 最大値表示オートスケール設定時
                    mstrKeepMax = ""
                Else
                    mstrKeepMax = chtLarge.ChartAreas("chtArea").AxisY2.Maximum
                End If

                If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Minimum)) Then
                    ' 最小値表示オートスケール設定時
                    mstrKeepMin = ""
                Else
                    mstrKeepMin = chtLarge.ChartAreas("chtArea").AxisY2.Minimum
                End If
            End If


            ' The text boxes mirror the axis only in automatic mode; in manual mode they keep what
            ' the user typed.
            If (rdoAutoScale.Checked) Then
                txtMaxScale.Text = mstrKeepMax
                txtMinScale.Text = mstrKeepMin
            End If
        End If
    End Sub

    '*****************************************************
    '　タイトル：メイン画面キャプション表示処理
    '　機能　　：各コントロールにキャプションを表示する
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    '************************************************************
    'メソッド名称:メイン画面キャプション表示処理
    '機能      :各コントロールにキャプションを表示する
    '返り値    :なし
    '機能説明  :各コントロールに静的なキャプションを表示する
    '************************************************************
    Public Sub SetCaption()
        ' Turns gSrsPvLiColor and gSrsSvLiColor, the same strings given to AddSeries in SetChart,
        ' into the legend swatch colours set further down.
        Dim cvtColor As New ColorConverter

        '-------------------------------------------------------------------------------
        ' フォームバーの表示
        '-------------------------------------------------------------------------------
        Me.Text = gFormEnlarge & " Ver" & _
                  My.Application.Info.Version.Major.ToString & "." & _
                  My.Application.Info.Version.Minor.ToString & "." & _
                  My.Application.Info.Version.Build.ToString

        '-------------------------------------------------------------------------------
        ' グループボックスのキャプションを表示する
        '-------------------------------------------------------------------------------
        grpUnit.Text = mUnitName

        '-------------------------------------------------------------------------------
        ' ラベルのキャプションを表示する
        '-------------------------------------------------------------------------------
        lblTitlePv.Text = gLblPresentValue

        lblValuePv.BackColor = Color.Black
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            lblValuePv.ForeColor = Color.Red
        Else
            lblValuePv.ForeColor = Color.GreenYellow
        End If
        lblValuePv.Text = ""

        ' IIf evaluates both arguments and returns Object, which is converted implicitly to the
        ' label text. The same unit text is used for the setting-value label.
        lblUnitPv.Text = IIf(mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT, gLblUnitThermoStat, gLblUnitDensiMeter)

        lblTitleSv.Text = gLblSettingValue

        lblValueSv.BackColor = Color.Black
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            lblValueSv.ForeColor = Color.GreenYellow
        Else
            lblValueSv.ForeColor = Color.Orange
        End If
        lblValueSv.Text = ""

        lblUnitSv.Text = IIf(mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT, gLblUnitThermoStat, gLblUnitDensiMeter)

        grpType.Text = IIf(mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT, gGrpThermoStat, gGrpDensiMeter)

        ' First binding of the supplied arrays. Both series share chtDatX as their X values, so
        ' the two value arrays are expected to match its length.
        chtLarge.Series("chtSerPv").Points.DataBindXY(chtDatX, chtDatPv)
        chtLarge.Series("chtSerSv").Points.DataBindXY(chtDatX, chtDatSv)
        chtLarge.Refresh()
        Me.Refresh()

        ' Captured after the refresh, the same way as in frmLarge_Activated, so later scale
        ' handling starts from the range of the newly bound data.
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            ' 恒温槽
            mstrKeepMax = IIf(Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Maximum), "", chtLarge.ChartAreas("chtArea").AxisY.Maximum)
            mstrKeepMin = IIf(Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Minimum), "", chtLarge.ChartAreas("chtArea").AxisY.Minimum)
        Else
            ' 密度計
            mstrKeepMax = IIf(Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Maximum), "", chtLarge.ChartAreas("chtArea").AxisY2.Maximum)
            mstrKeepMin = IIf(Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Minimum), "", chtLarge.ChartAreas("chtArea").AxisY2.Minimum)
        End If

        ' If the button was not already checked, setting Checked raises
        ' rdoAutoScale_CheckedChanged. That handler calls ScaleReset and disables btnScale before
        ' the text boxes are cleared below.
        rdoAutoScale.Checked = True

        rdoAutoScale.Text = gRdoAutoScale
        rdoManuScale.Text = gRdoManualScale

        lblMaxScale.Text = gLblMaximumScale
        lblMinScale.Text = gLblMinimumScale
        ' With the boxes empty, rdoManuScale_CheckedChanged fills them from the kept limits when
        ' manual mode is chosen.
        txtMaxScale.Text = ""
        txtMinScale.Text = ""

        btnScale.Text = gBtnUpdate

        lblPv.Text = gLblPresentValue
        lblSv.Text = gLblSettingValue

        lblRed.BackColor = cvtColor.ConvertFromString(gSrsPvLiColor)
        lblBlue.BackColor = cvtColor.ConvertFromString(gSrsSvLiColor)

        btnCancel.Text = gBtnReturn
    End Sub

    '*****************************************************
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    Public Sub SetLargeValue()
        ' Example: with mCnt = 3 and chtDatPv(3) = 25.46, the label shows 25.5; a NaN reading
        ' leaves the label empty.
        If (Double.IsNaN(chtDatPv(mCnt))) Then
            lblValuePv.Text = ""
        Else
            lblValuePv.Text = chtDatPv(mCnt).ToString("0.0")
        End If

        If (Double.IsNaN(chtDatSv(mCnt))) Then
            lblValueSv.Text = ""
        Else
            lblValueSv.Text = chtDatSv(mCnt).ToString("0.0")
        End If


        ' Rebinding rebuilds the points from the current array contents, so values the caller
        ' changed in the arrays appear on each call.
        chtLarge.Series("chtSerPv").Points.DataBindXY(chtDatX, chtDatPv)
        chtLarge.Series("chtSerSv").Points.DataBindXY(chtDatX, chtDatSv)

        Me.Refresh()

        ' The limits are re-read after Me.Refresh, so the kept range follows the redrawn data.
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            ' 恒温槽
            If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Maximum)) Then
                mstrKeepMax = ""
            Else
                mstrKeepMax = chtLarge.ChartAreas("chtArea").AxisY.Maximum
            End If

            If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY.Minimum)) Then
                mstrKeepMin = ""
            Else
                mstrKeepMin = chtLarge.ChartAreas("chtArea").AxisY.Minimum
            End If
        Else
            ' 密度計
            If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Maximum)) Then
                mstrKeepMax = ""
            Else
                mstrKeepMax = chtLarge.ChartAreas("chtArea").AxisY2.Maximum
            End If

            If (Double.IsNaN(chtLarge.ChartAreas("chtArea").AxisY2.Minimum)) Then
                mstrKeepMin = ""
            Else
                mstrKeepMin = chtLarge.ChartAreas("chtArea").AxisY2.Minimum
            End If
        End If


        ' As in frmLarge_Activated, the text boxes are overwritten only in automatic mode, so
        ' manual entries survive data updates.
        If (rdoAutoScale.Checked) Then
            txtMaxScale.Text = mstrKeepMax
            txtMinScale.Text = mstrKeepMin
        End If

        Call Me.Refresh()
    End Sub

    '*****************************************************
    '　タイトル：選択ボタンクリックイベント
    '　機能　　：キャンセルを選択した下での処理を行う
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' フォームをクローズする
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' DialogResult is set before Close, so a caller that opened the form with ShowDialog
        ' receives Cancel.
        Me.Close()
    End Sub

    '*****************************************************
    '　タイトル：スケールチェンジボタンクリックイベント
    '　概要　　：引数：なし
    '　　　　　：返値：なし
    '*****************************************************
    Private Sub btnThrScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScale.Click
        ' The final flag follows the same thermostat-versus-other split as SetChart. The current
        ' text-box contents and kept limits are passed in for ScaleChange to use.
        If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
            Call ScaleChange(chtLarge, txtMinScale, mstrKeepMin, txtMaxScale, mstrKeepMax, False)
        Else
            Call ScaleChange(chtLarge, txtMinScale, mstrKeepMin, txtMaxScale, mstrKeepMax, True)
        End If

    End Sub

    '************************************************************
    'メソッド名称:１分間-タ画面の描画範囲の設定処理
    '返り値    :なし
    '************************************************************
    Private Sub rdoAutoScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAutoScale.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, so only the newly checked state
        ' acts.
        If (rdoAutoScale.Checked) Then
            If (mUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT) Then
                ' スケール再設定
                Call ScaleReset(chtLarge, txtMinScale, mstrKeepMin, txtMaxScale, mstrKeepMax, False)
            Else
                ' スケール再設定
                Call ScaleReset(chtLarge, txtMinScale, mstrKeepMin, txtMaxScale, mstrKeepMax, True)
            End If

            ' Automatic mode has no manual limits to apply, so the update button stays disabled
            ' until manual mode is chosen.
            btnScale.Enabled = False
        End If
    End Sub

    '************************************************************
    'メソッド名称:１分間-ダ画面の描画範囲の設定処理
    '返り値    :なし
    '************************************************************
    Private Sub rdoManuScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoManuScale.CheckedChanged
        If (rdoManuScale.Checked) Then
            ' Example: after SetCaption both boxes are empty. If the axis last ran from 0 to 100,
            ' choosing manual fills them with 0 and 100, so editing starts from the current range;
            ' text already in a box is kept.
            If (txtMaxScale.Text.Equals("")) Then
                txtMaxScale.Text = mstrKeepMax
            End If
            If (txtMinScale.Text.Equals("")) Then
                txtMinScale.Text = mstrKeepMin
            End If
            txtMaxScale.Enabled = True
            txtMinScale.Enabled = True
            btnScale.Enabled = True
        End If

    End Sub

End Class
