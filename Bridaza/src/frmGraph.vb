' Declares the designer-generated form's controls and private working state: two check boxes,
' buttons, labels, panels, two grids with their columns, a numeric box, a BackgroundWorker, a
' Timer and a lamp control, followed by chart areas, series, a legend and unsized arrays of X
' labels and Double values for four chart groups. Timing dates, kept limit strings, a counter, a
' StreamWriter, an array of frmLarge forms, flags and result bounds follow. Each control is
' declared WithEvents, so any Handles clause in the class can attach to its events.
Option Strict Off
Option Explicit On

Imports System.IO.StreamReader

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGraph
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkDen1Visible As System.Windows.Forms.CheckBox
    Friend WithEvents chkDen2Visible As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoScroll As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread, so code in that handler must reach
    ''' these controls through Invoke or ReportProgress rather than directly.
    ''' </summary>
    Friend WithEvents bgWorker_Normal As System.ComponentModel.BackgroundWorker
    Friend WithEvents tabFeed As System.Windows.Forms.TabPage
    Friend WithEvents grpRev As System.Windows.Forms.GroupBox
    Friend WithEvents grpCal As System.Windows.Forms.GroupBox
    Friend WithEvents numRevision As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpRevision As System.Windows.Forms.GroupBox
    Friend WithEvents lblRevPVTitle As System.Windows.Forms.Label
    Friend WithEvents lblRevSVTitle As System.Windows.Forms.Label
    Friend WithEvents lblRevPV As System.Windows.Forms.Label
    Friend WithEvents lblRevSV As System.Windows.Forms.Label
    Friend WithEvents lblRevPVUnit As System.Windows.Forms.Label
    Friend WithEvents lblRevSVUnit As System.Windows.Forms.Label
    Friend WithEvents lblCabMessage As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lampRun As Bridaza.clsLamp
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lblTime As System.Windows.Forms.Label
    ''' <summary>
    ''' Its columns are declared below as colDatetime, colName, ColP, colI and colD.
    ''' </summary>
    Friend WithEvents grdResult As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnResSave As System.Windows.Forms.Button
    Friend WithEvents btnResWrite As System.Windows.Forms.Button
    Friend WithEvents btnResRestore As System.Windows.Forms.Button
    Friend WithEvents lblRevMessage As System.Windows.Forms.Label
    Friend WithEvents lblRevision As System.Windows.Forms.Label
    Friend WithEvents btnRevWrite As System.Windows.Forms.Button
    Friend WithEvents btnRevRead As System.Windows.Forms.Button
    Friend WithEvents lblResHead As System.Windows.Forms.Label
    Friend WithEvents lblStsHead As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents colDatetime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Its columns are declared below as colData and colResult.
    ''' </summary>
    Friend WithEvents grdSave As System.Windows.Forms.DataGridView
    Friend WithEvents colData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResult As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnResRead As System.Windows.Forms.Button
    Friend WithEvents lblSaveHead As System.Windows.Forms.Label
    Friend WithEvents lblCabSubMes1 As System.Windows.Forms.Label
    Friend WithEvents lblCabSubMes2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the labels
    ''' directly, unlike the worker's DoWork.
    ''' </summary>
    Friend WithEvents TimStatus As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label

#Region "変数定義"
    ' チャート：スロークロック専用。2本表示
    '          1つめのZ軸：温度
    '          2つめのZ軸：入力1,2,3,4,5,6
    Private chtAreaThr() As DataVisualization.Charting.ChartArea
    ''' <summary>
    ''' Like every array field here, this is declared without bounds and stays Nothing until it is
    ''' assigned or given a size with ReDim, so indexing it earlier throws a NullReferenceException.
    ''' </summary>
    Private chtSerThrPv() As DataVisualization.Charting.Series
    Private chtSerThrSv() As DataVisualization.Charting.Series

    ' チャート：流量原料熱量専用。
    '          1つめのZ軸：温度
    '          2つめのZ軸：入力1,2
    Private chtAreaDen() As DataVisualization.Charting.ChartArea
    Private chtSerDenPv() As DataVisualization.Charting.Series
    Private chtSerDenSv() As DataVisualization.Charting.Series
    ' チャート：折り返し専用。6本
    Private chtAreaBoth As DataVisualization.Charting.ChartArea
    Private chtSerBothPv() As DataVisualization.Charting.Series
    Private chtLegBoth As DataVisualization.Charting.Legend

    ''' <summary>
    ''' The X values are Strings while the values beside them are Doubles; ReDim without Preserve on
    ''' any of these arrays discards the values it held.
    ''' </summary>
    Private chtDatThrX() As String
    Private chtDatThr1Pv() As Double
    Private chtDatThr2Pv() As Double
    Private chtDatThr3Pv() As Double
    Private chtDatThr4Pv() As Double
    Private chtDatThr5Pv() As Double
    Private chtDatThr6Pv() As Double
    Private chtDatThr1Sv() As Double
    Private chtDatThr2Sv() As Double
    Private chtDatThr3Sv() As Double
    Private chtDatThr4Sv() As Double
    Private chtDatThr5Sv() As Double
    Private chtDatThr6Sv() As Double

    Private chtDatDenX() As String
    Private chtDatDen1Pv() As Double
    Private chtDatDen2Pv() As Double
    Private chtDatDen1Sv() As Double
    Private chtDatDen2Sv() As Double

    ''' <summary>
    ''' This group declares eight Pv arrays and no Sv arrays, while the Thr group has six of each.
    ''' </summary>
    Private chtDatBothX() As String
    Private chtDatBoth1Pv() As Double
    Private chtDatBoth2Pv() As Double
    Private chtDatBoth3Pv() As Double
    Private chtDatBoth4Pv() As Double
    Private chtDatBoth5Pv() As Double
    Private chtDatBoth6Pv() As Double
    Private chtDatBoth7Pv() As Double
    Private chtDatBoth8Pv() As Double

    ''' <summary>
    ''' This group declares eight arrays each for Pv and Sv.
    ''' </summary>
    Private chtDatLargeX() As String
    Private chtDatLarge1Pv() As Double
    Private chtDatLarge2Pv() As Double
    Private chtDatLarge3Pv() As Double
    Private chtDatLarge4Pv() As Double
    Private chtDatLarge5Pv() As Double
    Private chtDatLarge6Pv() As Double
    Private chtDatLarge7Pv() As Double
    Private chtDatLarge8Pv() As Double
    Private chtDatLarge1Sv() As Double
    Private chtDatLarge2Sv() As Double
    Private chtDatLarge3Sv() As Double
    Private chtDatLarge4Sv() As Double
    Private chtDatLarge5Sv() As Double
    Private chtDatLarge6Sv() As Double
    Private chtDatLarge7Sv() As Double
    Private chtDatLarge8Sv() As Double

    ''' <summary>
    ''' Date fields start at Date.MinValue until assigned, so a difference taken before assignment
    ''' spans a very large interval.
    ''' </summary>
    Private mdteCommOld As Date
    Private mdteCommStart As Date
    Private mdteCommEnd As Date
    Private mdteTimerDate As Date

    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, until assigned.
    ''' </summary>
    Private mstrKeepThrMax As String
    Private mstrKeepThrMin As String
    Private mstrKeepDnsMax As String
    Private mstrKeepDnsMin As String
    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private mintCntX As Integer
    ''' <summary>
    ''' A StreamWriter holds its file open until it is closed or disposed.
    ''' </summary>
    Private mstWriter As System.IO.StreamWriter
    ''' <summary>
    ''' Declared without bounds, like the chart arrays, so it holds no forms until it is sized.
    ''' </summary>
    Private mfrmLarge() As frmLarge
    ''' <summary>
    ''' Both Boolean flags start as False.
    ''' </summary>
    Private mblnAppEndFlg As Boolean
    Private mblnComNormalEndFlg As Boolean

    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private mintProcMode As Integer

    ''' <summary>
    ''' DateTime and Date are the same type in Visual Basic, so this field behaves like the Date
    ''' fields above.
    ''' </summary>
    Private timRunning As DateTime

    Private mRT As Integer

    ''' <summary>
    ''' These Decimal arrays start as Nothing until sized.
    ''' </summary>
    Private mResultMax() As Decimal
    Private mResultMin() As Decimal

    ''' <summary>
    ''' Starts as Nothing; once sized, each element is False until set.
    ''' </summary>
    Private mbPoint() As Boolean
#End Region

End Class
