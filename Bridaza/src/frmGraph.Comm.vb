' Code for a form that drives a communication session, split between a monitor mode and a normal
' mode. CommStart resets the screen and then starts one of two background workers. In monitor mode
' it runs bgWorker and sets gblnCommOpen True; otherwise it runs bgWorker_Normal and sets
' gblnCommOpen False. CommEnd clears gblnMonitorMode and calls CommStart again, which puts the
' form back into normal mode. The helpers switch controls on and off based on the shared globals
' gblnMonitorMode and gblnUnitStatus, check the unit switches, show run or stop status, and build
' the two result grids, so gblnMonitorMode must be set before CommStart is called.
Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

#Region "フォーム内変数定義"
#End Region

#Region "サブルーチン・プロシージャー"

    '---------------------------------------------------------------------------
    '   機能:ボタンON,OFF設定
    '   引数:state   - True:有効,   False:無効
    '   戻値:
    '---------------------------------------------------------------------------
    Private Sub SetButton(ByVal state As Boolean)
        ' btnClose always gets the opposite of state, so Close is usable exactly when the open,
        ' save, end and setup controls are not; TabPages(3) is the fourth tab because the index
        ' starts at zero.
        btnSetIni.Enabled = state
        btnOpen.Enabled = state
        tabCtrl.TabPages(3).Enabled = state
        btnClose.Enabled = Not state
        btnSave.Enabled = state
        btnEnd.Enabled = state

        ' A radio pair is only touched when its gblnUnitStatus entry is True, so radios of an
        ' inactive unit keep whatever Enabled value they already had; indices 0–5 map to Thr 1–6
        ' and 6–7 to Den 1–2.
        If gblnUnitStatus(0) Then
            rdoThrOff1.Enabled = state
            rdoThrOn1.Enabled = state
        End If
        If gblnUnitStatus(1) Then
            rdoThrOff2.Enabled = state
            rdoThrOn2.Enabled = state
        End If
        If gblnUnitStatus(2) Then
            rdoThrOff3.Enabled = state
            rdoThrOn3.Enabled = state
        End If
        If gblnUnitStatus(3) Then
            rdoThrOff4.Enabled = state
            rdoThrOn4.Enabled = state
        End If
        If gblnUnitStatus(4) Then
            rdoThrOff5.Enabled = state
            rdoThrOn5.Enabled = state
        End If
        If gblnUnitStatus(5) Then
            rdoThrOff6.Enabled = state
            rdoThrOn6.Enabled = state
        End If
        If gblnUnitStatus(6) Then
            rdoDenOff1.Enabled = state
            rdoDenOn1.Enabled = state
        End If
        If gblnUnitStatus(7) Then
            rdoDenOff2.Enabled = state
            rdoDenOn2.Enabled = state
        End If

    End Sub

    '---------------------------------------------------------------------------
    '   機能:スイッチ全OFF判定
    '   引数:
    '   戻値:True:Support有効,   False:Support無効
    '---------------------------------------------------------------------------
    Private Function CheckSwitch() As Boolean
        ' intMaxCk counts the enabled switch groups and intCounter counts those among them whose
        ' Off radio is checked; a disabled group adds to neither count.
        Dim intCk As Integer
        Dim intMaxCk As Integer
        Dim intCounter As Integer
        intMaxCk = 0
        intCounter = 0
        intCk = 0
        ' intCk runs from 0 to 7 with one Case per index, so each of the eight groups is visited
        ' exactly once, in order.
        Do While intCk <= 7
            Select Case intCk
                Case 0
                    If grpThr1.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff1.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 1
                    If grpThr2.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff2.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 2
                    If grpThr3.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff3.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 3
                    If grpThr4.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff4.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 4
                    If grpThr5.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff5.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 5
                    If grpThr6.Enabled Then
                        intMaxCk += 1
                        If rdoThrOff6.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 6
                    If grpDen1.Enabled Then
                        intMaxCk += 1
                        If rdoDenOff1.Checked Then
                            intCounter += 1
                        End If
                    End If
                Case 7
                    If grpDen2.Enabled Then
                        intMaxCk += 1
                        If rdoDenOff2.Checked Then
                            intCounter += 1
                        End If
                    End If
            End Select
            intCk += 1
        Loop

        ' Equal counts mean every enabled switch is Off; for example, three enabled groups that
        ' are all Off give 3 = 3, which warns and returns False. When no group is enabled, 0 = 0
        ' also warns and returns False.
        If intMaxCk = intCounter Then
            MessageBox.Show(gErrMesM10, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    '---------------------------------------------------------------------------
    '   機能:キャビネットボタンステータス設定
    '   引数:bRun	- True：動作中、False：停止中
    '   戻値:無し
    '---------------------------------------------------------------------------
    Private Sub CabStatus(ByVal bRun As Boolean)    'キャビネットボタンステータス設定

        ' While running, Cancel is the only cabinet button left usable; every open, start, end and
        ' result read/write/save/restore button is locked.
        If bRun = True Then
            btnOpen.Enabled = False
            btnStart.Enabled = False
            btnCancel.Enabled = True
            btnEnd.Enabled = False

            btnResWrite.Enabled = False
            btnResRead.Enabled = False
            btnResSave.Enabled = False
            btnResRestore.Enabled = False
            btnRevWrite.Enabled = False
            btnRevRead.Enabled = False

            lampRun.LampOn(Brushes.LightCoral)
            lblStatus.Text = gLblFeedCabStatusRun
            ' A new Font is built because the style of an existing Font cannot be changed; the
            ' stop branch builds one without a style to drop the bold.
            lblStatus.Font = New Font(lblStatus.Font.Name, lblStatus.Font.Size, FontStyle.Bold)
            lblTime.Enabled = True
            ' The start time is reset on each switch to running, so the elapsed time counts from
            ' this call and not from an earlier run.
            timRunning = Now           '経過時間の初期化
        Else
            btnOpen.Enabled = True
            btnStart.Enabled = True
            btnCancel.Enabled = False
            btnEnd.Enabled = True

            btnResWrite.Enabled = True
            btnResRead.Enabled = True
            btnResSave.Enabled = True
            btnResRestore.Enabled = True
            btnRevWrite.Enabled = True
            btnRevRead.Enabled = True
            lampRun.LampColor = Brushes.LightGreen
            lampRun.LampOff()
            lblStatus.Text = gLblFeedCabStatusStop
            lblStatus.Font = New Font(lblStatus.Font.Name, lblStatus.Font.Size)
            lblTime.Enabled = False
        End If

    End Sub

    '---------------------------------------------------------------------------
    '   機能:データグリッド初期設定
    '   引数:無し
    '   戻値:無し
    '---------------------------------------------------------------------------
    Private Sub InitializeGridResult()
        ' The layout is suspended while columns and rows are rebuilt; clearing them first lets
        ' this routine run again without adding duplicate columns.
        With grdResult
            .SuspendLayout()

            .Columns.Clear()
            .Rows.Clear()

            .ColumnHeadersVisible = False				'列ヘッダー表示処理
            .RowHeadersVisible = False                  '行ヘッダー表示処理

            .Width = 267

            ' The label column is read-only and the value column is editable; their widths total
            ' 265, which fits inside the 267-wide grid.
            AddDataGridViewColumn(grdResult, "colName", "", 145, DataGridViewContentAlignment.MiddleLeft, DataGridViewTriState.NotSet, True)
            AddDataGridViewColumn(grdResult, "colData", "", 120, DataGridViewContentAlignment.MiddleRight, DataGridViewTriState.NotSet, False)
            .RowCount = 3
            .Item(0, 0).Value = gLblFeedCabResultP
            .Item(1, 0).Value = ""
            .Item(0, 1).Value = gLblFeedCabResultI
            .Item(1, 1).Value = ""
            .Item(0, 2).Value = gLblFeedCabResultD
            .Item(1, 2).Value = ""
            ' Turning this off after filling removes the extra row that a user could otherwise add
            ' to below the three fixed rows.
            .AllowUserToAddRows = False
            .ResumeLayout()
        End With
    End Sub

    '---------------------------------------------------------------------------
    '   機能:データグリッド初期設定
    '   引数:無し
    '   戻値:無し
    '---------------------------------------------------------------------------
    Private Sub InitializeGridSave()
        With grdSave
            .SuspendLayout()

            .Columns.Clear()
            .Rows.Clear()

            .ColumnHeadersVisible = True				'列ヘッダー表示処理
            .RowHeadersVisible = True                  '行ヘッダー表示処理

            ' The five columns total 180 + 183 + 60 × 3 = 543, which leaves room inside the 586
            ' width for the row headers shown here.
            .Width = 586

            AddDataGridViewColumn(grdSave, "colDate", gLblFeedCabSaveDatetime, 180, DataGridViewContentAlignment.MiddleCenter, DataGridViewTriState.NotSet, True)
            AddDataGridViewColumn(grdSave, "colName", gLblFeedCabSaveName, 183, DataGridViewContentAlignment.MiddleLeft, DataGridViewTriState.NotSet, False)
            AddDataGridViewColumn(grdSave, "colP", gLblFeedCabResultP, 60, DataGridViewContentAlignment.MiddleRight, DataGridViewTriState.NotSet, True)
            AddDataGridViewColumn(grdSave, "colI", gLblFeedCabResultI, 60, DataGridViewContentAlignment.MiddleRight, DataGridViewTriState.NotSet, True)
            AddDataGridViewColumn(grdSave, "colD", gLblFeedCabResultD, 60, DataGridViewContentAlignment.MiddleRight, DataGridViewTriState.NotSet, True)


            ' Row i is filled from entry i of each gstrCabSave* array, so every array must hold at
            ' least three entries; the row header shows a number starting at 1, and only the name
            ' column is editable.
            For IntCnt As Integer = 0 To 2

                .Rows.Add()                                                 '行追加
                .Rows(IntCnt).HeaderCell.Value = (IntCnt + 1).ToString      '行へッダーの設定
                .Item(0, IntCnt).Value = gstrCabSaveDatetime(IntCnt)
                .Item(1, IntCnt).Value = gstrCabSaveName(IntCnt)
                .Item(2, IntCnt).Value = gstrCabSaveP(IntCnt)
                .Item(3, IntCnt).Value = gstrCabSaveI(IntCnt)
                .Item(4, IntCnt).Value = gstrCabSaveD(IntCnt)
            Next

            .AllowUserToAddRows = False
            .ResumeLayout()
        End With
    End Sub

    '---------------------------------------------------------------------------
    '   機能:データグリッド列追加
    '   引数:追加先のグリッドと列の設定
    '   戻値:無し
    '---------------------------------------------------------------------------
    Private Sub AddDataGridViewColumn(ByVal dataGridView As DataGridView, ByVal name As String, ByVal headerText As String, ByVal width As Integer, ByVal alignment As DataGridViewContentAlignment, ByVal resizable As DataGridViewTriState, ByVal columnReadOnly As Boolean, Optional ByVal frozen As Boolean = True)

        ' No caller passes frozen, so every column built here is frozen; sorting is turned off so
        ' a header click cannot reorder rows away from their array index.
        Dim column As New DataGridViewTextBoxColumn()

        With column
            .Name = name
            .HeaderText = headerText
            .Width = width
            .ReadOnly = columnReadOnly
            .Frozen = frozen       ' 列を固定にするか否か
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = alignment
            .Resizable = resizable
        End With

        ' DataGridView に列を追加
        dataGridView.Columns.Add(column)

    End Sub

    '---------------------------------------------------------------------------
    '   機能:通信開始
    '   引数:無し
    '   戻値:無し
    '---------------------------------------------------------------------------
    Private Sub CommStart()

        ' If screen setup throws, a message is shown and the Sub exits before any worker starts,
        ' so gblnCommOpen is left unchanged.
        Try
            '画面初期化
            SetUnitStatus(1)
            If gblnMonitorMode Then
                SetButton(False)
            Else
                SetButton(True)
            End If

            If gblnMonitorMode Then
                Call SetGrpBox(1, False)
            Else
                Call SetGrpBox(1, True)
            End If

            ' Auto scale is selected only when its scale group is enabled.
            If grpThrScale.Enabled Then
                rdoThrAutoScale.Checked = True
            End If
            If grpDenScale.Enabled Then
                rdoDenAutoScale.Checked = True
            End If

            Call SetChart()
            ' The progress bar is reset to a 0–100 range only in monitor mode; normal mode leaves
            ' it as it was.
            If gblnMonitorMode Then
                ProgressBar.Value = 0
                ProgressBar.Minimum = 0
                ProgressBar.Maximum = 100

            End If
            ' The point counter and the stored scale limits are cleared so a new session does not
            ' reuse values from the previous one.
            mintCntX = 0
            mstrKeepThrMax = ""
            mstrKeepThrMin = ""
            mstrKeepDnsMax = ""
            mstrKeepDnsMin = ""

            txtThrMaxScale.Text = ""
            txtThrMinScale.Text = ""
            txtDenMaxScale.Text = ""
            txtDenMinScale.Text = ""

        Catch ex As Exception
            ' エラー発生
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Try
            ' In monitor mode gblnCommOpen is set True before bgWorker receives gintCsvRowCnt.
            ' Normal mode leaves the flag False, so a later CommEnd does nothing while in normal
            ' mode.
            If gblnMonitorMode Then
                gblnCommOpen = True
                bgWorker.RunWorkerAsync(gintCsvRowCnt)
            Else
                gblnCommOpen = False
                bgWorker_Normal.RunWorkerAsync()
            End If

        Catch ex As Exception
            ' エラー発生
            MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If a worker cannot start, CommEnd(False) is called. In monitor mode the flag is
            ' already True, so the form drops back to normal mode without showing the completion
            ' message.
            Call CommEnd(False)
        End Try

    End Sub

    '---------------------------------------------------------------------------
    '   機能:通信終了処理
    '   引数:bEndFlg (IN)通信中だった場合に終了処理するか？
    '   戻値:   無し
    '---------------------------------------------------------------------------
    Private Sub CommEnd(ByVal bEndFlg As Boolean)

        ' 通信終了していなければ終了処理
        Try
            ' Nothing happens unless gblnCommOpen is True, so repeated calls after the first are
            ' no-ops.
            If gblnCommOpen = True Then
                gblnCommOpen = False

                ' The mode must be cleared before CommStart, so that CommStart enables the buttons
                ' for normal mode, starts bgWorker_Normal and leaves gblnCommOpen False.
                gblnMonitorMode = False
                Call CommStart()
                ' The completion message is shown only when the caller passes bEndFlg True, and
                ' only after the form has been reset.
                If bEndFlg Then
                    MessageBox.Show(gMessageM01, gMsgTtl01, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch ex As Exception
            ' エラー発生
            If gblnCommOpen = True Then
                ' The flag is cleared on error too, so a later call does not run the end
                ' processing a second time.
                gblnCommOpen = False
            End If
            MessageBox.Show(ex.Message, gErrTtl02, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region


End Class
