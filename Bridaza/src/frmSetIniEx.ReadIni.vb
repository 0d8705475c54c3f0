Option Strict Off
Option Explicit On

Partial Public Class frmSetIniEx
	Inherits System.Windows.Forms.Form
	
	'INIファイルの読み込み
	Private Function ReadIni() As Boolean
		
		'**********************************************************************
		'機能   :設定ファイルからの値読み込み処理を行う関数
		'戻り値 :True  - 読み込み成功
		'       :False - 読込み失敗
		'機能説明
		'メッセージ、キャプションなどの値を設定ファイルから読み込む
		'
		'備考
		'**********************************************************************
		
		'----------------------------------------------------------------------
		'INIファイル読込み
		'----------------------------------------------------------------------
		Dim strIniFilePath As String = ""
		' The result is set to False first and becomes True only on the last step inside the Try.
		' Every early Return, every caught exception and every run that stops part-way therefore
		' reports failure to the caller.
		ReadIni = False
		
		' The Try also covers GetIniFilePath. A failure while building the path is handled the
		' same way as a failure while reading: the method returns False and nothing is rethrown to
		' the caller.
		Try
			
			'   ファイルのオープンに失敗したときはエラーを返す
			strIniFilePath = GetIniFilePath()
			' File.Exists returns False rather than throwing for an empty, malformed or
			' inaccessible path. All of those cases take this same early exit.
			If System.IO.File.Exists(strIniFilePath) = False Then
				' Leaving before any assignment means a missing file changes none of the shared
				' values. Whatever they held before this call stays in place.
				Return False
			End If
            
			'----------------------------------------------------------------------
			'メッセージなど文字列の設定ファイル読込み
			'----------------------------------------------------------------------
			'共通異常系メッセージ
			gErrTtl01 = GetIniString("MESSAGE", "ERR_TITLE_01", "")
			' Each read passes a section name, a key and a third argument. For every MESSAGE and
			' CAPTION key the third argument is an empty string, unlike several COM_INFO,
			' THICK_INFO and DATA_HOLD reads further down.
			gErrTtl02 = GetIniString("MESSAGE", "ERR_TITLE_02", "")
			gErrTtl03 = GetIniString("MESSAGE", "ERR_TITLE_03", "")
			
			' The common messages are read as C01 through C12 and then C99 on its own. Keys C13 to
			' C98 are never requested, even if the file contains them.
			gErrMesC01 = GetIniString("MESSAGE", "ERR_MESSAGE_C01", "")
			gErrMesC02 = GetIniString("MESSAGE", "ERR_MESSAGE_C02", "")
			gErrMesC03 = GetIniString("MESSAGE", "ERR_MESSAGE_C03", "")
			gErrMesC04 = GetIniString("MESSAGE", "ERR_MESSAGE_C04", "")
			gErrMesC05 = GetIniString("MESSAGE", "ERR_MESSAGE_C05", "")
			gErrMesC06 = GetIniString("MESSAGE", "ERR_MESSAGE_C06", "")
			gErrMesC07 = GetIniString("MESSAGE", "ERR_MESSAGE_C07", "")
			gErrMesC08 = GetIniString("MESSAGE", "ERR_MESSAGE_C08", "")
			gErrMesC09 = GetIniString("MESSAGE", "ERR_MESSAGE_C09", "")
			gErrMesC10 = GetIniString("MESSAGE", "ERR_MESSAGE_C10", "")
			gErrMesC11 = GetIniString("MESSAGE", "ERR_MESSAGE_C11", "")
			gErrMesC12 = GetIniString("MESSAGE", "ERR_MESSAGE_C12", "")
			gErrMesC99 = GetIniString("MESSAGE", "ERR_MESSAGE_C99", "")
			
			'メニュー異常系メッセージ
			gErrMesM01 = GetIniString("MESSAGE", "ERR_MESSAGE_M01", "")
			' The menu message keys run M01 to M15 with no gaps. Each key has its own line and its
			' own shared variable, so adding M16 needs both a new variable and a new read here.
			gErrMesM02 = GetIniString("MESSAGE", "ERR_MESSAGE_M02", "")
			gErrMesM03 = GetIniString("MESSAGE", "ERR_MESSAGE_M03", "")
			gErrMesM04 = GetIniString("MESSAGE", "ERR_MESSAGE_M04", "")
			gErrMesM05 = GetIniString("MESSAGE", "ERR_MESSAGE_M05", "")
			gErrMesM06 = GetIniString("MESSAGE", "ERR_MESSAGE_M06", "")
			gErrMesM07 = GetIniString("MESSAGE", "ERR_MESSAGE_M07", "")
			gErrMesM08 = GetIniString("MESSAGE", "ERR_MESSAGE_M08", "")
			gErrMesM09 = GetIniString("MESSAGE", "ERR_MESSAGE_M09", "")
			gErrMesM10 = GetIniString("MESSAGE", "ERR_MESSAGE_M10", "")
			gErrMesM11 = GetIniString("MESSAGE", "ERR_MESSAGE_M11", "")
			gErrMesM12 = GetIniString("MESSAGE", "ERR_MESSAGE_M12", "")
			gErrMesM13 = GetIniString("MESSAGE", "ERR_MESSAGE_M13", "")
			gErrMesM14 = GetIniString("MESSAGE", "ERR_MESSAGE_M14", "")
			gErrMesM15 = GetIniString("MESSAGE", "ERR_MESSAGE_M15", "")
			
			'ヘルプ異常系メッセージ
			gErrMesH01 = GetIniString("MESSAGE", "ERR_MESSAGE_H01", "")
			' The help messages stop at H05, and the print messages below stop at I04. Any
			' higher-numbered keys in the file are ignored.
			gErrMesH02 = GetIniString("MESSAGE", "ERR_MESSAGE_H02", "")
			gErrMesH03 = GetIniString("MESSAGE", "ERR_MESSAGE_H03", "")
			gErrMesH04 = GetIniString("MESSAGE", "ERR_MESSAGE_H04", "")
			gErrMesH05 = GetIniString("MESSAGE", "ERR_MESSAGE_H05", "")

            '印刷異常系メッセージ
            gErrMesI01 = GetIniString("MESSAGE", "ERR_MESSAGE_I01", "")
            gErrMesI02 = GetIniString("MESSAGE", "ERR_MESSAGE_I02", "")
            gErrMesI03 = GetIniString("MESSAGE", "ERR_MESSAGE_I03", "")
            gErrMesI04 = GetIniString("MESSAGE", "ERR_MESSAGE_I04", "")

            '確認メッセージ
            gCnfTtl01 = GetIniString("MESSAGE", "CNF_TITLE_01", "")
			' The confirmation keys reuse the M numbering but carry the CNF_MESSAGE_ prefix. So
			' CNF_MESSAGE_M01 and ERR_MESSAGE_M01 are separate entries in the same MESSAGE
			' section.
			gCnfMesM01 = GetIniString("MESSAGE", "CNF_MESSAGE_M01", "")
			gCnfMesM02 = GetIniString("MESSAGE", "CNF_MESSAGE_M02", "")
			gCnfMesM03 = GetIniString("MESSAGE", "CNF_MESSAGE_M03", "")
			gCnfMesM04 = GetIniString("MESSAGE", "CNF_MESSAGE_M04", "")
			gCnfMesM05 = GetIniString("MESSAGE", "CNF_MESSAGE_M05", "")
			gCnfMesM06 = GetIniString("MESSAGE", "CNF_MESSAGE_M06", "")
			gCnfMesM07 = GetIniString("MESSAGE", "CNF_MESSAGE_M07", "")
			gCnfMesM08 = GetIniString("MESSAGE", "CNF_MESSAGE_M08", "")

            '情報メッセージ
            gMsgTtl01 = GetIniString("MESSAGE", "MSG_TITLE_01", "")
            ' The information group reads only one title and one message. It goes to gMessageM01,
            ' while the error messages use the gErrMes prefix and the confirmations use gCnfMes.
            gMessageM01 = GetIniString("MESSAGE", "MESSAGE_M01", "")
            'キャプション（サーモスタット）
            gThermoStat1 = GetIniString("CAPTION", "THERMOSTAT1", "")
			' The thermostat captions are numbered 1 to 6 in both key and variable. The same
			' six-way numbering recurs in the unit numbers, line colours and line thicknesses read
			' later.
			gThermoStat2 = GetIniString("CAPTION", "THERMOSTAT2", "")
			gThermoStat3 = GetIniString("CAPTION", "THERMOSTAT3", "")
			gThermoStat4 = GetIniString("CAPTION", "THERMOSTAT4", "")
			gThermoStat5 = GetIniString("CAPTION", "THERMOSTAT5", "")
			gThermoStat6 = GetIniString("CAPTION", "THERMOSTAT6", "")
			'キャプション（膨張計）
			gDensiMeter1 = GetIniString("CAPTION", "DENSIMETER1", "")
			' The expansion-meter captions use the numbers 1 and 2. This pairing is repeated for
			' the unit, maker, colour and thickness keys below.
			gDensiMeter2 = GetIniString("CAPTION", "DENSIMETER2", "")
			'キャプション（画面）
			gFormMain = GetIniString("CAPTION", "FORM_MAIN", "")
			' Each window caption has its own key in the CAPTION section, and all of them are read
			' into separate shared strings.
			gFormSetting = GetIniString("CAPTION", "FORM_SETTING", "")
			gFormSampling = GetIniString("CAPTION", "FORM_SAMPLING", "")
			gFormEnlarge = GetIniString("CAPTION", "FORM_ENLARGE", "")
			gFormHistory = GetIniString("CAPTION", "FORM_HISTORY", "")
			gFormIniSetting = GetIniString("CAPTION", "FORM_INISETTING", "")
			gFormConSetting = GetIniString("CAPTION", "FORM_CONSETTING", "")
			'キャプション（タブ）
			gTabThermoStat = GetIniString("CAPTION", "TAB_THERMOSTAT", "")
			gTabDensiMeter = GetIniString("CAPTION", "TAB_DENSIMETER", "")
			gTabBoth = GetIniString("CAPTION", "TAB_BOTH", "")
			gTabCommon = GetIniString("CAPTION", "TAB_COMMON", "")
			gTabGraph = GetIniString("CAPTION", "TAB_GRAPH", "")
			gTabFeedBack = GetIniString("CAPTION", "TAB_FEEDBACK", "")
			'キャプション（ラベル　設定）
			gLblPresentValue = GetIniString("CAPTION", "LBL_PRESENT_VALUE", "")
			gLblSettingValue = GetIniString("CAPTION", "LBL_SETTING_VALUE", "")
			gLblMaximumScale = GetIniString("CAPTION", "LBL_MAXIMUM_SCALE", "")
			gLblMinimumScale = GetIniString("CAPTION", "LBL_MINIMUM_SCALE", "")
			gLblTargetFile = GetIniString("CAPTION", "LBL_TARGET_FILE", "")
            gLblTargetDate = GetIniString("CAPTION", "LBL_TARGET_DATE", "")
            gLblTargetSelect = GetIniString("CAPTION", "LBL_TARGET_SELECT", "")
            gLblTargetSetting = GetIniString("CAPTION", "LBL_TARGET_SETTING", "")
            gLblSettingChange = GetIniString("CAPTION", "LBL_SETTING_CHANGE", "")
            gLblSampling = GetIniString("CAPTION", "LBL_SAMPLING", "")
			gLblSamplingPath = GetIniString("CAPTION", "LBL_SAMPLING_PATH", "")
			gLblSamplingName = GetIniString("CAPTION", "LBL_SAMPLING_NAME", "")
			gLblSamplingPeriod = GetIniString("CAPTION", "LBL_SAMPLING_PERIOD", "")
			gLblSamplingTerms = GetIniString("CAPTION", "LBL_SAMPLING_TERMS", "")
			gLblUnitThermoStat = GetIniString("CAPTION", "LBL_UNIT_THERMOSTAT", "")
			gLblUnitDensiMeter = GetIniString("CAPTION", "LBL_UNIT_DENSIMETER", "")
			gLblPortName = GetIniString("CAPTION", "LBL_PORT_NAME", "")
			gLblColorSettingInfo01 = GetIniString("CAPTION", "LBL_COLOR_SETTING_INFO_01", "")
			gLblColorSettingInfo02 = GetIniString("CAPTION", "LBL_COLOR_SETTING_INFO_02", "")
			' The key read for gLblTestInfo01 is spelled LBL_TESTINFO_INFO_01. Searching the file
			' by the variable's name will not find its entry.
			gLblTestInfo01 = GetIniString("CAPTION", "LBL_TESTINFO_INFO_01", "")
			gLblChartBackColor = GetIniString("CAPTION", "LBL_CHART_BACK_COLOR", "")
			gLblChartAreaBackTopColor = GetIniString("CAPTION", "LBL_CHART_AREA_BACK_TOP_COLOR", "")
			gLblChartAreaBackUnderColor = GetIniString("CAPTION", "LBL_CHART_AREA_BACK_UNDER_COLOR", "")
			gLblChartAreaXLineColor = GetIniString("CAPTION", "LBL_CHART_AREA_X_LINE_COLOR", "")
			gLblChartAreaYLineColor = GetIniString("CAPTION", "LBL_CHART_AREA_Y_LINE_COLOR", "")
			gLblChartAreaY2LineColor = GetIniString("CAPTION", "LBL_CHART_AREA_Y2_LINE_COLOR", "")
			gLblSeriesSvLineColor = GetIniString("CAPTION", "LBL_SERIES_SV_LINE_COLOR", "")
			gLblSeriesPvLineColor = GetIniString("CAPTION", "LBL_SERIES_PV_LINE_COLOR", "")
			gLblSamplingMaxTerms = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS", "")
			' There are exactly five numbered TEXT keys for the maximum-terms label. A sixth entry
			' in the file would not be read.
			gLblSamplingMaxTermsText1 = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS_TEXT1", "")
			gLblSamplingMaxTermsText2 = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS_TEXT2", "")
			gLblSamplingMaxTermsText3 = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS_TEXT3", "")
			gLblSamplingMaxTermsText4 = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS_TEXT4", "")
			gLblSamplingMaxTermsText5 = GetIniString("CAPTION", "LBL_SAMPLING_MAX_TERMS_TEXT5", "")
			gLblSeriesPvLineThick = GetIniString("CAPTION", "LBL_SERIES_PV_LINE_THICK", "")
			gLblSeriesPvLineThickUnit = GetIniString("CAPTION", "LBL_SERIES_PV_LINE_THICK_UNIT", "")
			gLblDispXAxis = GetIniString("CAPTION", "LBL_DISP_X_AXIS", "")
            'キャプション(ラベル　フィードバック)
            gLblFeedCabGroup = GetIniString("CAPTION", "LBL_FEED_CAB_GROUP", "")
            ' The feedback group has three message captions, and each of the first two has two
            ' sub-message keys, numbered as SUBMES1_1 and SUBMES1_2.
            gLblFeedCabMessage1 = GetIniString("CAPTION", "LBL_FEED_CAB_MESSAGE1", "")
            gLblFeedCabMessage2 = GetIniString("CAPTION", "LBL_FEED_CAB_MESSAGE2", "")
            gLblFeedCabMessage3 = GetIniString("CAPTION", "LBL_FEED_CAB_MESSAGE3", "")
            gLblFeedCabSubMes1_1 = GetIniString("CAPTION", "LBL_FEED_CAB_SUBMES1_1", "")
            gLblFeedCabSubMes1_2 = GetIniString("CAPTION", "LBL_FEED_CAB_SUBMES1_2", "")
            gLblFeedCabSubMes2_1 = GetIniString("CAPTION", "LBL_FEED_CAB_SUBMES2_1", "")
            gLblFeedCabSubMes2_2 = GetIniString("CAPTION", "LBL_FEED_CAB_SUBMES2_2", "")

            gLblFeedCabStatus = GetIniString("CAPTION", "LBL_FEED_CAB_STATUS", "")
            gLblFeedCabResult = GetIniString("CAPTION", "LBL_FEED_CAB_RESULT", "")
            gLblFeedCabResultP = GetIniString("CAPTION", "LBL_FEED_CAB_RESULT_P", "")
            gLblFeedCabResultI = GetIniString("CAPTION", "LBL_FEED_CAB_RESULT_I", "")
            gLblFeedCabResultD = GetIniString("CAPTION", "LBL_FEED_CAB_RESULT_D", "")

            gLblFeedCabSave = GetIniString("CAPTION", "LBL_FEED_CAB_SAVE", "")

            gLblFeedCabSaveDatetime = GetIniString("CAPTION", "LBL_FEED_CAB_SAVE_DATETIME", "")
            gLblFeedCabSaveName = GetIniString("CAPTION", "LBL_FEED_CAB_SAVE_NAME", "")

            ' The run and stop captions are two separate keys; this method picks neither one over
            ' the other.
            gLblFeedCabStatusRun = GetIniString("CAPTION", "LBL_FEED_CAB_STATUS_RUN", "")
            gLblFeedCabStatusStop = GetIniString("CAPTION", "LBL_FEED_CAB_STATUS_STOP", "")


            ' The revision group uses its own LBL_FEED_REV_ prefix, separate from the
            ' LBL_FEED_CAB_ keys above.
            gLblFeedRevGroup = GetIniString("CAPTION", "LBL_FEED_REV_GROUP", "")
            gLblFeedRevRevision = GetIniString("CAPTION", "LBL_FEED_REV_REVISION", "")
            gLblFeedRevMessage1 = GetIniString("CAPTION", "LBL_FEED_REV_MESSAGE1", "")
            gLblFeedRevMessage2 = GetIniString("CAPTION", "LBL_FEED_REV_MESSAGE2", "")

            'キャプション（ボタン）
            gBtnComStart = GetIniString("CAPTION", "BTN_COM_START", "")
			' Each button caption is a separate key. A button whose key is absent still gets
			' whatever GetIniString returns for the empty third argument.
			gBtnComEnd = GetIniString("CAPTION", "BTN_COM_END", "")
			gBtnHistory = GetIniString("CAPTION", "BTN_HISTORY", "")
			gBtnSetting = GetIniString("CAPTION", "BTN_SETTING", "")
			gBtnUpdate = GetIniString("CAPTION", "BTN_UPDATE", "")
			gBtnCancel = GetIniString("CAPTION", "BTN_CANCEL", "")
			gBtnExec = GetIniString("CAPTION", "BTN_EXEC", "")
			gBtnFileRead = GetIniString("CAPTION", "BTN_FILE_READ", "")
			gBtnRedraw = GetIniString("CAPTION", "BTN_REDRAW", "")
			gBtnReturn = GetIniString("CAPTION", "BTN_RETURN", "")
			gBtnHelp = GetIniString("CAPTION", "BTN_HELP", "")
			gBtnSystemEnd = GetIniString("CAPTION", "BTN_SYSTEM_END", "")
			gBtnDialog = GetIniString("CAPTION", "BTN_DIALOG", "")
			gBtnIniSetting = GetIniString("CAPTION", "BTN_INI_SETTING", "")
			gBtnSave = GetIniString("CAPTION", "BTN_SAVE", "")
			gBtnConnect = GetIniString("CAPTION", "BTN_CONNECT", "")
			gBtnReload = GetIniString("CAPTION", "BTN_RELOAD", "")
			gBtnReCheck = GetIniString("CAPTION", "BTN_RECHECK", "")
			gBtnCsvSave = GetIniString("CAPTION", "BTN_CSVSAVE", "")
			gBtnCalStart = GetIniString("CAPTION", "BTN_CAL_START", "")
			gBtnCalEnd = GetIniString("CAPTION", "BTN_CAL_END", "")
			gBtnRestore = GetIniString("CAPTION", "BTN_RESTORE", "")
			gBtnRead = GetIniString("CAPTION", "BTN_READ", "")
			gBtnWrite = GetIniString("CAPTION", "BTN_WRITE", "")
			'キャプション（グループ）
			gGrpThermoStat = GetIniString("CAPTION", "GRP_THERMOSTAT", "")
			gGrpDensiMeter = GetIniString("CAPTION", "GRP_DENSIMETER", "")
			gGrpUnitNo = GetIniString("CAPTION", "GRP_UNIT_NO", "")
			gGrpColor = GetIniString("CAPTION", "GRP_COLOR", "")
			gGrpCommon = GetIniString("CAPTION", "GRP_COMMON", "")
			gGrpGraphGroup01 = GetIniString("CAPTION", "GRP_GRAPH_GROUP_01", "")            '2010/09/08 追加
            ' The second graph group key is read directly after the first and goes into its own
            ' variable.
            gGrpGraphGroup02 = GetIniString("CAPTION", "GRP_GRAPH_GROUP_02", "")            '2014/09/18 追加
            'キャプション（オプション）
            gRdoOn = GetIniString("CAPTION", "RDO_ON", "")
			' The radio-button captions come in pairs: on/off, auto/manual scale and display/hide.
			gRdoOff = GetIniString("CAPTION", "RDO_OFF", "")
			gRdoAutoScale = GetIniString("CAPTION", "RDO_AUTO_SCALE", "")
			gRdoManualScale = GetIniString("CAPTION", "RDO_MANUAL_SCALE", "")
			gRdoDisp = GetIniString("CAPTION", "RDO_DISP", "")
			gRdoHide = GetIniString("CAPTION", "RDO_HIDE", "")
			'キャプション（コンボボックス）
			gCmbSecond = GetIniString("CAPTION", "CMB_SECOND", "")
			' The combo-box captions cover second, minute, hour and day units, plus two choices
			' for the X-axis display.
			gCmbMin = GetIniString("CAPTION", "CMB_MIN", "")
			gCmbHour = GetIniString("CAPTION", "CMB_HOUR", "")
			gCmbDay = GetIniString("CAPTION", "CMB_DAY", "")
			gCmbDispXAxisNow = GetIniString("CAPTION", "CMB_DISP_X_AXIS_NOW", "")
			gCmbDispXAxisTime = GetIniString("CAPTION", "CMB_DISP_X_AXIS_TIME", "")
			'キャプション（ダイアログ）
			gDialogFile = GetIniString("CAPTION", "DIALOG_FILEINPUT", "")
			' The variable gDialogFile reads the key DIALOG_FILEINPUT. Its key name therefore does
			' not follow the variable name.
			gDialogFilePath = GetIniString("CAPTION", "DIALOG_FILEPATH", "")
			'キャプション（チェックボックス）
			gChkAutoScroll = GetIniString("CAPTION", "CHK_AUTO_SCROLL", "")
			
			'----------------------------------------------------------------------
			'シリアル通信設定
			'----------------------------------------------------------------------
			gPortName = GetIniString("COM_INFO", "PORTNAME", "COM1")
			' From here on, most numeric settings go through GetIniInt with non-empty third
			' arguments. For example, BAUDRATE passes 9600, DATABITS passes 8 and TIMEOUT passes
			' 1000.
			gBaudRate = GetIniInt("COM_INFO", "BAUDRATE", 9600)
			gParityBits = GetIniInt("COM_INFO", "PARITYBITS", 0) '数値渡し
			gDataBits = GetIniInt("COM_INFO", "DATABITS", 8)
			gStopBits = GetIniInt("COM_INFO", "STOPBITS", 1)
			gTimeOut = GetIniInt("COM_INFO", "TIMEOUT", 1000)
			gRetryCount = GetIniInt("COM_INFO", "RETRYCOUNT", 1)
			gSilentInterval = GetIniInt("COM_INFO", "SILENTINTERVAL", 100)
			' The six thermostat unit numbers and the two expansion-meter unit numbers all pass 0
			' as the third argument.
			gUnitThrmoStat1 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT1", 0)
			gUnitThrmoStat2 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT2", 0)
			gUnitThrmoStat3 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT3", 0)
			gUnitThrmoStat4 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT4", 0)
			gUnitThrmoStat5 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT5", 0)
			gUnitThrmoStat6 = GetIniInt("COM_INFO", "UNIT_THERMOSTAT6", 0)
			gUnitDensiMeter1 = GetIniInt("COM_INFO", "UNIT_DENSIMETER1", 0)
			gUnitDensiMeter2 = GetIniInt("COM_INFO", "UNIT_DENSIMETER2", 0)
			' The maker values for the two expansion meters are read as integers, not as strings.
			gMakerDensiMeter1 = GetIniInt("COM_INFO", "MAKER_DENSIMETER1", 0)
			gMakerDensiMeter2 = GetIniInt("COM_INFO", "MAKER_DENSIMETER2", 0)
            gFeedBackUnit = GetIniInt("COM_INFO", "FEEDBACK_UNIT", 0)
            ' The integer is turned into a Boolean by comparing it with zero. A value of 0 gives
            ' False, and any other value, such as 1, 2 or -1, gives True.
            gComDebugFlg = (GetIniInt("COM_INFO", "COM_DEBUG_FLG", 0) <> 0)

			'グラフ色
			gChtBkColor = GetIniString("COLOR_INFO", "CHART_BACK_COLOR", "")
			
			' The colour settings are kept as the raw strings that were read. Nothing in this
			' method checks or converts their format, so a malformed value is not detected here.
			gChtAreaBkTColor = GetIniString("COLOR_INFO", "CHART_AREA_BACK_TOP_COLOR", "")
			gChtAreaBkUColor = GetIniString("COLOR_INFO", "CHART_AREA_BACK_UNDER_COLOR", "")
			gChtAreaXLiColor = GetIniString("COLOR_INFO", "CHART_AREA_X_LINE_COLOR", "")
			
			gChtAreaYLiColor = GetIniString("COLOR_INFO", "CHART_AREA_Y_LINE_COLOR", "")
			
			gChtAreaY2LiColor = GetIniString("COLOR_INFO", "CHART_AREA_Y2_LINE_COLOR", "")
			
			' The general SV/PV pair is read first. Then come one SV/PV pair for each thermostat 1
			' to 6 and for each expansion meter 1 to 2, which makes sixteen per-series keys.
			gSrsSvLiColor = GetIniString("COLOR_INFO", "SERIES_SV_LINE_COLOR", "")
			gSrsPvLiColor = GetIniString("COLOR_INFO", "SERIES_PV_LINE_COLOR", "")
			
			gSrsThr1SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO1_SV_LINE_COLOR", "")
			gSrsThr1PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO1_PV_LINE_COLOR", "")
			
			gSrsThr2SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO2_SV_LINE_COLOR", "")
			gSrsThr2PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO2_PV_LINE_COLOR", "")
			
			gSrsThr3SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO3_SV_LINE_COLOR", "")
			gSrsThr3PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO3_PV_LINE_COLOR", "")
			
			gSrsThr4SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO4_SV_LINE_COLOR", "")
			gSrsThr4PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO4_PV_LINE_COLOR", "")
			
			gSrsThr5SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO5_SV_LINE_COLOR", "")
			gSrsThr5PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO5_PV_LINE_COLOR", "")
			
			gSrsThr6SvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO6_SV_LINE_COLOR", "")
			gSrsThr6PvLiColor = GetIniString("COLOR_INFO", "SERIES_THERMO6_PV_LINE_COLOR", "")
			
			gSrsDen1SvLiColor = GetIniString("COLOR_INFO", "SERIES_DENSI1_SV_LINE_COLOR", "")
			gSrsDen1PvLiColor = GetIniString("COLOR_INFO", "SERIES_DENSI1_PV_LINE_COLOR", "")
			
			gSrsDen2SvLiColor = GetIniString("COLOR_INFO", "SERIES_DENSI2_SV_LINE_COLOR", "")
			gSrsDen2PvLiColor = GetIniString("COLOR_INFO", "SERIES_DENSI2_PV_LINE_COLOR", "")
			
			'グラフ前回太さ
			gSrsThr1PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO1_PV_LINE_THICK", "2")
			' The thickness keys exist only for PV lines and are read through GetIniString with
			' the string "2". Under Option Strict Off, a numeric target variable would convert
			' that text at run time. A non-numeric value would then throw, and the Catch would
			' turn that into a False result.
			gSrsThr2PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO2_PV_LINE_THICK", "2")
			gSrsThr3PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO3_PV_LINE_THICK", "2")
			gSrsThr4PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO4_PV_LINE_THICK", "2")
			gSrsThr5PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO5_PV_LINE_THICK", "2")
			gSrsThr6PvLiThick = GetIniString("THICK_INFO", "SERIES_THERMO6_PV_LINE_THICK", "2")
			gSrsDen1PvLiThick = GetIniString("THICK_INFO", "SERIES_DENSI1_PV_LINE_THICK", "2")
			gSrsDen2PvLiThick = GetIniString("THICK_INFO", "SERIES_DENSI2_PV_LINE_THICK", "2")
			
			'ファイル詳細ヘッダー
			gFileDetailHeader = GetIniString("DATA_HOLD", "FILE_DETAIL_HEADER", "")
			' The two header strings and the date-time format are taken as written in the file. No
			' parsing or validation happens here.
			gFileSamplingHeader = GetIniString("DATA_HOLD", "FILE_SAMPLING_HEADER", "")
			'日時書式
			gDateTimeFormat = GetIniString("DATA_HOLD", "DATETIME_FORMAT", "")
			'X軸の点数 サーモスタット用
			gThrDrawPointX = GetIniInt("DATA_HOLD", "DRAW_POINTX_COUNT_THERMO", 10)
			'X軸の点数　膨張計用
			gDenDrawPointX = GetIniInt("DATA_HOLD", "DRAW_POINTX_COUNT_DENSI", 10)
			'X軸の点数　サーモスタット・膨張計用
			gBothDrawPointX = GetIniInt("DATA_HOLD", "DRAW_POINTX_COUNT_BOTH", 10)
			'X軸の点数　拡大処理画面用
			gLargeDrawPointX = GetIniInt("DATA_HOLD", "DRAW_POINTX_COUNT_LARGE", 10)
			'X軸の表示設定
			gDisplaySettingsXaxis = GetIniInt("DATA_HOLD", "DISPLAY_SETTING_X_AXIS", 0)
			
			'サンプリング間隔時間
			gintSelInt = GetIniInt("DATA_HOLD", "SAMPLING_PERIOD", 0)
			' The sampling period and the sampling terms are each stored as a value integer plus a
			' separate unit integer. All four pass 0 as the third argument.
			gintSelIntUnit = GetIniInt("DATA_HOLD", "SAMPLING_PERIOD_UNIT", 0)
			gintSelTim = GetIniInt("DATA_HOLD", "SAMPLING_TERMS", 0)
			gintSelTimUnit = GetIniInt("DATA_HOLD", "SAMPLING_TERMS_UNIT", 0)
            '保存日時 
            For ii As Integer = 1 To 3
                ' The loop counter ii runs 1 to 3 to build the key suffix, and each array is
                ' indexed with ii - 1. For example, CAB_SAVE_DATETIME2 lands in element 1. Each of
                ' the five arrays must already exist with at least three elements, or the
                ' assignment throws and the method returns False.
                gstrCabSaveDatetime(ii - 1) = GetIniString("DATA_HOLD", "CAB_SAVE_DATETIME" & ii, "")
                gstrCabSaveName(ii - 1) = GetIniString("DATA_HOLD", "CAB_SAVE_NAME" & ii, "")
                gstrCabSaveP(ii - 1) = GetIniString("DATA_HOLD", "CAB_SAVE_P" & ii, "")
                gstrCabSaveI(ii - 1) = GetIniString("DATA_HOLD", "CAB_SAVE_I" & ii, "")
                gstrCabSaveD(ii - 1) = GetIniString("DATA_HOLD", "CAB_SAVE_D" & ii, "")
            Next

            ' This line is reached only when every read above completed without an exception. A
            ' failure part-way leaves earlier shared values updated and later ones unchanged, so a
            ' False result does not mean nothing was loaded.
            ReadIni = True

		Catch ex As Exception
			
			
		End Try
		
		
	End Function
End Class
