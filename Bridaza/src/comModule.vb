''' <summary>
''' Holds the program's shared state and helpers. It keeps public globals for captions, messages,
''' COM settings, unit numbers and chart colors, along with the INI section and key names that pair
''' with them. It wraps the Win32 profile functions, builds charts with the System.Windows.Forms
''' charting classes, and wraps the device calls made through TkhMain. GetIniFilePath must set the
''' INI path before any Get/Put helper runs. Each device wrapper skips the device when gComDebugFlg
''' is set, sends some densimeter requests as thermostat requests, and turns any non-NONE result
''' into an exception whose text comes from GetCommErrMessage.
''' </summary>
Module comModule
    ''' <summary>
    ''' Shared instance that SettingComm and every device wrapper call. Nothing in this module
    ''' creates it, so it must be assigned first. SettingComm touches it even in debug mode, while
    ''' the other wrappers return before using it when gComDebugFlg is True.
    ''' </summary>
    Public TkhMain As GARVETIA.Main

#Region "×™¥ÄŠÖ˜A*Žw*™"
    '/////////////////////////////////////////////////////////
    '// ’Œºï½¼ÛÞ°ÊÞÌß¸î•ñ
    '/////////////////////////////////////////////////////////
    'Œã“IÃÞ°¸Þ‚ÌŽw‚µŒù‰ÊŽw’è @
    Public gblnInitStatus(7) As Boolean
    'Œã“I’Œºï½¼Û°†Å¼Ï½Þº°½Ý½Ã°Ù”»’è @
    Public gblnUnitStatus(7) As Boolean

    '/////////////////////////////////////////////////////////
    '// ‰æ–Ê‘Ì‹Œªí²İ“o˜^ß°À•Ï”   @
    '/////////////////////////////////////////////////////////
    Public gblnCommOpen As Boolean  '#158 –{”Ô¼ÛÞ°ÊÞÌ§²İ·°¼®Ý ’Já–Ú
    ''' <summary>
    ''' These selection, sampling and CSV fields are module-level, so every form reads and writes
    ''' the same copy. Integer fields start at 0 and String fields at Nothing until something
    ''' assigns them.
    ''' </summary>
    Public gintSelInt As Integer    'Îß°²ŽÀs ’Já–Ú
    Public gintSelTim As Integer    'Îß°ÄÞ×°À ’Já–Ú @
    Public gintSelIntUnit As Integer    'Îß°²ŽÀs’PˆÊcmbBox Index
    Public gstrSelIntUnit As String    'Îß°²ŽÀs’PˆÊ
    Public gintSelTimUnit As Integer    'Îß°ÄÞ×°À’PˆÊcmbBox Index
    Public gintCsvRowCnt As Integer    '#159 CSVÌß²İÃÞ°¸Þ”    
    Public gstrWriteFilePath As String    '#159 CSV•Û‘¶æ߽à½   
    Public gstrWriteFileName As String    '#159 CSV•Û‘¶ÌßÛ°ÄÃÞ°¸Þ–¼
    Public gblnMonitorMode As Boolean   '#160 ÓÆØÓÆØµÆ°ÀIFÄ×¸À—p
    ''' <summary>
    ''' Six thermostat strings and two densimeter strings, named to match KEY_THERMOSTAT1 to
    ''' KEY_THERMOSTAT6 and KEY_DENSIMETER1 to KEY_DENSIMETER2 below.
    ''' </summary>
    Public gThermoStat1 As String
    Public gThermoStat2 As String
    Public gThermoStat3 As String
    Public gThermoStat4 As String
    Public gThermoStat5 As String
    Public gThermoStat6 As String
    Public gDensiMeter1 As String
    Public gDensiMeter2 As String
    ' Name–¼’è‹`                                        @
    Public gFormMain As String
    ''' <summary>
    ''' Each caption string pairs with a KEY_ constant of matching name further down, such as
    ''' gFormSetting with KEY_FORM_SETTING and gBtnCsvSave with KEY_BTN_CSVSAVE. A few pairs differ
    ''' in spelling, such as gDialogFile with KEY_DIALOG_FILEINPUT and gLblTestInfo01 with
    ''' KEY_LBL_TESTINFO_INFO_01, so match them by meaning when adding or renaming a caption.
    ''' </summary>
    Public gFormSetting As String
    Public gFormSampling As String
    Public gFormEnlarge As String
    Public gFormHistory As String
    Public gFormIniSetting As String
    Public gFormConSetting As String
    Public gTabThermoStat As String
    Public gTabDensiMeter As String
    Public gTabBoth As String
    Public gTabCommon As String
    Public gTabGraph As String
    Public gTabFeedBack As String
    Public gLblPresentValue As String
    Public gLblSettingValue As String
    Public gLblMaximumScale As String
    Public gLblMinimumScale As String
    Public gLblTargetFile As String
    Public gLblTargetDate As String
    Public gLblTargetSelect As String
    Public gLblTargetSetting As String
    Public gLblSettingChange As String
    Public gLblSampling As String
    Public gLblSamplingPath As String
    Public gLblSamplingName As String
    Public gLblSamplingPeriod As String
    Public gLblSamplingTerms As String
    Public gLblUnitThermoStat As String
    ''' <summary>
    ''' AddCalloutAnnotation appends gLblUnitThermoStat or gLblUnitDensiMeter to a callout's text,
    ''' so these two strings appear on the chart right after the plotted value.
    ''' </summary>
    Public gLblUnitDensiMeter As String
    Public gLblPortName As String
    Public gLblColorSettingInfo01 As String
    Public gLblColorSettingInfo02 As String
    Public gLblTestInfo01 As String
    Public gLblChartBackColor As String
    Public gLblChartAreaBackTopColor As String
    Public gLblChartAreaBackUnderColor As String
    Public gLblChartAreaXLineColor As String
    Public gLblChartAreaYLineColor As String
    Public gLblChartAreaY2LineColor As String
    Public gLblSeriesSvLineColor As String
    Public gLblSeriesPvLineColor As String
    Public gLblSamplingMaxTerms As String
    Public gLblSamplingMaxTermsText1 As String
    Public gLblSamplingMaxTermsText2 As String
    Public gLblSamplingMaxTermsText3 As String
    Public gLblSamplingMaxTermsText4 As String
    Public gLblSamplingMaxTermsText5 As String
    Public gLblSeriesPvLineThick As String
    Public gLblSeriesPvLineThickUnit As String
    Public gLblDispXAxis As String
    Public gLblFeedCabGroup As String
    Public gLblFeedCabMessage1 As String
    Public gLblFeedCabMessage2 As String
    Public gLblFeedCabMessage3 As String
    Public gLblFeedCabSubMes1_1 As String
    Public gLblFeedCabSubMes1_2 As String
    Public gLblFeedCabSubMes2_1 As String
    Public gLblFeedCabSubMes2_2 As String
    Public gLblFeedCabStatus As String
    Public gLblFeedCabResult As String
    Public gLblFeedCabResultP As String
    Public gLblFeedCabResultI As String
    Public gLblFeedCabResultD As String
    Public gLblFeedCabSave As String
    Public gLblFeedCabSaveDatetime As String
    Public gLblFeedCabSaveName As String
    Public gLblFeedCabStatusRun As String
    Public gLblFeedCabStatusStop As String
    Public gLblFeedRevGroup As String
    Public gLblFeedRevRevision As String
    Public gLblFeedRevMessage1 As String
    Public gLblFeedRevMessage2 As String
    ''' <summary>
    ''' Button captions pair with the KEY_BTN_ constants. Com start and end, calibration start and
    ''' end, and read and write each come as a pair of separate strings.
    ''' </summary>
    Public gBtnComStart As String
    Public gBtnComEnd As String
    Public gBtnHistory As String
    Public gBtnSetting As String
    Public gBtnUpdate As String
    Public gBtnCancel As String
    Public gBtnExec As String
    Public gBtnFileRead As String
    Public gBtnRedraw As String
    Public gBtnReturn As String
    Public gBtnHelp As String
    Public gBtnSystemEnd As String
    Public gBtnDialog As String
    Public gBtnIniSetting As String
    Public gBtnSave As String
    Public gBtnConnect As String
    Public gBtnReload As String
    Public gBtnReCheck As String
    Public gBtnCsvSave As String
    Public gBtnCalStart As String
    Public gBtnCalEnd As String
    Public gBtnRestore As String
    Public gBtnRead As String
    Public gBtnWrite As String
    Public gGrpThermoStat As String
    Public gGrpDensiMeter As String
    Public gGrpUnitNo As String
    Public gGrpColor As String
    Public gGrpCommon As String
    Public gGrpGraphGroup01 As String
    Public gGrpGraphGroup02 As String
    Public gRdoOn As String
    Public gRdoOff As String
    Public gRdoAutoScale As String
    Public gRdoManualScale As String
    Public gRdoDisp As String
    Public gRdoHide As String
    Public gCmbSecond As String
    Public gCmbMin As String
    Public gCmbHour As String
    Public gCmbDay As String
    ''' <summary>
    ''' Caption texts for combo-box entries, paired with KEY_CMB_2PT to KEY_CMB_5PT. The names
    ''' suggest line-thickness choices, but only the captions are stored here, not the widths.
    ''' </summary>
    Public gCmb2pt As String
    Public gCmb3pt As String
    Public gCmb4pt As String
    Public gCmb5pt As String
    Public gCmbDispXAxisNow As String
    Public gCmbDispXAxisTime As String
    Public gDialogFile As String
    Public gDialogFilePath As String
    Public gChkAutoScroll As String
    ' Data  - COMɘA**°ÀÞ°À  @
    Public gPortName As String      ' •¶Žš—ñŒ^             @
    ''' <summary>
    ''' SettingComm copies these values one to one onto TkhMain. gPortName is the only text setting;
    ''' parity and stop bits are plain Integers passed through unchanged, not converted to any enum
    ''' here.
    ''' </summary>
    Public gBaudRate As Integer         ' *(®Œ^)        @
    Public gParityBits As Integer       ' *(®Œ^)        @
    Public gDataBits As Integer         ' *(®Œ^)        @
    Public gStopBits As Integer         ' *(®Œ^)        @
    Public gTimeOut As Integer          ' *(®Œ^)        @
    Public gRetryCount As Integer       ' *(®Œ^)        @
    Public gSilentInterval As Integer   ' *(®Œ^)        @
    ' Unit -Unit‰ºPointer                    @
    Public gUnitThrmoStat1 As Integer
    Public gUnitThrmoStat2 As Integer
    Public gUnitThrmoStat3 As Integer
    Public gUnitThrmoStat4 As Integer
    Public gUnitThrmoStat5 As Integer
    Public gUnitThrmoStat6 As Integer
    ''' <summary>
    ''' The device wrappers compare a request's UnitNo against these two numbers. When it matches
    ''' and the paired gMakerDensiMeter field equals MAKER value 1, the request goes out as a
    ''' thermostat request.
    ''' </summary>
    Public gUnitDensiMeter1 As Integer
    Public gUnitDensiMeter2 As Integer
    ''' <summary>
    ''' Holds a MAKER value read from the MAKER_DENSIMETER keys. Only the value 1 changes behaviour
    ''' in the wrappers; 0 or any other number leaves the densimeter type alone.
    ''' </summary>
    Public gMakerDensiMeter1 As Integer
    Public gMakerDensiMeter2 As Integer
    Public gFeedBackUnit As Integer
    Public gFeedBackModel As Integer
    ''' <summary>
    ''' When True, OpenUnit, CloseUnit, SetSv, ProtectOn and ProtectOff return at once, and GetPv
    ''' and GetSv return a random whole number without touching TkhMain. SettingComm ignores this
    ''' flag.
    ''' </summary>
    Public gComDebugFlg As Boolean
    '/////////////////////////////////////////////////////////
    '// ƒO‚Vİ’è-ºÏÀ°
    '/////////////////////////////////////////////////////////
    Public gChtBkColor As String
    ''' <summary>
    ''' Color strings passed to ColorConverter.ConvertFromString. gChtBkColor is read by InitChart
    ''' and these area colors by AddChartArea, which reads the Y2 grid color only when the Y2 axis
    ''' is enabled. Each must be text the converter accepts, such as "White" or "#FFFFFF".
    ''' </summary>
    Public gChtAreaBkTColor As String
    Public gChtAreaBkUColor As String
    Public gChtAreaXLiColor As String
    Public gChtAreaYLiColor As String
    Public gChtAreaY2LiColor As String
    '********************************************************
    '***€À°ÄåÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsSvLiColor As String
    ''' <summary>
    ''' AddSeries does not read these series colors itself; it receives a color string as a
    ''' parameter. So whichever of these a caller passes must also be text that ColorConverter
    ''' accepts.
    ''' </summary>
    Public gSrsPvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê1åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr1SvLiColor As String
    ''' <summary>
    ''' Each thermostat and densimeter series has its own pair of line colors, matching the
    ''' SERIES_THERMOn and SERIES_DENSIn color keys one to one.
    ''' </summary>
    Public gSrsThr1PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê2åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr2SvLiColor As String
    Public gSrsThr2PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê3åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr3SvLiColor As String
    Public gSrsThr3PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê4åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr4SvLiColor As String
    Public gSrsThr4PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê5åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr5SvLiColor As String
    Public gSrsThr5PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê6åÚ½‰»¯¼Þ­ÊÌL@
    '********************************************************
    Public gSrsThr6SvLiColor As String
    Public gSrsThr6PvLiColor As String
    '********************************************************
    '***Œ´“x¹Ý°Ê1åÚ½‰»¯¼Þ­ÊÌL@   
    '********************************************************
    Public gSrsDen1SvLiColor As String
    Public gSrsDen1PvLiColor As String
    '********************************************************
    '***Œ´“x¹Ý°Ê2åÚ½‰»¯¼Þ­ÊÌL@  
    '********************************************************
    Public gSrsDen2SvLiColor As String
    Public gSrsDen2PvLiColor As String
    '********************************************************
    '***‘o¼ÛÞ°Ê1åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr1PvLiThick As String
    '********************************************************
    '***‘o¼ÛÞ°Ê2åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr2PvLiThick As String
    '********************************************************
    '***‘o¼ÛÞ°Ê3åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr3PvLiThick As String
    '********************************************************
    '***‘o¼ÛÞ°Ê4åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr4PvLiThick As String
    '********************************************************
    '***‘o¼ÛÞ°Ê5åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr5PvLiThick As String
    '********************************************************
    '***‘o¼ÛÞ°Ê6åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsThr6PvLiThick As String
    '********************************************************
    '***Œ´“x¹Ý°Ê1åÚ½‰»¯¼Þ¥Ù°@ 
    '********************************************************
    Public gSrsDen1PvLiThick As String
    '********************************************************
    '***Œ´“x¹Ý°Ê2åÚ½‰»¯¼Þ¥Ù°@
    '********************************************************
    Public gSrsDen2PvLiThick As String
    '/////////////////////////////////////////////////////////
    '// Ì§²ÙŽÀÀ°ÙÌÀ½Ýè
    '/////////////////////////////////////////////////////////
    Public gFileDetailHeader As String
    ''' <summary>
    ''' These two header strings pair with KEY_FILE_DETAIL_HEADER and KEY_FILE_SAMPLING_HEADER, and
    ''' gDateTimeFormat pairs with KEY_DATETIME_FORMAT.
    ''' </summary>
    Public gFileSamplingHeader As String
    Public gDateTimeFormat As String
    ''' <summary>
    ''' Point counts pair with the DRAW_POINTX_COUNT keys for the thermostat, densimeter, both and
    ''' large views. gDisplaySettingsXaxis pairs with DISPLAY_SETTING_X_AXIS.
    ''' </summary>
    Public gThrDrawPointX As Integer
    Public gDenDrawPointX As Integer
    Public gBothDrawPointX As Integer
    Public gLargeDrawPointX As Integer
    Public gDisplaySettingsXaxis As Integer

    '/// ÙŒ¾ÙÀ²Ù‹Œªí²İ’è”   @
    '¸Þ­ÊÌ§²ÙýÀÞÇÛ°Ä
    Public gErrTtl01 As String
    Public gErrTtl02 As String
    Public gErrTtl03 As String
    '// Com(Í°ÄÞÅÝÌÓ°ÀÒÁ)
    Public gErrMesC01 As String
    ''' <summary>
    ''' GetCommErrMessage is the only reader of these in this module. Their texts become the
    ''' messages of the exceptions thrown by OpenUnit, CloseUnit and the other device wrappers.
    ''' </summary>
    Public gErrMesC02 As String
    Public gErrMesC03 As String
    Public gErrMesC04 As String
    Public gErrMesC05 As String
    Public gErrMesC06 As String
    Public gErrMesC07 As String
    Public gErrMesC08 As String
    Public gErrMesC09 As String
    Public gErrMesC10 As String
    Public gErrMesC11 As String
    Public gErrMesC12 As String
    Public gErrMesC99 As String
    '// Main(ÒÝÀÃÝÌÓ°ÀÒÁ)
    Public gErrMesM01 As String
    Public gErrMesM02 As String
    Public gErrMesM03 As String
    Public gErrMesM04 As String
    Public gErrMesM05 As String
    Public gErrMesM06 As String
    Public gErrMesM07 As String
    Public gErrMesM08 As String
    Public gErrMesM09 As String
    Public gErrMesM10 As String
    Public gErrMesM11 As String
    Public gErrMesM12 As String
    Public gErrMesM13 As String
    Public gErrMesM14 As String
    Public gErrMesM15 As String
    '// Hold(°À½²Á°¼Þ)
    Public gErrMesH01 As String
    Public gErrMesH02 As String
    Public gErrMesH03 As String
    Public gErrMesH04 As String
    Public gErrMesH05 As String
    '// Ini(Ò¯¸ÃÝ²½¼Þ°Ù)
    Public gErrMesI01 As String
    Public gErrMesI02 As String
    Public gErrMesI03 As String
    Public gErrMesI04 As String
    '/// ¶²Ý×Ù‹Œªí²İ’è”   @
    '¸Þ­ÊÌ§²Ù¾¯Ìž°Ù…
    Public gCnfTtl01 As String
    '// Main(ÒÝÀÃÝÌÓ°ÀÒÁ)
    Public gCnfMesM01 As String
    ''' <summary>
    ''' Confirmation texts paired with KEY_CNFMSG_M01 to KEY_CNFMSG_M08, shown under the title held
    ''' in gCnfTtl01.
    ''' </summary>
    Public gCnfMesM02 As String
    Public gCnfMesM03 As String
    Public gCnfMesM04 As String
    Public gCnfMesM05 As String
    Public gCnfMesM06 As String
    Public gCnfMesM07 As String
    Public gCnfMesM08 As String
    '/// ÒŠ—»¦º‰{ÙŒ¾İ“o˜^ß°À•Ï”   @
    Public gMsgTtl01 As String
    'Ò‰»²¼Þ
    Public gMessageM01 As String
    '********************************************************
    ' Iniϯ¸ÌÌŸ½À°
    '********************************************************
    Public Const SECTION_CAPTION As String = "CAPTION"
    ''' <summary>
    ''' Section names as they appear inside square brackets in the INI file. For example, a call
    ''' with SECTION_COM_INFO and KEY_BAUDRATE reads the key BAUDRATE under [COM_INFO]. The file
    ''' treats matching as case-insensitive, but keeping the exact text avoids duplicate sections.
    ''' </summary>
    Public Const SECTION_COM_INFO As String = "COM_INFO"
    Public Const SECTION_COLOR_INFO As String = "COLOR_INFO"
    Public Const SECTION_DATA_HOLD As String = "DATA_HOLD"
    Public Const SECTION_MESSAGE As String = "MESSAGE"
    Public Const SECTION_THICK_INFO As String = "THICK_INFO"
    ' Iniϯ¸‚ÌÊÊÞ°
    Public Const KEY_THERMOSTAT1 As String = "THERMOSTAT1"
    ''' <summary>
    ''' Key names are plain strings matched against the INI file. Renaming one without editing the
    ''' file makes reads fall back to their defaults.
    ''' </summary>
    Public Const KEY_THERMOSTAT2 As String = "THERMOSTAT2"
    Public Const KEY_THERMOSTAT3 As String = "THERMOSTAT3"
    Public Const KEY_THERMOSTAT4 As String = "THERMOSTAT4"
    Public Const KEY_THERMOSTAT5 As String = "THERMOSTAT5"
    Public Const KEY_THERMOSTAT6 As String = "THERMOSTAT6"
    Public Const KEY_DENSIMETER1 As String = "DENSIMETER1"
    Public Const KEY_DENSIMETER2 As String = "DENSIMETER2"
    ' IniÌ§²ÙÌÀ½Ýè‚ÌÊÊÞ°      
    Public Const KEY_FORM_MAIN As String = "FORM_MAIN"
    ''' <summary>
    ''' Caption keys, each paired with one caption global above, for example KEY_LBL_SAMPLING_PATH
    ''' with gLblSamplingPath.
    ''' </summary>
    Public Const KEY_FORM_SETTING As String = "FORM_SETTING"
    Public Const KEY_FORM_SAMPLING As String = "FORM_SAMPLING"
    Public Const KEY_FORM_ENLARGE As String = "FORM_ENLARGE"
    Public Const KEY_FORM_HISTORY As String = "FORM_HISTORY"
    Public Const KEY_FORM_INISETTING As String = "FORM_INISETTING"
    Public Const KEY_FORM_CONSETTING As String = "FORM_CONSETTING"
    Public Const KEY_TAB_THERMOSTAT As String = "TAB_THERMOSTAT"
    Public Const KEY_TAB_DENSIMETER As String = "TAB_DENSIMETER"
    Public Const KEY_TAB_BOTH As String = "TAB_BOTH"
    Public Const KEY_TAB_COMMON As String = "TAB_COMMON"
    Public Const KEY_TAB_GRAPH As String = "TAB_GRAPH"
    Public Const KEY_TAB_FEEDBACK As String = "TAB_FEEDBACK"
    Public Const KEY_LBL_PRESENT_VALUE As String = "LBL_PRESENT_VALUE"
    Public Const KEY_LBL_SETTING_VALUE As String = "LBL_SETTING_VALUE"
    Public Const KEY_LBL_MAXIMUM_SCALE As String = "LBL_MAXIMUM_SCALE"
    Public Const KEY_LBL_MINIMUM_SCALE As String = "LBL_MINIMUM_SCALE"
    Public Const KEY_LBL_TARGET_FILE As String = "LBL_TARGET_FILE"
    Public Const KEY_LBL_TARGET_DATE As String = "LBL_TARGET_DATE"
    Public Const KEY_LBL_TARGET_SELECT As String = "LBL_TARGET_SELECT"
    Public Const KEY_LBL_TARGET_SETTING As String = "LBL_TARGET_SETTING"
    Public Const KEY_LBL_SETTING_CHANGE As String = "LBL_SETTING_CHANGE"
    Public Const KEY_LBL_SAMPLING As String = "LBL_SAMPLING"
    Public Const KEY_LBL_SAMPLING_PATH As String = "LBL_SAMPLING_PATH"
    Public Const KEY_LBL_SAMPLING_NAME As String = "LBL_SAMPLING_NAME"
    Public Const KEY_LBL_SAMPLING_PERIOD As String = "LBL_SAMPLING_PERIOD"
    Public Const KEY_LBL_SAMPLING_TERMS As String = "LBL_SAMPLING_TERMS"
    Public Const KEY_LBL_UNIT_THERMOSTAT As String = "LBL_UNIT_THERMOSTAT"
    Public Const KEY_LBL_UNIT_DENSIMETER As String = "LBL_UNIT_DENSIMETER"
    Public Const KEY_LBL_PORT_NAME As String = "LBL_PORT_NAME"
    Public Const KEY_LBL_COLOR_SETTING_INFO_01 As String = "LBL_COLOR_SETTING_INFO_01"
    Public Const KEY_LBL_COLOR_SETTING_INFO_02 As String = "LBL_COLOR_SETTING_INFO_02"
    Public Const KEY_LBL_TESTINFO_INFO_01 As String = "LBL_TESTINFO_INFO_01"
    Public Const KEY_LBL_CHART_BACK_COLOR As String = "LBL_CHART_BACK_COLOR"
    Public Const KEY_LBL_CHART_AREA_BACK_TOP_COLOR As String = "LBL_CHART_AREA_BACK_TOP_COLOR"
    Public Const KEY_LBL_CHART_AREA_BACK_UNDER_COLOR As String = "LBL_CHART_AREA_BACK_UNDER_COLOR"
    Public Const KEY_LBL_CHART_AREA_X_LINE_COLOR As String = "LBL_CHART_AREA_X_LINE_COLOR"
    Public Const KEY_LBL_CHART_AREA_Y_LINE_COLOR As String = "LBL_CHART_AREA_Y_LINE_COLOR"
    Public Const KEY_LBL_CHART_AREA_Y2_LINE_COLOR As String = "LBL_CHART_AREA_Y2_LINE_COLOR"
    Public Const KEY_LBL_SERIES_SV_LINE_COLOR As String = "LBL_SERIES_SV_LINE_COLOR"
    Public Const KEY_LBL_SERIES_PV_LINE_COLOR As String = "LBL_SERIES_PV_LINE_COLOR"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS As String = "LBL_SAMPLING_MAX_TERMS"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS_TEXT1 As String = "LBL_SAMPLING_MAX_TERMS_TEXT1"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS_TEXT2 As String = "LBL_SAMPLING_MAX_TERMS_TEXT2"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS_TEXT3 As String = "LBL_SAMPLING_MAX_TERMS_TEXT3"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS_TEXT4 As String = "LBL_SAMPLING_MAX_TERMS_TEXT4"
    Public Const KEY_LBL_SAMPLING_MAX_TERMS_TEXT5 As String = "LBL_SAMPLING_MAX_TERMS_TEXT5"
    Public Const KEY_LBL_SERIES_PV_LINE_THICK As String = "LBL_SERIES_PV_LINE_THICK"
    Public Const KEY_LBL_SERIES_PV_LINE_THICK_UNIT As String = "LBL_SERIES_PV_LINE_THICK_UNIT"
    Public Const KEY_LBL_DISP_X_AXIS As String = "LBL_DISP_X_AXIS"
    Public Const KEY_LBL_FEED_CAB_GROUP As String = "LBL_FEED_CAB_GROUP"
    Public Const KEY_LBL_FEED_CAB_MESSAGE1 As String = "LBL_FEED_CAB_MESSAGE1"
    Public Const KEY_LBL_FEED_CAB_MESSAGE2 As String = "LBL_FEED_CAB_MESSAGE2"
    Public Const KEY_LBL_FEED_CAB_MESSAGE3 As String = "LBL_FEED_CAB_MESSAGE3"
    Public Const KEY_LBL_FEED_CAB_SUBMES1_1 As String = "LBL_FEED_CAB_SUBMES1_1"
    Public Const KEY_LBL_FEED_CAB_SUBMES1_2 As String = "LBL_FEED_CAB_SUBMES1_2"
    Public Const KEY_LBL_FEED_CAB_SUBMES2_1 As String = "LBL_FEED_CAB_SUBMES2_1"
    Public Const KEY_LBL_FEED_CAB_SUBMES2_2 As String = "LBL_FEED_CAB_SUBMES2_2"
    Public Const KEY_LBL_FEED_CAB_STATUS As String = "LBL_FEED_CAB_STATUS"
    Public Const KEY_LBL_FEED_CAB_RESULT As String = "LBL_FEED_CAB_RESULT"
    Public Const KEY_LBL_FEED_CAB_RESULT_P As String = "LBL_FEED_CAB_RESULT_P"
    Public Const KEY_LBL_FEED_CAB_RESULT_I As String = "LBL_FEED_CAB_RESULT_I"
    Public Const KEY_LBL_FEED_CAB_RESULT_D As String = "LBL_FEED_CAB_RESULT_D"
    Public Const KEY_LBL_FEED_CAB_SAVE As String = "LBL_FEED_CAB_SAVE"
    Public Const KEY_LBL_FEED_CAB_SAVE_DATETIME As String = "LBL_FEED_CAB_SAVE_DATETIME"
    Public Const KEY_LBL_FEED_CAB_SAVE_NAME As String = "LBL_FEED_CAB_SAVE_NAME"
    Public Const KEY_LBL_FEED_CAB_STATUS_RUN As String = "LBL_FEED_CAB_STATUS_RUN"
    Public Const KEY_LBL_FEED_CAB_STATUS_STOP As String = "LBL_FEED_CAB_STATUS_STOP"
    Public Const KEY_LBL_FEED_REV_GROUP As String = "LBL_FEED_REV_GROUP"
    Public Const KEY_LBL_FEED_REV_REVISION As String = "LBL_FEED_REV_REVISION"
    Public Const KEY_LBL_FEED_REV_MESSAGE1 As String = "LBL_FEED_REV_MESSAGE1"
    Public Const KEY_LBL_FEED_REV_MESSAGE2 As String = "LBL_FEED_REV_MESSAGE2"
    Public Const KEY_BTN_COM_START As String = "BTN_COM_START"
    Public Const KEY_BTN_COM_END As String = "BTN_COM_END"
    Public Const KEY_BTN_HISTORY As String = "BTN_HISTORY"
    Public Const KEY_BTN_SETTING As String = "BTN_SETTING"
    Public Const KEY_BTN_UPDATE As String = "BTN_UPDATE"
    Public Const KEY_BTN_CANCEL As String = "BTN_CANCEL"
    Public Const KEY_BTN_EXEC As String = "BTN_EXEC"
    Public Const KEY_BTN_FILE_READ As String = "BTN_FILE_READ"
    Public Const KEY_BTN_REDRAW As String = "BTN_REDRAW"
    Public Const KEY_BTN_RETURN As String = "BTN_RETURN"
    Public Const KEY_BTN_HELP As String = "BTN_HELP"
    Public Const KEY_BTN_SYSTEM_END As String = "BTN_SYSTEM_END"
    Public Const KEY_BTN_DIALOG As String = "BTN_DIALOG"
    Public Const KEY_BTN_INI_SETTING As String = "BTN_INI_SETTING"
    Public Const KEY_BTN_SAVE As String = "BTN_SAVE"
    Public Const KEY_BTN_CONNECT As String = "BTN_CONNECT"
    Public Const KEY_BTN_RELOAD As String = "BTN_RELOAD"
    Public Const KEY_BTN_RECHECK As String = "BTN_RECHECK"
    Public Const KEY_BTN_CSVSAVE As String = "BTN_CSVSAVE"
    Public Const KEY_BTN_CAL_START As String = "BTN_CAL_START"
    Public Const KEY_BTN_CAL_END As String = "BTN_CAL_END"
    Public Const KEY_BTN_RESTORE As String = "BTN_RESTORE"
    Public Const KEY_BTN_READ As String = "BTN_READ"
    Public Const KEY_BTN_WRITE As String = "BTN_WRITE"
    Public Const KEY_GRP_THERMOSTAT As String = "GRP_THERMOSTAT"
    Public Const KEY_GRP_DENSIMETER As String = "GRP_DENSIMETER"
    Public Const KEY_GRP_UNIT_NO As String = "GRP_UNIT_NO"
    Public Const KEY_GRP_COLOR As String = "GRP_COLOR"
    Public Const KEY_GRP_COMMON As String = "GRP_COMMON"
    Public Const KEY_GRP_GRAPH_GROUP_01 As String = "GRP_GRAPH_GROUP_01"
    Public Const KEY_GRP_GRAPH_GROUP_02 As String = "GRP_GRAPH_GROUP_02"
    Public Const KEY_RDO_ON As String = "RDO_ON"
    Public Const KEY_RDO_OFF As String = "RDO_OFF"
    Public Const KEY_RDO_AUTO_SCALE As String = "RDO_AUTO_SCALE"
    Public Const KEY_RDO_MANUAL_SCALE As String = "RDO_MANUAL_SCALE"
    Public Const KEY_RDO_DISP As String = "RDO_DISP"
    Public Const KEY_RDO_HIDE As String = "RDO_HIDE"
    Public Const KEY_CMB_SECOND As String = "CMB_SECOND"
    Public Const KEY_CMB_MIN As String = "CMB_MIN"
    Public Const KEY_CMB_HOUR As String = "CMB_HOUR"
    Public Const KEY_CMB_DAY As String = "CMB_DAY"
    Public Const KEY_CMB_2PT As String = "CMB_2PT"
    Public Const KEY_CMB_3PT As String = "CMB_3PT"
    Public Const KEY_CMB_4PT As String = "CMB_4PT"
    Public Const KEY_CMB_5PT As String = "CMB_5PT"
    Public Const KEY_CMB_DISP_X_AXIS_NOW As String = "CMB_DISP_X_AXIS_NOW"
    Public Const KEY_CMB_DISP_X_AXIS_TIME As String = "CMB_DISP_X_AXIS_TIME"
    Public Const KEY_DIALOG_FILEINPUT As String = "DIALOG_FILEINPUT"
    Public Const KEY_DIALOG_FILEPATH As String = "DIALOG_FILEPATH"
    Public Const KEY_CHK_AUTO_SCROLL As String = "CHK_AUTO_SCROLL"
    ''' <summary>
    ''' COM keys, one for each COM global from gPortName to gSilentInterval, in the same order.
    ''' </summary>
    Public Const KEY_PORTNAME As String = "PORTNAME"
    Public Const KEY_BAUDRATE As String = "BAUDRATE"
    Public Const KEY_PARITYBITS As String = "PARITYBITS"
    Public Const KEY_DATABITS As String = "DATABITS"
    Public Const KEY_STOPBITS As String = "STOPBITS"
    Public Const KEY_TIMEOUT As String = "TIMEOUT"
    Public Const KEY_RETRYCOUNT As String = "RETRYCOUNT"
    Public Const KEY_SILENTINTERVAL As String = "SILENTINTERVAL"
    ''' <summary>
    ''' Unit and maker keys, paired with gUnitThrmoStat1 to gUnitThrmoStat6, gUnitDensiMeter1 and 2,
    ''' gMakerDensiMeter1 and 2, gFeedBackUnit, gFeedBackModel and gComDebugFlg. Note the field
    ''' names spell Thrmo while the keys spell THERMO.
    ''' </summary>
    Public Const KEY_UNIT_THERMOSTAT1 As String = "UNIT_THERMOSTAT1"
    Public Const KEY_UNIT_THERMOSTAT2 As String = "UNIT_THERMOSTAT2"
    Public Const KEY_UNIT_THERMOSTAT3 As String = "UNIT_THERMOSTAT3"
    Public Const KEY_UNIT_THERMOSTAT4 As String = "UNIT_THERMOSTAT4"
    Public Const KEY_UNIT_THERMOSTAT5 As String = "UNIT_THERMOSTAT5"
    Public Const KEY_UNIT_THERMOSTAT6 As String = "UNIT_THERMOSTAT6"
    Public Const KEY_UNIT_DENSIMETER1 As String = "UNIT_DENSIMETER1"
    Public Const KEY_UNIT_DENSIMETER2 As String = "UNIT_DENSIMETER2"
    Public Const KEY_MAKER_DENSIMETER1 As String = "MAKER_DENSIMETER1"
    Public Const KEY_MAKER_DENSIMETER2 As String = "MAKER_DENSIMETER2"
    Public Const KEY_FEEDBACK_UNIT As String = "FEEDBACK_UNIT"
    Public Const KEY_FEEDBACK_MODEL As String = "FEEDBACK_MODEL"
    Public Const KEY_COM_DEBUG_FLG As String = "COM_DEBUG_FLG"
    ''' <summary>
    ''' Color keys, each paired with one color global, for example KEY_CHART_AREA_Y2_LINE_COLOR with
    ''' gChtAreaY2LiColor and KEY_SERIES_DENSI2_PV_LINE_COLOR with gSrsDen2PvLiColor.
    ''' </summary>
    Public Const KEY_CHART_BACK_COLOR As String = "CHART_BACK_COLOR"
    Public Const KEY_CHART_AREA_BACK_TOP_COLOR As String = "CHART_AREA_BACK_TOP_COLOR"
    Public Const KEY_CHART_AREA_BACK_UNDER_COLOR As String = "CHART_AREA_BACK_UNDER_COLOR"
    Public Const KEY_CHART_AREA_X_LINE_COLOR As String = "CHART_AREA_X_LINE_COLOR"
    Public Const KEY_CHART_AREA_Y_LINE_COLOR As String = "CHART_AREA_Y_LINE_COLOR"
    Public Const KEY_CHART_AREA_Y2_LINE_COLOR As String = "CHART_AREA_Y2_LINE_COLOR"
    Public Const KEY_SERIES_SV_LINE_COLOR As String = "SERIES_SV_LINE_COLOR"
    Public Const KEY_SERIES_PV_LINE_COLOR As String = "SERIES_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO1_SV_LINE_COLOR As String = "SERIES_THERMO1_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO1_PV_LINE_COLOR As String = "SERIES_THERMO1_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO2_SV_LINE_COLOR As String = "SERIES_THERMO2_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO2_PV_LINE_COLOR As String = "SERIES_THERMO2_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO3_SV_LINE_COLOR As String = "SERIES_THERMO3_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO3_PV_LINE_COLOR As String = "SERIES_THERMO3_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO4_SV_LINE_COLOR As String = "SERIES_THERMO4_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO4_PV_LINE_COLOR As String = "SERIES_THERMO4_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO5_SV_LINE_COLOR As String = "SERIES_THERMO5_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO5_PV_LINE_COLOR As String = "SERIES_THERMO5_PV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO6_SV_LINE_COLOR As String = "SERIES_THERMO6_SV_LINE_COLOR"
    Public Const KEY_SERIES_THERMO6_PV_LINE_COLOR As String = "SERIES_THERMO6_PV_LINE_COLOR"
    Public Const KEY_SERIES_DENSI1_SV_LINE_COLOR As String = "SERIES_DENSI1_SV_LINE_COLOR"
    Public Const KEY_SERIES_DENSI1_PV_LINE_COLOR As String = "SERIES_DENSI1_PV_LINE_COLOR"
    Public Const KEY_SERIES_DENSI2_SV_LINE_COLOR As String = "SERIES_DENSI2_SV_LINE_COLOR"
    Public Const KEY_SERIES_DENSI2_PV_LINE_COLOR As String = "SERIES_DENSI2_PV_LINE_COLOR"
    ''' <summary>
    ''' Thickness keys for the PV line of each of the eight series, paired with gSrsThr1PvLiThick to
    ''' gSrsDen2PvLiThick. No SV thickness keys exist.
    ''' </summary>
    Public Const KEY_SERIES_THERMO1_PV_LINE_THICK As String = "SERIES_THERMO1_PV_LINE_THICK"
    Public Const KEY_SERIES_THERMO2_PV_LINE_THICK As String = "SERIES_THERMO2_PV_LINE_THICK"
    Public Const KEY_SERIES_THERMO3_PV_LINE_THICK As String = "SERIES_THERMO3_PV_LINE_THICK"
    Public Const KEY_SERIES_THERMO4_PV_LINE_THICK As String = "SERIES_THERMO4_PV_LINE_THICK"
    Public Const KEY_SERIES_THERMO5_PV_LINE_THICK As String = "SERIES_THERMO5_PV_LINE_THICK"
    Public Const KEY_SERIES_THERMO6_PV_LINE_THICK As String = "SERIES_THERMO6_PV_LINE_THICK"
    Public Const KEY_SERIES_DENSI1_PV_LINE_THICK As String = "SERIES_DENSI1_PV_LINE_THICK"
    Public Const KEY_SERIES_DENSI2_PV_LINE_THICK As String = "SERIES_DENSI2_PV_LINE_THICK"
    ''' <summary>
    ''' FILE_PATH and FILE_HISTORY have no matching global in this module. The SAMPLING keys below
    ''' relate to the selection fields near the top of the module.
    ''' </summary>
    Public Const KEY_FILE_PATH As String = "FILE_PATH"
    Public Const KEY_FILE_HISTORY As String = "FILE_HISTORY"
    Public Const KEY_FILE_DETAIL_HEADER As String = "FILE_DETAIL_HEADER"
    Public Const KEY_FILE_SAMPLING_HEADER As String = "FILE_SAMPLING_HEADER"
    Public Const KEY_DATETIME_FORMAT As String = "DATETIME_FORMAT"
    Public Const KEY_DRAW_POINTX_COUNT_THERMO As String = "DRAW_POINTX_COUNT_THERMO"
    Public Const KEY_DRAW_POINTX_COUNT_DENSI As String = "DRAW_POINTX_COUNT_DENSI"
    Public Const KEY_DRAW_POINTX_COUNT_BOTH As String = "DRAW_POINTX_COUNT_BOTH"
    Public Const KEY_DRAW_POINTX_COUNT_LARGE As String = "DRAW_POINTX_COUNT_LARGE"
    Public Const KEY_DISPLAY_SETTING_X_AXIS As String = "DISPLAY_SETTING_X_AXIS"
    Public Const KEY_SAMPLING_PERIOD As String = "SAMPLING_PERIOD"
    Public Const KEY_SAMPLING_PERIOD_UNIT As String = "SAMPLING_PERIOD_UNIT"
    Public Const KEY_SAMPLING_TERMS As String = "SAMPLING_TERMS"
    Public Const KEY_SAMPLING_TERMS_UNIT As String = "SAMPLING_TERMS_UNIT"
    ''' <summary>
    ''' The five CAB_SAVE keys pair with the five arrays that follow.
    ''' </summary>
    Public Const KEY_CAB_SAVE_DATETIME As String = "CAB_SAVE_DATETIME"
    Public Const KEY_CAB_SAVE_NAME As String = "CAB_SAVE_NAME"
    Public Const KEY_CAB_SAVE_P As String = "CAB_SAVE_P"
    Public Const KEY_CAB_SAVE_I As String = "CAB_SAVE_I"
    Public Const KEY_CAB_SAVE_D As String = "CAB_SAVE_D"
    ''' <summary>
    ''' Each array is declared with upper bound 3, so it holds indexes 0 to 3. All five arrays share
    ''' that bound.
    ''' </summary>
    Public gstrCabSaveDatetime(3) As String
    Public gstrCabSaveName(3) As String
    Public gstrCabSaveP(3) As String
    Public gstrCabSaveI(3) As String
    Public gstrCabSaveD(3) As String
    '********************************************************
    ' IniÌ§²Ù‹Œªí²İÀ½Ýè‚ÌÊÊÞ°       
    '********************************************************
    Public Const KEY_ERRTTL_01 As String = "ERR_TITLE_01"
    Public Const KEY_ERRTTL_02 As String = "ERR_TITLE_02"
    Public Const KEY_ERRTTL_03 As String = "ERR_TITLE_03"
    Public Const KEY_ERRMSG_C01 As String = "ERR_MESSAGE_C01"
    Public Const KEY_ERRMSG_C02 As String = "ERR_MESSAGE_C02"
    Public Const KEY_ERRMSG_C03 As String = "ERR_MESSAGE_C03"
    Public Const KEY_ERRMSG_C04 As String = "ERR_MESSAGE_C04"
    Public Const KEY_ERRMSG_C05 As String = "ERR_MESSAGE_C05"
    Public Const KEY_ERRMSG_C06 As String = "ERR_MESSAGE_C06"
    Public Const KEY_ERRMSG_C07 As String = "ERR_MESSAGE_C07"
    Public Const KEY_ERRMSG_C08 As String = "ERR_MESSAGE_C08"
    Public Const KEY_ERRMSG_C09 As String = "ERR_MESSAGE_C09"
    Public Const KEY_ERRMSG_C10 As String = "ERR_MESSAGE_C10"
    Public Const KEY_ERRMSG_C11 As String = "ERR_MESSAGE_C11"
    Public Const KEY_ERRMSG_C12 As String = "ERR_MESSAGE_C12"
    Public Const KEY_ERRMSG_C99 As String = "ERR_MESSAGE_C99"
    Public Const KEY_ERRMSG_M01 As String = "ERR_MESSAGE_M01"
    Public Const KEY_ERRMSG_M02 As String = "ERR_MESSAGE_M02"
    Public Const KEY_ERRMSG_M03 As String = "ERR_MESSAGE_M03"
    Public Const KEY_ERRMSG_M04 As String = "ERR_MESSAGE_M04"
    Public Const KEY_ERRMSG_M05 As String = "ERR_MESSAGE_M05"
    Public Const KEY_ERRMSG_M06 As String = "ERR_MESSAGE_M06"
    Public Const KEY_ERRMSG_M07 As String = "ERR_MESSAGE_M07"
    Public Const KEY_ERRMSG_M08 As String = "ERR_MESSAGE_M08"
    Public Const KEY_ERRMSG_M09 As String = "ERR_MESSAGE_M09"
    Public Const KEY_ERRMSG_M10 As String = "ERR_MESSAGE_M10"
    Public Const KEY_ERRMSG_M11 As String = "ERR_MESSAGE_M11"
    Public Const KEY_ERRMSG_M12 As String = "ERR_MESSAGE_M12"
    Public Const KEY_ERRMSG_M13 As String = "ERR_MESSAGE_M13"
    Public Const KEY_ERRMSG_M14 As String = "ERR_MESSAGE_M14"
    Public Const KEY_ERRMSG_M15 As String = "ERR_MESSAGE_M15"
    Public Const KEY_ERRMSG_H01 As String = "ERR_MESSAGE_H01"
    Public Const KEY_ERRMSG_H02 As String = "ERR_MESSAGE_H02"
    Public Const KEY_ERRMSG_H03 As String = "ERR_MESSAGE_H03"
    Public Const KEY_ERRMSG_H04 As String = "ERR_MESSAGE_H04"
    Public Const KEY_ERRMSG_H05 As String = "ERR_MESSAGE_H05"
    Public Const KEY_ERRMSG_I01 As String = "ERR_MESSAGE_I01"
    Public Const KEY_ERRMSG_I02 As String = "ERR_MESSAGE_I02"
    Public Const KEY_ERRMSG_I03 As String = "ERR_MESSAGE_I03"
    Public Const KEY_ERRMSG_I04 As String = "ERR_MESSAGE_I04"
    ''' <summary>
    ''' Confirmation and general message keys, paired with gCnfTtl01, gCnfMesM01 to gCnfMesM08,
    ''' gMsgTtl01 and gMessageM01.
    ''' </summary>
    Public Const KEY_CNFTTL_01 As String = "CNF_TITLE_01"
    Public Const KEY_CNFMSG_M01 As String = "CNF_MESSAGE_M01"
    Public Const KEY_CNFMSG_M02 As String = "CNF_MESSAGE_M02"
    Public Const KEY_CNFMSG_M03 As String = "CNF_MESSAGE_M03"
    Public Const KEY_CNFMSG_M04 As String = "CNF_MESSAGE_M04"
    Public Const KEY_CNFMSG_M05 As String = "CNF_MESSAGE_M05"
    Public Const KEY_CNFMSG_M06 As String = "CNF_MESSAGE_M06"
    Public Const KEY_CNFMSG_M07 As String = "CNF_MESSAGE_M07"
    Public Const KEY_CNFMSG_M08 As String = "CNF_MESSAGE_M08"
    Public Const KEY_MSGTTL_01 As String = "MSG_TITLE_01"
    Public Const KEY_MESSAGE_M01 As String = "MESSAGE_M01"

    '////////////////////////////////////////////////
    '// INI⁄²Ù‚Ö‚Ì‘‚«İÒŠ¨‚³¹Ù¥²İÎß°²    
    '////////////////////////////////////////////////
    Public Declare Auto Function WritePrivateProfileString Lib "kernel32" Alias _
      "WritePrivateProfileString" (ByVal lpAppName As String, _
      ByVal lpKeyName As String, _
      ByVal lpString As String, _
      ByVal lpFileName As String) As Integer

    '////////////////////////////////////////////////
    '// INI⁄²Ù‚Ö‚Ì“Ç‚İÒŠ¨‚³¹Ù¥²İÎß°²
    '////////////////////////////////////////////////
    Public Declare Auto Function GetPrivateProfileString Lib "kernel32" Alias _
          "GetPrivateProfileString" (ByVal lpApplicationName As String, _
          ByVal lpKeyName As String, _
          ByVal lpDefault As String, _
          ByVal lpReturnedString As String, _
          ByVal nSize As Integer, _
          ByVal lpFileName As String) As Integer

    '////////////////////////////////////////////////
    '// INI⁄²Ù‚Ö‚Ì“Ç‚İÒŠ¨‚³¹Ù¥²İÎß°²
    '////////////////////////////////////////////////
    Public Declare Auto Function GetPrivateProfileInt Lib "kernel32" Alias _
                        "GetPrivateProfileInt" (ByVal lpAppName As String, _
                        ByVal lpKeyName As String, ByVal nDefault As Integer, _
                        ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Stays empty until GetIniFilePath assigns it. GetIniString, GetIniInt, PutIniString and
    ''' PutIniInt all pass this value as the file name.
    ''' </summary>
    Private IniFilePath As String = "" ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½

    ''' <summary>
    ''' A single module-level instance, so successive debug reads in GetPv and GetSv continue one
    ''' random sequence instead of reseeding on every call.
    ''' </summary>
    Private objRdm As New Random()

    '////////////////////////////////////////////////
    ' RŽ@\Fcontrol.ini @ŽÀs‚³‚ê‚éÌ§²ÙÌßÛ°ÄÊß½
    '////////////////////////////////////////////////
    Public Function GetIniFilePath() As String

        ' ExecutablePath includes the file name, so the slice below keeps everything up to the
        ' last separator, which is the folder of the running program.
        Dim exefilepath As String = System.Windows.Forms.Application.ExecutablePath

        ' For example, an executable at ...\Tool\app.exe gives ...\Tool\INI\BRIDAZA.ini. The
        ' result is stored in IniFilePath, which every Get/Put helper reads, so this must run
        ' before any of them.
        IniFilePath = exefilepath.Substring(0, exefilepath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\INI\BRIDAZA.ini"

        ' The path is also returned, so a caller can show it or check that the file exists. The
        ' helpers themselves read only the stored field.
        Return IniFilePath

    End Function

    '///////////////////////////////////////////////////
    '// ï¾¯¸ÃÝ²½¼Þ°Ù‚Öİ¼³İq‚a\‚l 
    '//              ˆø@”
    '//      section  : Section(ÌŸ½À°)        INI‚Ì[   ]‚ÌÈ¸Ş³ÈÀÌÓÄÞÝÄ      @
    '//      key      : key(¯°)       Section:‚ÌÓÄÞÝÄ@
    '//
    '///////////////////////////////////////////////////
    Public Function GetIniString(ByVal section As String, _
                                 ByVal key As String, _
                                 ByVal defaults As String _
                                 ) As String
        ' The buffer must already hold characters before the call, because the API writes the
        ' value into it in place.
        Dim lpReturnString As String        ' “Ç‚İÒŠ¨‚³¹Ù¯ÌÞ°
        Dim lpFileName As String            ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½

        ' 255 spaces give the API room for values up to 254 characters plus the terminating null.
        ' Longer values come back cut short.
        lpReturnString = Space(255)
        ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½
        lpFileName = IniFilePath
        ' If the section or key is missing, the API copies defaults into the buffer instead, so
        ' the caller's default comes back as the result.
        GetPrivateProfileString(section, key, defaults, lpReturnString, Len(lpReturnString), lpFileName)
        ' The API puts a null character after the value, and the text before that null is
        ' returned. For example, a buffer of "COM3", then a null, then spaces yields "COM3".
        GetIniString = Left(lpReturnString, InStr(lpReturnString, vbNullChar) - 1)

    End Function

    '///////////////////////////////////////////////////
    '// ï¾¯¸ÃÝ²½¼Þ°Ù‚Öévİ¼³İq‚r@
    '//              ˆø@”
    '//      section  : Section(ÌŸ½À°)        INI‚Ì[   ]‚ÌÈ¸Ş³ÈÀÌÓÄÞÝÄ      @
    '//      key      : key(¯°)       Section:‚ÌÓÄÞÝÄ
    '///////////////////////////////////////////////////
    Public Function GetIniInt(ByVal section As String, _
                              ByVal key As String, _
                              ByVal defaults As Integer _
                              ) As Integer
        Dim lpFileName As String            ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½

        lpFileName = IniFilePath
        ' GetPrivateProfileInt parses the stored text itself and returns defaults when the key or
        ' section is missing. For example, GetIniInt(SECTION_COM_INFO, KEY_BAUDRATE, 9600) gives
        ' 9600 when BAUDRATE is absent.
        GetIniInt = GetPrivateProfileInt(section, key, defaults, lpFileName)

    End Function

    '///////////////////////////////////////////////////
    '// ï¾¯¸ÃÝ²½¼Þ°Ù‚Öévİ¼³İq‚s@
    '//              ˆø@”
    '//      section  : Section(ÌŸ½À°)                @
    '//      key      : key(¯°)                       @
    '//      param    : ‘‚«ßÝvÄÚ°“\•¶Žš—ñ
    '///////////////////////////////////////////////////
    Public Sub PutIniString(ByVal section As String, _
                            ByVal key As String, _
                            ByVal param As String _
                            )

        Dim lpFileName As String        ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½

        lpFileName = IniFilePath
        ' The API creates the section and key if they are missing and replaces the value if the
        ' key exists, so one call covers both adding and updating.
        WritePrivateProfileString(section, key, param, lpFileName)

    End Sub

    '///////////////////////////////////////////////////
    '// ï¾¯¸ÃÝ²½¼Þ°Ù‚Öévİ¼³İq‚s@
    '//              ˆø@”
    '//      section  : Section(ÌŸ½À°)                @
    '//      key      : key(¯°)                       @
    '//      param    : İ’è’li®Œ^j
    '///////////////////////////////////////////////////
    Public Sub PutIniInt(ByVal section As String, _
                         ByVal key As String, _
                         ByVal param As Integer _
                         )

        Dim lpFileName As String        ' Ò¯¸ÃÝ²½¼Þ°ÙÊß½
        Dim lpString As String          ' •¶Žš—ñ‰»‚µ‚½’l

        lpFileName = IniFilePath
        ' The number is stored as text, for example 9600 becomes "9600". GetIniInt can then read
        ' it back as an integer.
        lpString = CStr(param)
        WritePrivateProfileString(section, key, lpString, lpFileName)

    End Sub
#End Region

    ''' <summary>
    ''' These numbers are the maker settings read into gMakerDensiMeter1/2. The unit wrappers
    ''' test for OMRON.
    ''' </summary>
    Public Enum MAKER
        ''' <summary>
        ''' Any maker field value other than 1, including this 0, leaves densimeter requests
        ''' unchanged in the device wrappers.
        ''' </summary>
        YAMATAKE = 0
        OMRON = 1
    End Enum

    ''' <summary>
    ''' Returns the first chart area's Y axis, or Y2 axis when Y2flg is True, to automatic scaling
    ''' and greys out both range text boxes. The minvalue and maxvalue parameters are not read.
    ''' </summary>
    Public Sub ScaleReset(ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
                     ByVal txtmin As System.Windows.Forms.TextBox, _
                     ByVal minvalue As String, _
                     ByVal txtmax As System.Windows.Forms.TextBox, _
                     ByVal maxvalue As String, _
                     Optional ByVal Y2flg As Boolean = False)

        ' Only ChartAreas(0) is touched. A chart with no area skips the axis step but still has
        ' its text boxes disabled.
        If Not cht.ChartAreas.Count = 0 Then
            If Y2flg = False Then
                ' Y1軸はNaNを設定する
                cht.ChartAreas(0).AxisY.Minimum = Double.NaN
                cht.ChartAreas(0).AxisY.Maximum = Double.NaN
            Else
                ' Y2軸はNaNを設定する
                cht.ChartAreas(0).AxisY2.Minimum = Double.NaN
                cht.ChartAreas(0).AxisY2.Maximum = Double.NaN
            End If
            ' スケール設定項目の非活性化
            txtmin.Enabled = False
            txtmax.Enabled = False
        Else
            ' スケール設定項目の非活性化
            txtmin.Enabled = False
            txtmax.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the text-box range to the first chart area's Y or Y2 axis. Each side falls back to
    ''' its default string when the entry does not parse, is out of range, or leaves min not below
    ''' max, and then writes the final values back into the boxes. minvalue and maxvalue must each
    ''' be empty or text that Double.Parse accepts.
    ''' </summary>
    Public Sub ScaleChange(ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
                 ByVal txtmin As System.Windows.Forms.TextBox, _
                 ByVal minvalue As String, _
                 ByVal txtmax As System.Windows.Forms.TextBox, _
                 ByVal maxvalue As String, _
                 Optional ByVal Y2flg As Boolean = False)

        ' Both start at 0, and a failed TryParse also leaves 0. With an empty default, an
        ' unreadable entry therefore ends up as 0.
        Dim tmpmin As Double = 0
        Dim tmpmax As Double = 0
        ' A chart with no area leaves both the axis and the text boxes untouched.
        If Not cht.ChartAreas.Count = 0 Then
            ' MinMax軸の範囲設定項目のテキストボックスからデータを取得する
            If Double.TryParse(txtmin.Text.Trim(), tmpmin) Then
                ' Y1 uses the thermostat range -999.9 to 999.9 and Y2 the densimeter range 0
                ' to 100. An entry outside the range is replaced by the default, if one is given
                ' (an empty default leaves the entry as it is). For example, "1200" on Y1 with
                ' default "0" becomes 0, and "-5" on Y2 with default "0" becomes 0.
                If Y2flg = False Then
                    ' Thermostat ･･･手入力されるため、不正値の入力を許可しない
                    If tmpmin < -999.9 Then
                        ' Each bound is checked on its own, so a value that fails the lower check
                        ' and takes its default still faces the upper check. A default is itself
                        ' never range-checked.
                        If Not minvalue.Equals("") Then tmpmin = Double.Parse(minvalue.ToString()) ' 初期値を代入
                    End If
                    If 999.9 < tmpmin Then
                        If Not minvalue.Equals("") Then tmpmin = Double.Parse(minvalue.ToString()) ' 初期値を代入
                    End If
                Else
                    ' Densimeter ･･･不正値の入力を許可しない
                    If tmpmin < 0 Then
                        If Not minvalue.Equals("") Then tmpmin = Double.Parse(minvalue.ToString()) ' 初期値を代入
                    End If
                    If 100 < tmpmin Then
                        If Not minvalue.Equals("") Then tmpmin = Double.Parse(minvalue.ToString()) ' 初期値を代入
                    End If
                End If
            Else
                ' 範囲設定項目のテキストボックスからデータを取得できない場合、初期値をセットする
                If Not minvalue.Equals("") Then
                    ' For example, txtmin "abc" with minvalue "0" gives tmpmin 0. With an empty
                    ' minvalue it stays 0 from the failed parse.
                    tmpmin = Double.Parse(minvalue.ToString())        ' 初期値を代入
                End If
            End If
            ' The max side repeats the min side's rules using maxvalue.
            If Double.TryParse(txtmax.Text.Trim(), tmpmax) Then
                If Y2flg = False Then
                    ' Thermostat ･･･手入力されるため、不正値の入力を許可しない
                    If tmpmax < -999.9 Then
                        If Not maxvalue.Equals("") Then tmpmax = Double.Parse(maxvalue.ToString()) ' 初期値を代入
                    End If
                    If 999.9 < tmpmax Then
                        If Not maxvalue.Equals("") Then tmpmax = Double.Parse(maxvalue.ToString()) ' 初期値を代入
                    End If
                Else
                    ' Densimeter ･･･不正値の入力を許可しない
                    If tmpmax < 0 Then
                        If Not maxvalue.Equals("") Then tmpmax = Double.Parse(maxvalue.ToString()) ' 初期値を代入
                    End If
                    If 100 < tmpmax Then
                        If Not maxvalue.Equals("") Then tmpmax = Double.Parse(maxvalue.ToString()) ' 初期値を代入
                    End If
                End If
            Else
                ' 範囲設定項目のテキストボックスからデータを取得できない場合、初期値をセットする
                If Not maxvalue.Equals("") Then
                    tmpmax = Double.Parse(maxvalue.ToString())        ' 初期値を代入
                End If
            End If
            ' max>minチェック
            ' エラーの場合,MaxMin軸の範囲設定項目にデフォルト設定をする
            If tmpmin >= tmpmax Then
                ' For example, on Y1 with txtmin "80", txtmax "20" and defaults "0" and "100",
                ' both entries pass the range check. Because 80 >= 20, both sides reset to 0 and
                ' 100. A side whose default is empty keeps its entry.
                If Not minvalue.Equals("") Then
                    tmpmin = Double.Parse(minvalue.ToString())        ' 初期値を代入
                End If
                If Not maxvalue.Equals("") Then
                    tmpmax = Double.Parse(maxvalue.ToString())        ' 初期値を代入
                End If
            End If
            ' スケール範囲設定
            If Y2flg = False Then
                ' The axis limit is written only when that side's default is non-empty. Otherwise
                ' the axis keeps its previous limit, such as NaN from ScaleReset, while the box
                ' below is still rewritten.
                If Not minvalue.Equals("") Then
                    cht.ChartAreas(0).AxisY.Minimum = tmpmin          ' MinをY1軸に設定
                End If
                If Not maxvalue.Equals("") Then
                    cht.ChartAreas(0).AxisY.Maximum = tmpmax          ' MaxをY1軸に設定
                End If
            Else
                If Not minvalue.Equals("") Then
                    cht.ChartAreas(0).AxisY2.Minimum = tmpmin         ' MinをY2軸に設定
                End If
                If Not maxvalue.Equals("") Then
                    cht.ChartAreas(0).AxisY2.Maximum = tmpmax         ' MaxをY2軸に設定
                End If
            End If

            ' NaN fails every comparison above, so a NaN value passes the checks unchanged and is
            ' shown here as an empty box. Other values are written with Double.ToString, for
            ' example 12.5 as "12.5".
            txtmin.Text = CStr(IIf(Double.IsNaN(tmpmin), "", tmpmin.ToString()))
            txtmax.Text = CStr(IIf(Double.IsNaN(tmpmax), "", tmpmax.ToString()))
        End If

    End Sub

    ''' <summary>
    ''' Empties every chart collection before anything else, so charts can be rebuilt by calling
    ''' this followed by AddChartArea, AddSeries and the other Add helpers. It then sets the back
    ''' color from gChtBkColor and the chart's name.
    ''' </summary>
    Public Sub InitChart( _
      ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
      ByVal name As String)
        'Charting 関連クラスの初期化
        Dim cc As New ColorConverter
        ' Clearing first means a rebuilt chart never keeps an old area or series. AddChartArea
        ' must run before any helper that reads ChartAreas(0).
        With cht
            'ChartArea があれば削除
            If .ChartAreas.Count > 0 Then .ChartAreas.Clear()
            ' Series があれば削除
            If .Series.Count > 0 Then .Series.Clear()
            ' Title があれば削除
            If .Titles.Count > 0 Then .Titles.Clear()
            ' Legend があれば削除
            If .Legends.Count > 0 Then .Legends.Clear()
            ' Annotation があれば削除
            If .Annotations.Count > 0 Then .Annotations.Clear()

            ' Chart 本体
            .BackColor = cc.ConvertFromString(gChtBkColor)
            ' The name comes from the caller and plays no part in how the chart draws.
            .Name = name
        End With

    End Sub

    ' ChartAreaの追加
    Public Sub AddChartArea( _
      ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
      ByVal chtarea As System.Windows.Forms.DataVisualization.Charting.ChartArea, _
      ByVal chtareaname As String, _
      Optional ByVal width As Integer = 100, _
      Optional ByVal Y2Flg As Boolean = False, _
      Optional ByVal fontsmall As Boolean = False, _
      Optional ByVal margin As Boolean = False _
    )

        ' Configures the caller's ChartArea object and then adds it to the chart. The area's name
        ' must not clash with any area already in the chart, and the width parameter is not read.
        Dim cc As New ColorConverter

        With chtarea
            ' ChartAreaの名前を設定
            .Name = chtareaname
            ' バックグラディエーションの設定
            .BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            ' Together with the TopBottom gradient above, the area shades from gChtAreaBkTColor at
            ' the top to gChtAreaBkUColor at the bottom.
            .BackColor = cc.ConvertFromString(gChtAreaBkTColor)
            .BackSecondaryColor = cc.ConvertFromString(gChtAreaBkUColor)
            ' X-Axis の設定
            .AxisX.IsMarginVisible = margin           ' X軸の値とグラフの間隔を設定
            ' An interval of 1 puts a label and a dashed grid line at every X unit, so the X
            ' values are expected to be consecutive positions.
            .AxisX.Interval = 1
            .AxisX.MajorGrid.Interval = 1
            .AxisX.MajorGrid.LineColor = cc.ConvertFromString(gChtAreaXLiColor)
            .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            .AxisX.LabelStyle.ForeColor = Color.Black
            If fontsmall = True Then
                ' Only when fontsmall is True may crowded X labels shrink; otherwise the library's
                ' default fitting applies.
                .AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            End If

            ' Y-Axis の設定
            .AxisY.IsLabelAutoFit = False                          'スケールの自動変更を止める    
            ' Without a forced zero the Y range can follow the data. For example, values between
            ' 20 and 40 need not be drawn against an axis starting at 0.
            .AxisY.IsStartedFromZero = False
            .AxisY.MajorGrid.LineColor = cc.ConvertFromString(gChtAreaYLiColor)
            .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash

            ' Y2-Axis の設定
            If (Y2Flg = True) Then
                .AxisY2.IsLabelAutoFit = False                      'スケールの自動変更を止める
                .AxisY2.IsStartedFromZero = False
                ' The Y2 axis is shown only when requested. A series added with Y2Flg True in
                ' AddSeries needs an area built this way to draw against a visible secondary axis.
                .AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.True
                .AxisY2.MajorGrid.LineColor = cc.ConvertFromString(gChtAreaY2LiColor)
                .AxisY2.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
            End If
        End With
        ' The area is added last, after all of its settings are in place.
        cht.ChartAreas.Add(chtarea)

    End Sub

    ''' <summary>
    ''' Configures the caller's Series object and adds it to the chart. seriespoints is used as the
    ''' line width, 2 by default, and seriescolor must be text ColorConverter accepts.
    ''' </summary>
    Public Sub AddSeries(ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
                         ByVal series As System.Windows.Forms.DataVisualization.Charting.Series, _
                         ByVal seriesname As String, _
                         ByVal seriescolor As String, _
                         Optional ByVal Y2Flg As Boolean = False, _
                         Optional ByVal FastLine As Boolean = True, _
                         Optional ByVal seriespoints As Integer = 2 _
                        )


        Dim cc As New ColorConverter

        With series
            ' Series の名前を設定
            .Name = seriesname

            ' ChartTypeの設定
            If (FastLine = True) Then
                ' FastLine, the default, draws quicker but with fewer styling options. Passing
                ' False gives an ordinary Line series.
                .ChartType = DataVisualization.Charting.SeriesChartType.FastLine
            Else
                .ChartType = DataVisualization.Charting.SeriesChartType.Line
            End If

            .Color = cc.ConvertFromString(seriescolor)
            ' BorderWidth is the thickness of the drawn line, so for example 3 gives a three-pixel
            ' line.
            .BorderWidth = seriespoints
            .BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Solid

            ' Y2軸の指定
            If Y2Flg = True Then
                ' Plotting against the secondary axis lets a series with a different value range,
                ' such as a densimeter's, share the chart with thermostat series.
                .YAxisType = DataVisualization.Charting.AxisType.Secondary
            End If
        End With
        ' Series names must be unique within a chart, because AddCalloutAnnotation and other code
        ' reach a series through its points or name.
        cht.Series.Add(series)
    End Sub

    ' Legend の追加
    Public Sub AddLegends( _
      ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
      ByVal legends As System.Windows.Forms.DataVisualization.Charting.Legend _
      )
        ' Places a transparent, centred legend across the top of the chart in table layout with no
        ' extra column spacing, then adds it.
        With legends
            .Alignment = StringAlignment.Center
            .Docking = DataVisualization.Charting.Docking.Top
            .LegendStyle = DataVisualization.Charting.LegendStyle.Table
            .ItemColumnSpacing = 0
            .BackColor = Color.Transparent
        End With

        cht.Legends.Add(legends)

    End Sub

    ' ChartのX軸ズーム機能の設定
    Public Sub AddAxisView( _
        ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
        Optional ByVal size As Integer = 10 _
         )
        ' Lets the user zoom the X axis, starting at position 0 and showing size X units at once.
        ' For example, size 10 shows positions 0 to 10 until the user scrolls.
        Dim xview As New System.Windows.Forms.DataVisualization.Charting.AxisScaleView()
        'Viewの設定
        With xview
            .SmallScrollSize = 1
            .Position = 0
            ' With AxisX.Interval 1 from AddChartArea, Size counts X positions, so the view width
            ' matches the number of labelled points.
            .Size = size
            .Zoomable = True
        End With
        ' ChartArea へのズーム設定の反映
        cht.ChartAreas(0).AxisX.ScaleView = xview

    End Sub

    ' ChartのX軸下部スクロールバーの設定
    Public Sub AddAxisBar( _
        ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart _
         )
        ' Builds the X-axis scroll bar for ChartAreas(0), so it must run after AddChartArea, and
        ' pairs naturally with AddAxisView.
        Dim xscroll As New System.Windows.Forms.DataVisualization.Charting.AxisScrollBar()
        'ScrollBarの設定
        With xscroll
            ' The system scroll-bar width is clamped to the range 5 to 20. For example, 17 stays
            ' 17, 25 becomes 20 and 3 becomes 5.
            If (System.Windows.Forms.SystemInformation.VerticalScrollBarWidth > 20) Then
                .Size = 20
            Else
                If (System.Windows.Forms.SystemInformation.VerticalScrollBarWidth < 5) Then
                    .Size = 5
                Else
                    .Size = System.Windows.Forms.SystemInformation.VerticalScrollBarWidth
                End If
            End If

            ' IsPositionedInside draws the bar inside the plot area, so enabling it does not
            ' shrink the chart.
            .ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
            .IsPositionedInside = True
            .BackColor = Color.White
            .ButtonColor = Color.Silver
            .LineColor = Color.Black
        End With
        ' ChartArea へのスクロールバー設定の反映
        cht.ChartAreas(0).AxisX.ScrollBar = xscroll

    End Sub

    ' CalloutAnnotation の追加
    Public Sub AddCalloutAnnotation( _
        ByVal cht As System.Windows.Forms.DataVisualization.Charting.Chart, _
        ByVal ca As System.Windows.Forms.DataVisualization.Charting.CalloutAnnotation, _
        ByVal name As String, _
        ByVal anchordatapoint As System.Windows.Forms.DataVisualization.Charting.DataPointCollection, _
        ByVal index As Integer, _
        ByVal calloutcolor As String, _
        ByVal dispunit As Integer _
        )

        ' Adds a callout anchored to one point of a series. index must be a valid position in
        ' anchordatapoint, because Item(index) is read directly.
        Dim cc As New ColorConverter

        ' バルーンコールアウトの設定
        With ca
            .Name = name
            ' #VALY is a charting keyword that is replaced by the anchored point's Y value. For
            ' example, a point at 25.3 with dispunit 1 shows 25.3 followed by gLblUnitThermoStat;
            ' any dispunit other than 1 or 2 shows the value alone.
            If dispunit = 1 Then
                .Text = "#VALY" & gLblUnitThermoStat
            ElseIf dispunit = 2 Then
                .Text = "#VALY" & gLblUnitDensiMeter
            Else
                .Text = "#VALY"
            End If
            ' With AnchorX and AnchorY set to NaN, the callout's position comes only from
            ' AnchorDataPoint, so it follows that point.
            .AnchorX = Double.NaN
            .AnchorY = Double.NaN
            .CalloutStyle = DataVisualization.Charting.CalloutStyle.Borderline
            .AnchorDataPoint = anchordatapoint.Item(index)
            ' バルーン本体(Text)の座標はアンカーとの相対座標である
            .AnchorOffsetX = 0
            .AnchorOffsetY = 0
            ' Anchor moving, moving and selecting are all allowed, so the user can drag the
            ' callout and its anchor.
            .AllowAnchorMoving = True
            .AllowMoving = True
            .AllowSelecting = True
            .CalloutAnchorCap = DataVisualization.Charting.LineAnchorCapStyle.Diamond
            ' Clipping uses ChartAreas(0)'s name, so the chart needs at least one area before this
            ' call.
            .ClipToChartArea = cht.ChartAreas(0).Name

            .BackColor = cc.ConvertFromString(calloutcolor)
        End With

        'Charting Object Collctionに追加
        cht.Annotations.Add(ca)

    End Sub

    'Comm ©ÀÏ²@
    Public Sub SettingComm()
        ' Copies the COM globals onto TkhMain one by one. It runs even in debug mode, so TkhMain
        ' must already exist whenever this is called.
        TkhMain.PortName = gPortName
        TkhMain.BaudRate = gBaudRate
        TkhMain.ParityBits = gParityBits
        TkhMain.DataBits = gDataBits
        TkhMain.StopBits = gStopBits
        TkhMain.TimeOut = gTimeOut
        TkhMain.RetryCount = gRetryCount
        TkhMain.SilentInterval = gSilentInterval
    End Sub

    'Comm ÆÀ²Ú°À°§²İ
    Public Sub OpenUnit()
        'debugI—¹—p
        If gComDebugFlg = True Then Exit Sub
        ' OpenUnit and CloseUnit share one pattern: call TkhMain, turn any non-NONE result into an
        ' exception, print its message to the console, then rethrow so the caller still has to
        ' handle it.
        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            ret = TkhMain.Open()

            ' NONE means success. A SYSTEM error uses the library's own description.
            ' Every other failure is translated by GetCommErrMessage from TkhMain.ErrType and
            ' ErrCode, not from ret.
            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If
        Catch ex As Exception
            ' The message is printed before rethrowing, so even a failure that a caller swallows
            ' leaves a trace on the console.
            Console.WriteLine(ex.Message)
            Throw ex
        End Try
    End Sub


    'Comm ÆÀ²Ú°À°«¯Ä
    Public Sub CloseUnit()
        'debugI—¹—p
        If gComDebugFlg = True Then Exit Sub
        ' In debug mode nothing is closed, matching OpenUnit, which opens nothing.
        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            ' The result is checked exactly as in OpenUnit, including the SYSTEM case that uses
            ' ErrDescription.
            ret = TkhMain.Close()

            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Reads a value for one unit into the ByRef Value. On failure it throws instead of returning a
    ''' code.
    ''' </summary>
    Public Sub GetPv(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer, ByRef Value As Double)

        'debugI—¹—p
        If gComDebugFlg = True Then
            ' Random.Next(20, 40) excludes its upper bound, so debug readings are whole numbers
            ' from 20 to 39, for example 27, stored as Double.
            Value = objRdm.Next(20, 40)
            Exit Sub
        End If

        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            Dim tmpUnitType As GARVETIA.clsCom.UnitType = UnitType

            ' If the unit number matches a densimeter slot whose maker setting is MAKER.OMRON,
            ' the request is sent as a Thermostat unit instead of a Densimeter.
            ' Only the unit number is compared, so a match on either slot is enough. A
            ' densimeter with any other maker value keeps its type. The same mapping appears
            ' in GetSv, SetSv, ProtectOn and ProtectOff, and all five must be changed
            ' together.
            If UnitType = GARVETIA.clsCom.UnitType.DENSIMETER Then
                If (UnitNo = gUnitDensiMeter1 AndAlso gMakerDensiMeter1 = MAKER.OMRON) OrElse _
                 (UnitNo = gUnitDensiMeter2 AndAlso gMakerDensiMeter2 = MAKER.OMRON) Then
                    tmpUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT
                End If
            End If

            ' tmpUnitType carries the possibly remapped type, while UnitNo is always passed
            ' unchanged.
            ret = TkhMain.GetPv(tmpUnitType, UnitNo, Value)

            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as GetPv, including the debug range of 20 to 39 and the densimeter remap, but
    ''' calls TkhMain.GetSv.
    ''' </summary>
    Public Sub GetSv(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer, ByRef Value As Double)
        'debugI—¹—p
        If gComDebugFlg = True Then
            Value = objRdm.Next(20, 40)
            Exit Sub
        End If
        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            Dim tmpUnitType As GARVETIA.clsCom.UnitType = UnitType

            ' Same remap rule as the one described in GetPv.
            If UnitType = GARVETIA.clsCom.UnitType.DENSIMETER Then
                If (UnitNo = gUnitDensiMeter1 AndAlso gMakerDensiMeter1 = MAKER.OMRON) OrElse _
                 (UnitNo = gUnitDensiMeter2 AndAlso gMakerDensiMeter2 = MAKER.OMRON) Then
                    tmpUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT
                End If
            End If

            ret = TkhMain.GetSv(tmpUnitType, UnitNo, Value)
            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Sends Value to one unit. In debug mode it returns without sending anything, so nothing is
    ''' changed.
    ''' </summary>
    Public Sub SetSv(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer, ByVal Value As Double)
        'debugI—¹—p
        If gComDebugFlg = True Then Exit Sub
        Dim ret As GARVETIA.clsCom.ErrorType

        Try
            Dim tmpUnitType As GARVETIA.clsCom.UnitType = UnitType

            If UnitType = GARVETIA.clsCom.UnitType.DENSIMETER Then
                If (UnitNo = gUnitDensiMeter1 AndAlso gMakerDensiMeter1 = MAKER.OMRON) OrElse _
                 (UnitNo = gUnitDensiMeter2 AndAlso gMakerDensiMeter2 = MAKER.OMRON) Then
                    tmpUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT
                End If
            End If

            ' As in the other wrappers, a failure here becomes an exception rather than a return
            ' value.
            ret = TkhMain.SetSv(tmpUnitType, UnitNo, Value)

            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try


    End Sub


    ''' <summary>
    ''' Like SetSv but without a value. It takes only the unit type, remapped the same way, and the
    ''' unit number.
    ''' </summary>
    Public Sub ProtectOn(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer)
        'debugI—¹—p
        If gComDebugFlg = True Then Exit Sub

        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            Dim tmpUnitType As GARVETIA.clsCom.UnitType = UnitType

            If UnitType = GARVETIA.clsCom.UnitType.DENSIMETER Then
                If (UnitNo = gUnitDensiMeter1 AndAlso gMakerDensiMeter1 = MAKER.OMRON) OrElse _
                 (UnitNo = gUnitDensiMeter2 AndAlso gMakerDensiMeter2 = MAKER.OMRON) Then
                    tmpUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT
                End If
            End If

            ' Uses the same result check and rethrow as every other device wrapper.
            ret = TkhMain.ProtectOn(tmpUnitType, UnitNo)

            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Mirror of ProtectOn that calls TkhMain.ProtectOff, with the same debug skip, remap and error
    ''' handling.
    ''' </summary>
    Public Sub ProtectOff(ByVal UnitType As GARVETIA.clsCom.UnitType, ByVal UnitNo As Integer)
        'debugI—¹—p
        If gComDebugFlg = True Then Exit Sub
        Dim ret As GARVETIA.clsCom.ErrorType
        Try
            Dim tmpUnitType As GARVETIA.clsCom.UnitType = UnitType

            If UnitType = GARVETIA.clsCom.UnitType.DENSIMETER Then
                If (UnitNo = gUnitDensiMeter1 AndAlso gMakerDensiMeter1 = MAKER.OMRON) OrElse _
                 (UnitNo = gUnitDensiMeter2 AndAlso gMakerDensiMeter2 = MAKER.OMRON) Then
                    tmpUnitType = GARVETIA.clsCom.UnitType.THERMOSTAT
                End If
            End If

            ' Uses the same result check and rethrow as ProtectOn.
            ret = TkhMain.ProtectOff(tmpUnitType, UnitNo)

            If ret <> GARVETIA.clsCom.ErrorType.NONE Then
                Select Case ret
                    Case GARVETIA.clsCom.ErrorType.SYSTEM
                        Throw New Exception(TkhMain.ErrDescription)
                    Case Else
                        Throw New Exception(GetCommErrMessage(TkhMain.ErrType, TkhMain.ErrCode))
                End Select
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw ex
        End Try

    End Sub


    'Comm ×°À²Á°¼Þ¾Ý½Ý½@
    Public Function GetCommErrMessage(ByVal ErrType As GARVETIA.clsCom.ErrorType, ByVal ErrCode As Integer) As String
        ' Every branch of the Select assigns strMessage, so this initial value is never what gets
        ' returned.
        Dim strMessage As String = ""

        ' Only PROTOCOL and APPLICATION errors have specific messages. Every other type gives
        ' gErrMesC99.
        Select Case ErrType
            Case GARVETIA.clsCom.ErrorType.PROTOCOL
                Select Case ErrCode
                    ' PROTOCOL codes 1 to 4 map to gErrMesC01 to gErrMesC04.
                    Case 1
                        strMessage = gErrMesC01
                    Case 2
                        strMessage = gErrMesC02
                    Case 3
                        strMessage = gErrMesC03
                    Case 4
                        strMessage = gErrMesC04
                    ' Any other PROTOCOL code falls back to gErrMesC99.
                    Case Else
                        strMessage = gErrMesC99
                End Select
            Case GARVETIA.clsCom.ErrorType.APPLICATION
                Select Case ErrCode
                    ' APPLICATION codes 9000 to 9007 map in order to gErrMesC05 to gErrMesC12;
                    ' for example, 9003 gives gErrMesC08.
                    Case 9000
                        strMessage = gErrMesC05
                    Case 9001
                        strMessage = gErrMesC06
                    Case 9002
                        strMessage = gErrMesC07
                    Case 9003
                        strMessage = gErrMesC08
                    Case 9004
                        strMessage = gErrMesC09
                    Case 9005
                        strMessage = gErrMesC10
                    Case 9006
                        strMessage = gErrMesC11
                    Case 9007
                        strMessage = gErrMesC12
                    ' Any other APPLICATION code falls back to gErrMesC99.
                    Case Else
                        strMessage = gErrMesC99
                End Select
            ' This branch also catches NONE, so calling with a success type still returns
            ' gErrMesC99.
            Case Else
                strMessage = gErrMesC99
        End Select
        ' Returns the text the matching global holds at call time, so the message globals must be
        ' loaded before any device error occurs. A global never assigned is Nothing.
        Return strMessage
    End Function
End Module
