' Prepares the graph form for use when it loads, and exposes ProcMode as a direct wrapper over
' mintProcMode. Loading first sizes and fills the chart area and series arrays: six Thr units, two
' Den units and one combined chart with eight series. It then sets up each chart control, clears
' the flags and calls OpenUnit. Next it sets each unit's On/Off radio button from the shared
' status arrays, then calls GetModel, GetMaxMin and finally CommStart. If any step throws, the
' form shows the message and closes.
Option Strict On
Option Explicit On
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.Common
Imports System.Data.OleDb

Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes mintProcMode as given, with no range check on the value.
    ''' </summary>
    Public Property ProcMode() As Integer
        Get
            Return mintProcMode
        End Get
        Set(ByVal Value As Integer)
            mintProcMode = Value
        End Set
    End Property


    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The unit arrays are sized before anything below or the close handlers index them.
        ReDim chtAreaThr(5), chtSerThrPv(5), chtSerThrSv(5)
        ' ReDim takes upper bounds, so (5) gives six Thr slots (0–5), (1) two Den slots and (7)
        ' eight combined-series and large-form slots.
        ReDim chtAreaDen(1), chtSerDenPv(1), chtSerDenSv(1)
        ReDim chtSerBothPv(7), mfrmLarge(7)
        ' The upper bound 2 gives each of these arrays three elements, indices 0 to 2.
        ReDim mResultMax(2), mResultMin(2), mbPoint(2)

        ' Every step below shares this one handler, so a failure at any point skips all the steps
        ' after it.
        Try
            'フォームキャプション設定
            SetCaption()

            'コントロールの初期設定
            SetGrpBox(0, False)
            SetInitValue()

            Dim intCnt As Integer
            ' ReDim leaves each element as Nothing, so every slot gets a new object here; the loop
            ' bounds must match the ReDim upper bounds.
            For intCnt = 0 To 5
                chtAreaThr(intCnt) = New ChartArea
                chtSerThrPv(intCnt) = New Series
                chtSerThrSv(intCnt) = New Series
            Next

            For intCnt = 0 To 1
                chtAreaDen(intCnt) = New ChartArea
                chtSerDenPv(intCnt) = New Series
                chtSerDenSv(intCnt) = New Series
            Next

            For intCnt = 0 To 7
                chtSerBothPv(intCnt) = New Series
            Next
            ' The combined chart has one area and one legend, shared by all eight chtSerBothPv
            ' series.
            chtAreaBoth = New ChartArea
            chtLegBoth = New Legend

            ' These calls come after every area and series above has been created; each passes the
            ' control together with its own name.
            InitChart(chtThr1, "chtThr1")
            InitChart(chtThr2, "chtThr2")
            InitChart(chtThr3, "chtThr3")
            InitChart(chtThr4, "chtThr4")
            InitChart(chtThr5, "chtThr5")
            InitChart(chtThr6, "chtThr6")
            InitChart(chtDen1, "chtDen1")
            InitChart(chtDen2, "chtDen2")
            InitChart(chtBoth, "chtBoth")

            'フラグの初期化
            mblnAppEndFlg = False
            ' The flags are cleared before OpenUnit and CommStart run, so each load starts with
            ' them false.
            mblnComNormalEndFlg = False

            gblnMonitorMode = False

            'ユニット接続開始
            OpenUnit()

            ' A unit shows On only when both gblnInitStatus and gblnUnitStatus are true at its
            ' index. For example, init true with status false shows Off, and init false shows Off
            ' whatever the status.
            If gblnInitStatus(0) Then
                If gblnUnitStatus(0) Then
                    rdoThrOn1.Checked = True
                Else
                    rdoThrOff1.Checked = True
                End If
            Else
                rdoThrOff1.Checked = True
            End If

            If gblnInitStatus(1) Then
                If gblnUnitStatus(1) Then
                    rdoThrOn2.Checked = True
                Else
                    rdoThrOff2.Checked = True
                End If
            Else
                rdoThrOff2.Checked = True
            End If

            If gblnInitStatus(2) Then
                If gblnUnitStatus(2) Then
                    rdoThrOn3.Checked = True
                Else
                    rdoThrOff3.Checked = True
                End If
            Else
                rdoThrOff3.Checked = True
            End If

            If gblnInitStatus(3) Then
                If gblnUnitStatus(3) Then
                    rdoThrOn4.Checked = True
                Else
                    rdoThrOff4.Checked = True
                End If
            Else
                rdoThrOff4.Checked = True
            End If

            If gblnInitStatus(4) Then
                If gblnUnitStatus(4) Then
                    rdoThrOn5.Checked = True
                Else
                    rdoThrOff5.Checked = True
                End If
            Else
                rdoThrOff5.Checked = True
            End If

            If gblnInitStatus(5) Then
                If gblnUnitStatus(5) Then
                    rdoThrOn6.Checked = True
                Else
                    rdoThrOff6.Checked = True
                End If
            Else
                rdoThrOff6.Checked = True
            End If

            ' The Den units use indices 6 and 7 of the same status arrays, after the six Thr units
            ' at 0 to 5.
            If gblnInitStatus(6) Then
                If gblnUnitStatus(6) Then
                    rdoDenOn1.Checked = True
                Else
                    rdoDenOff1.Checked = True
                End If
            Else
                rdoDenOff1.Checked = True
            End If

            If gblnInitStatus(7) Then
                If gblnUnitStatus(7) Then
                    rdoDenOn2.Checked = True
                Else
                    rdoDenOff2.Checked = True
                End If
            Else
                rdoDenOff2.Checked = True
            End If


            'ランプ表示
            lblRevPV.BackColor = Color.Black
            lblRevSV.BackColor = Color.Black

            lblTime.Text = ""

            'エラーコード取得
            GetModel()
            ' GetModel and GetMaxMin run after OpenUnit and the radio setup.
            GetMaxMin()

            'フラグチェックタイマー起動
            CommStart()

        Catch ex As Exception
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After the error message, the form closes from inside its own Load handler.
            Me.Close()
        End Try

    End Sub

End Class
