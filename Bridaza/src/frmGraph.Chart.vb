' SetChart builds the trend charts for up to eight units and one combined chart, chtBoth, into
' which every initialized unit's Pv series is also plotted. It first runs InitChart on all nine
' chart controls and picks which Y axes chtBoth shows from gblnUnitStatus. It then sizes the
' shared X label arrays from the draw-point counts and disposes any frmLarge windows left in
' mfrmLarge. For each index whose gblnInitStatus flag is True, it sizes that unit's Pv/Sv arrays,
' fills them with NaN, adds a chart area and series, binds the series to the arrays, and creates a
' frmLarge window over the large-view arrays. Indexes 0 to 5 are THERMOSTAT units and 6 to 7 are
' DENSIMETER units. The arrays must be sized before they are bound, and each series must be added
' before it is looked up by name.
Imports System
Imports System.Math
Imports System.Drawing

Imports GARVETIA
Imports GARVETIA.clsCom

Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmGraph
	Inherits System.Windows.Forms.Form

#Region "Private Sub SetChart()"
	Private Sub SetChart()

		'グラフ初期設定()============================================================================================================================
		comModule.InitChart(chtThr1, "chtThr1")
		' Every chart control goes through InitChart, including those whose unit is not
		' initialized below. A chart whose flag is False therefore stays initialized but receives
		' no area and no series in this method.
		comModule.InitChart(chtThr2, "chtThr2")
		comModule.InitChart(chtThr3, "chtThr3")
		comModule.InitChart(chtThr4, "chtThr4")
		comModule.InitChart(chtThr5, "chtThr5")
		comModule.InitChart(chtThr6, "chtThr6")

		comModule.InitChart(chtDen1, "chtDen1")
		comModule.InitChart(chtDen2, "chtDen2")
		comModule.InitChart(chtBoth, "chtBoth")

		' chtAreaBoth is created here, before the axis checks below, because those checks set
		' properties on it.
		comModule.AddChartArea(chtBoth, chtAreaBoth, "chtAreaBoth", 85, True, False, False)

		'データ領域初期化()=========================================================================================================================
		If (gblnUnitStatus(0) = False And gblnUnitStatus(1) = False) And (gblnUnitStatus(2) = False And gblnUnitStatus(3) = False) And (gblnUnitStatus(4) = False And gblnUnitStatus(5) = False) Then
			' Only the secondary Y axis is shown when none of indexes 0 to 5 has a True unit
			' status. If all eight statuses are False, this first branch still wins, so chtBoth
			' shows AxisY2 only.
			chtAreaBoth.AxisY.Enabled = DataVisualization.Charting.AxisEnabled.False
			chtAreaBoth.AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.True

		ElseIf gblnUnitStatus(6) = False And gblnUnitStatus(7) = False Then
			' This branch is reached only when at least one of indexes 0 to 5 is True and both
			' densimeter statuses (6 and 7) are False, so only the primary axis is shown.
			chtAreaBoth.AxisY.Enabled = DataVisualization.Charting.AxisEnabled.True
			chtAreaBoth.AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.False

		Else
			' Example: status(0) and status(6) are both True. The first test fails because of
			' index 0, and the second fails because of index 6, so both axes are shown.
			chtAreaBoth.AxisY.Enabled = DataVisualization.Charting.AxisEnabled.True
			chtAreaBoth.AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.True

		End If

		' ReDim without Preserve discards the previous contents, so each call starts the X labels
		' over. If gThrDrawPointX is 300, indexes 0 to 299 exist. If it is 0, the bound is -1, the
		' array is empty and the loop does not run. A single space gives every point a blank
		' label.
		ReDim chtDatThrX(gThrDrawPointX - 1)
		For intCnt = 0 To gThrDrawPointX - 1
			chtDatThrX(intCnt) = " "
		Next

		' The same sizing rule applies, using gDenDrawPointX. This array is the X source for both
		' densimeter charts.
		ReDim chtDatDenX(gDenDrawPointX - 1)
		For intCnt = 0 To gDenDrawPointX - 1
			chtDatDenX(intCnt) = " "
		Next

		' The same sizing rule applies, using gBothDrawPointX. Every series added to chtBoth below
		' is bound against this one array.
		ReDim chtDatBothX(gBothDrawPointX - 1)
		For intCnt = 0 To gBothDrawPointX - 1
			chtDatBothX(intCnt) = " "
		Next

		' chtDatLargeX is shared by every frmLarge created below: each window receives this same
		' array as DataX.
		ReDim chtDatLargeX(gLargeDrawPointX - 1)
		For intCnt = 0 To gLargeDrawPointX - 1
			chtDatLargeX(intCnt) = " "
		Next

		' Forms from a previous run are disposed before new ones replace them. Slots whose unit is
		' not initialized on this run are not reassigned below.
		For intCnt = 0 To 7
			If mfrmLarge(intCnt) IsNot Nothing Then
				mfrmLarge(intCnt).Dispose()
			End If
		Next
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(0) = True Then

			' Each unit keeps three independent buffers, each sized by its own draw-point count:
			' its own chart, the combined chart (Pv only) and the large view (Pv and Sv).
			ReDim chtDatThr1Pv(gThrDrawPointX - 1)
			ReDim chtDatThr1Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth1Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge1Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge1Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				' NaN is the placeholder for every slot that has no reading yet. It fills all of
				' the Pv, Sv, Both and Large buffers.
				chtDatThr1Pv(intCnt) = Double.NaN
				chtDatThr1Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth1Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge1Pv(intCnt) = Double.NaN
				chtDatLarge1Sv(intCnt) = Double.NaN
			Next

			' The area must exist before the series that are added to this chart.
			comModule.AddChartArea(chtThr1, chtAreaThr(0), "chtAreaThr1", 100, False, True, False)
			' The series names given here are the keys used by the Series(...) lookups in the
			' data-set block. Renaming one side without the other breaks the lookup.
			comModule.AddSeries(chtThr1, chtSerThrPv(0), "chtSerThrPv1", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr1, chtSerThrSv(0), "chtSerThrSv1", gSrsSvLiColor, False, True, 2)
			' On chtBoth, the series is named by gThermoStat1, the same value that becomes the
			' window's UnitName. Integer.Parse throws a FormatException if the thickness setting
			' is not an integer string.
			comModule.AddSeries(chtBoth, chtSerBothPv(0), gThermoStat1, gSrsThr1PvLiColor, False, True, Integer.Parse(gSrsThr1PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr1.Series("chtSerThrPv1").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr1Pv})
			' DataBindXY pairs each X label with the Y value at the same index. The Y array is
			' wrapped in a one-element IEnumerable array, which gives one Y value per point. Both
			' arrays were sized from gThrDrawPointX, so their lengths match.
			chtThr1.Series("chtSerThrSv1").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr1Sv})
			' This looks up the chtBoth series by the name passed to AddSeries above.
			chtBoth.Series(gThermoStat1).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth1Pv})

			' Slot 0 of mfrmLarge belongs to unit index 0. The unit type goes both to the
			' constructor and to the property. SetCaption runs only after UnitName and the data
			' arrays have been assigned.
			mfrmLarge(0) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(0).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(0).UnitName = gThermoStat1
			mfrmLarge(0).DataX = chtDatLargeX
			mfrmLarge(0).DataPv = chtDatLarge1Pv
			mfrmLarge(0).DataSv = chtDatLarge1Sv
			mfrmLarge(0).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(1) = True Then

			' Index 1 follows the same steps as index 0. Its arrays carry suffix 2 and it uses
			' element 1 of chtAreaThr, chtSerThrPv, chtSerThrSv and chtSerBothPv.
			ReDim chtDatThr2Pv(gThrDrawPointX - 1)
			ReDim chtDatThr2Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth2Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge2Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge2Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				chtDatThr2Pv(intCnt) = Double.NaN
				chtDatThr2Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth2Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge2Pv(intCnt) = Double.NaN
				chtDatLarge2Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtThr2, chtAreaThr(1), "chtAreaThr2", 100, False, True, False)
			comModule.AddSeries(chtThr2, chtSerThrPv(1), "chtSerThrPv2", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr2, chtSerThrSv(1), "chtSerThrSv2", gSrsSvLiColor, False, True, 2)
			' The chtBoth series for this unit is keyed by gThermoStat2. The lookup below depends
			' on that same value.
			comModule.AddSeries(chtBoth, chtSerBothPv(1), gThermoStat2, gSrsThr2PvLiColor, False, True, Integer.Parse(gSrsThr2PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr2.Series("chtSerThrPv2").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr2Pv})
			chtThr2.Series("chtSerThrSv2").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr2Sv})
			chtBoth.Series(gThermoStat2).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth2Pv})

			' This creates the window for slot 1, which holds unit 2's large buffers.
			mfrmLarge(1) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(1).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(1).UnitName = gThermoStat2
			mfrmLarge(1).DataX = chtDatLargeX
			mfrmLarge(1).DataPv = chtDatLarge2Pv
			mfrmLarge(1).DataSv = chtDatLarge2Sv
			mfrmLarge(1).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(2) = True Then

			' Index 2 follows the same steps, with array suffix 3 and element 2 of the area and
			' series arrays.
			ReDim chtDatThr3Pv(gThrDrawPointX - 1)
			ReDim chtDatThr3Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth3Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge3Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge3Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				chtDatThr3Pv(intCnt) = Double.NaN
				chtDatThr3Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth3Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge3Pv(intCnt) = Double.NaN
				chtDatLarge3Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtThr3, chtAreaThr(2), "chtAreaThr3", 100, False, True, False)
			comModule.AddSeries(chtThr3, chtSerThrPv(2), "chtSerThrPv3", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr3, chtSerThrSv(2), "chtSerThrSv3", gSrsSvLiColor, False, True, 2)
			comModule.AddSeries(chtBoth, chtSerBothPv(2), gThermoStat3, gSrsThr3PvLiColor, False, True, Integer.Parse(gSrsThr3PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr3.Series("chtSerThrPv3").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr3Pv})
			chtThr3.Series("chtSerThrSv3").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr3Sv})
			chtBoth.Series(gThermoStat3).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth3Pv})

			' This creates the window for slot 2, which holds unit 3's large buffers.
			mfrmLarge(2) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(2).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(2).UnitName = gThermoStat3
			mfrmLarge(2).DataX = chtDatLargeX
			mfrmLarge(2).DataPv = chtDatLarge3Pv
			mfrmLarge(2).DataSv = chtDatLarge3Sv
			mfrmLarge(2).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(3) = True Then

			' Index 3 follows the same steps, with array suffix 4 and element 3 of the area and
			' series arrays.
			ReDim chtDatThr4Pv(gThrDrawPointX - 1)
			ReDim chtDatThr4Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth4Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge4Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge4Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				chtDatThr4Pv(intCnt) = Double.NaN
				chtDatThr4Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth4Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge4Pv(intCnt) = Double.NaN
				chtDatLarge4Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtThr4, chtAreaThr(3), "chtAreaThr4", 100, False, True, False)
			comModule.AddSeries(chtThr4, chtSerThrPv(3), "chtSerThrPv4", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr4, chtSerThrSv(3), "chtSerThrSv4", gSrsSvLiColor, False, True, 2)
			comModule.AddSeries(chtBoth, chtSerBothPv(3), gThermoStat4, gSrsThr4PvLiColor, False, True, Integer.Parse(gSrsThr4PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr4.Series("chtSerThrPv4").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr4Pv})
			chtThr4.Series("chtSerThrSv4").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr4Sv})
			chtBoth.Series(gThermoStat4).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth4Pv})

			' This creates the window for slot 3, which holds unit 4's large buffers.
			mfrmLarge(3) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(3).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(3).UnitName = gThermoStat4
			mfrmLarge(3).DataX = chtDatLargeX
			mfrmLarge(3).DataPv = chtDatLarge4Pv
			mfrmLarge(3).DataSv = chtDatLarge4Sv
			mfrmLarge(3).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(4) = True Then

			' Index 4 follows the same steps, with array suffix 5 and element 4 of the area and
			' series arrays.
			ReDim chtDatThr5Pv(gThrDrawPointX - 1)
			ReDim chtDatThr5Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth5Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge5Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge5Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				chtDatThr5Pv(intCnt) = Double.NaN
				chtDatThr5Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth5Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge5Pv(intCnt) = Double.NaN
				chtDatLarge5Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtThr5, chtAreaThr(4), "chtAreaThr5", 100, False, True, False)
			comModule.AddSeries(chtThr5, chtSerThrPv(4), "chtSerThrPv5", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr5, chtSerThrSv(4), "chtSerThrSv5", gSrsSvLiColor, False, True, 2)
			comModule.AddSeries(chtBoth, chtSerBothPv(4), gThermoStat5, gSrsThr5PvLiColor, False, True, Integer.Parse(gSrsThr5PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr5.Series("chtSerThrPv5").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr5Pv})
			chtThr5.Series("chtSerThrSv5").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr5Sv})
			chtBoth.Series(gThermoStat5).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth5Pv})

			' This creates the window for slot 4, which holds unit 5's large buffers.
			mfrmLarge(4) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(4).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(4).UnitName = gThermoStat5
			mfrmLarge(4).DataX = chtDatLargeX
			mfrmLarge(4).DataPv = chtDatLarge5Pv
			mfrmLarge(4).DataSv = chtDatLarge5Sv
			mfrmLarge(4).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(5) = True Then

			' Index 5 is the last thermostat unit. It uses array suffix 6 and element 5 of the
			' area and series arrays.
			ReDim chtDatThr6Pv(gThrDrawPointX - 1)
			ReDim chtDatThr6Sv(gThrDrawPointX - 1)

			ReDim chtDatBoth6Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge6Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge6Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gThrDrawPointX - 1
				chtDatThr6Pv(intCnt) = Double.NaN
				chtDatThr6Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth6Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge6Pv(intCnt) = Double.NaN
				chtDatLarge6Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtThr6, chtAreaThr(5), "chtAreaThr6", 100, False, True, False)
			comModule.AddSeries(chtThr6, chtSerThrPv(5), "chtSerThrPv6", gSrsPvLiColor, False, True, 2)
			comModule.AddSeries(chtThr6, chtSerThrSv(5), "chtSerThrSv6", gSrsSvLiColor, False, True, 2)
			comModule.AddSeries(chtBoth, chtSerBothPv(5), gThermoStat6, gSrsThr6PvLiColor, False, True, Integer.Parse(gSrsThr6PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtThr6.Series("chtSerThrPv6").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr6Pv})
			chtThr6.Series("chtSerThrSv6").Points.DataBindXY(chtDatThrX, New IEnumerable() {chtDatThr6Sv})
			chtBoth.Series(gThermoStat6).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth6Pv})

			' This creates the window for slot 5, which holds unit 6's large buffers.
			mfrmLarge(5) = New frmLarge(clsCom.UnitType.THERMOSTAT)
			mfrmLarge(5).UnitType = clsCom.UnitType.THERMOSTAT
			mfrmLarge(5).UnitName = gThermoStat6
			mfrmLarge(5).DataX = chtDatLargeX
			mfrmLarge(5).DataPv = chtDatLarge6Pv
			mfrmLarge(5).DataSv = chtDatLarge6Sv
			mfrmLarge(5).SetCaption()

		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(6) = True Then

			' The densimeter units size their own chart's buffers from gDenDrawPointX, not
			' gThrDrawPointX. Their chtBoth buffers continue the Both numbering at 7 and 8 after
			' the six thermostat ones.
			ReDim chtDatDen1Pv(gDenDrawPointX - 1)
			ReDim chtDatDen1Sv(gDenDrawPointX - 1)

			ReDim chtDatBoth7Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge7Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge7Sv(gLargeDrawPointX - 1)

			For intCnt = 0 To gDenDrawPointX - 1
				chtDatDen1Pv(intCnt) = Double.NaN
				chtDatDen1Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth7Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge7Pv(intCnt) = Double.NaN
				chtDatLarge7Sv(intCnt) = Double.NaN
			Next

			' The Boolean arguments passed to AddChartArea and AddSeries here differ from those in
			' the thermostat blocks. Both densimeter units pass the same values.
			comModule.AddChartArea(chtDen1, chtAreaDen(0), "chtAreaDen1", 100, True, False, False)
			comModule.AddSeries(chtDen1, chtSerDenPv(0), "chtSerDenPv1", gSrsPvLiColor, True, True, 2)
			comModule.AddSeries(chtDen1, chtSerDenSv(0), "chtSerDenSv1", gSrsSvLiColor, True, True, 2)
			' The chtBoth series for this unit is element 6 of chtSerBothPv and is keyed by
			' gDensiMeter1.
			comModule.AddSeries(chtBoth, chtSerBothPv(6), gDensiMeter1, gSrsDen1PvLiColor, True, True, Integer.Parse(gSrsDen1PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtDen1.Series("chtSerDenPv1").Points.DataBindXY(chtDatDenX, New IEnumerable() {chtDatDen1Pv})
			chtDen1.Series("chtSerDenSv1").Points.DataBindXY(chtDatDenX, New IEnumerable() {chtDatDen1Sv})

			' This binds against chtDatBothX, like every other chtBoth series, so all
			' combined-chart series share one X axis length.
			chtBoth.Series(gDensiMeter1).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth7Pv})

			' Slot 6 is created with DENSIMETER as its unit type. Its DataX is still the shared
			' chtDatLargeX.
			mfrmLarge(6) = New frmLarge(clsCom.UnitType.DENSIMETER)
			mfrmLarge(6).UnitType = clsCom.UnitType.DENSIMETER
			mfrmLarge(6).UnitName = gDensiMeter1
			mfrmLarge(6).DataX = chtDatLargeX
			mfrmLarge(6).DataPv = chtDatLarge7Pv
			mfrmLarge(6).DataSv = chtDatLarge7Sv
			mfrmLarge(6).SetCaption()
		End If
		'-------------------------------------------------------------------------------------------
		If gblnInitStatus(7) = True Then

			' Index 7 mirrors index 6, with array suffix 2, element 1 of chtAreaDen and
			' chtSerDenPv/Sv, and element 7 of chtSerBothPv.
			ReDim chtDatDen2Pv(gDenDrawPointX - 1)
			ReDim chtDatDen2Sv(gDenDrawPointX - 1)

			ReDim chtDatBoth8Pv(gBothDrawPointX - 1)

			ReDim chtDatLarge8Pv(gLargeDrawPointX - 1)
			ReDim chtDatLarge8Sv(gLargeDrawPointX - 1)

			' The fill loops run in a different order from the other blocks. Every buffer is still
			' filled with NaN before any binding happens.
			For intCnt = 0 To gBothDrawPointX - 1
				chtDatBoth8Pv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gDenDrawPointX - 1
				chtDatDen2Pv(intCnt) = Double.NaN
				chtDatDen2Sv(intCnt) = Double.NaN
			Next

			For intCnt = 0 To gLargeDrawPointX - 1
				chtDatLarge8Pv(intCnt) = Double.NaN
				chtDatLarge8Sv(intCnt) = Double.NaN
			Next

			comModule.AddChartArea(chtDen2, chtAreaDen(1), "chtAreaDen2", 100, True, False, False)
			comModule.AddSeries(chtDen2, chtSerDenPv(1), "chtSerDenPv2", gSrsPvLiColor, True, True, 2)
			comModule.AddSeries(chtDen2, chtSerDenSv(1), "chtSerDenSv2", gSrsSvLiColor, True, True, 2)
			' The chtBoth series for this unit is keyed by gDensiMeter2, and the lookup below uses
			' that same value.
			comModule.AddSeries(chtBoth, chtSerBothPv(7), gDensiMeter2, gSrsDen2PvLiColor, True, True, Integer.Parse(gSrsDen2PvLiThick))

			'Data set------------------------------------------------------------------------------------------------------------------------------
			chtDen2.Series("chtSerDenPv2").Points.DataBindXY(chtDatDenX, New IEnumerable() {chtDatDen2Pv})
			chtDen2.Series("chtSerDenSv2").Points.DataBindXY(chtDatDenX, New IEnumerable() {chtDatDen2Sv})
			chtBoth.Series(gDensiMeter2).Points.DataBindXY(chtDatBothX, New IEnumerable() {chtDatBoth8Pv})

			' This creates the last slot, 7, for the second densimeter unit.
			mfrmLarge(7) = New frmLarge(clsCom.UnitType.DENSIMETER)
			mfrmLarge(7).UnitType = clsCom.UnitType.DENSIMETER
			mfrmLarge(7).UnitName = gDensiMeter2
			mfrmLarge(7).DataX = chtDatLargeX
			mfrmLarge(7).DataPv = chtDatLarge8Pv
			mfrmLarge(7).DataSv = chtDatLarge8Sv
			mfrmLarge(7).SetCaption()


		End If
		'-------------------------------------------------------------------------------------------

		comModule.AddLegends(chtBoth, chtLegBoth)

		Dim cnv As New ColorConverter
		' ColorConverter parses the same color strings that the per-unit Pv and Sv series
		' received, so the two labels match those line colors. A string it cannot parse throws an
		' exception here.
		lblRed.BackColor = CType(cnv.ConvertFromString(gSrsPvLiColor), Color)
		lblBlue.BackColor = CType(cnv.ConvertFromString(gSrsSvLiColor), Color)

		' chtBoth is hidden while the axis view and bar are added and the scroll position is set.
		' It is shown again only after Update.
		chtBoth.Visible = False

		' The value passed is the last X index of the combined buffers. For example, if
		' gBothDrawPointX is 200, 199 is passed.
		comModule.AddAxisView(chtBoth, gBothDrawPointX - 1)
		comModule.AddAxisBar(chtBoth)

		chtBoth.ChartAreas(0).AxisX.ScaleView.Position = 2.0#
		' The position of 2.0 set just before is overwritten here, so the view ends at position
		' 1.0 before the chart is redrawn.
		chtBoth.ChartAreas(0).AxisX.ScaleView.Position = 1.0#
		chtBoth.Update()

		chtBoth.Visible = True

	End Sub
#End Region
End Class
