' Dialog for entering a new set point for one RS485 branch unit, showing the unit's current value
' and set point beside an entry box. The caller passes the branch number, name, type and both
' values to the constructor. Load fills the captions and limits the keys allowed in the entry box.
' Save parses the entry and checks its range by unit type, sends it with SetSv, may read it back
' with GetSv, and closes with DialogResult.OK. The caller then reads the sent value through
' GetNewValue.
Imports System.Threading
Imports GARVETIA.clsCom

Public Class frmSetSv

#Region " Form-level Variables "
    Private mUnitNo As Integer                  '*** RS485分岐No.(1-8) ***
    Private mUnitName As String                 '*** RS485分岐名称 ***
    Private mUnitType As UnitType               '*** RS485分岐タイプ ***
    Private mValPv As String                    '*** 現在温度/濃度 ***
    Private mValSv As String                    '*** 現在設定ポイント ***
    ''' <summary>
    ''' Stays 0 until Save parses an accepted entry, so GetNewValue returns 0 after Cancel or a
    ''' rejected entry.
    ''' </summary>
    Private mValNewSv As Double                 '*** 設定後設定ポイント ***
#End Region

#Region " Constructor & Destructor "
    Public Sub New(ByVal UnitNo As Integer, _
                   ByVal UnitName As String, _
                   ByVal UnitType As UnitType, _
                   ByVal ValPv As String, _
                   ByVal ValSv As String)
        InitializeComponent()
        mUnitNo = UnitNo
        mUnitName = UnitName
        mUnitType = UnitType
        mValPv = ValPv
        mValSv = ValSv
        mValNewSv = 0
    End Sub
#End Region

#Region " Events Handlers "
    ''' <summary>
    ''' Any exception from setting captions or permitted keys is shown as an error box, and the form
    ''' still opens.
    ''' </summary>
    Private Sub frmSetSv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '/* set panel caption */
            SetCaption()
            '/* 許容キーを設定 */
            txtValueSv.PermitChars = New Char() {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "-"c, "."c}
        Catch ex As Exception
            MessageBox.Show(ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Both bounds are inclusive, so a thermostat entry of 999.9 is accepted and 1000 is
        ' rejected with the box reselected.
        Dim maxThermo As Double = 999.9         '*** THERMO TEMP 2000J max temp ***
        Dim minThermo As Double = -999.9        '*** THERMO TEMP 2000J min temp ***

        Dim maxDensi As Double = 100            '*** DENSITY 2000J max temp ***
        Dim minDensi As Double = 0              '*** DENSITY 2000J min temp ***

        Try
            '/* set then check entry */
            Dim oldVal As Double = Double.Parse(mValSv)
            ' TryParse only tests that the text is numeric, and the parsed value is not used
            ' afterward. A non-numeric current set point makes the Double.Parse just above throw,
            ' which ends in the Catch with no range check.
            If Double.TryParse(txtValueSv.Text, oldVal) = False Then
                MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtValueSv.Focus()
                txtValueSv.SelectAll()
                Exit Sub
            End If

            '/* set then check entry */
            Select Case mUnitType
                ' Only these two unit types get a range check, and any other type goes straight to
                ' sending.
                Case UnitType.THERMOSTAT '*** 恒温槽 ***
                    If Not (Double.Parse(txtValueSv.Text) >= minThermo And Double.Parse(txtValueSv.Text) <= maxThermo) Then
                        MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtValueSv.Focus()
                        txtValueSv.SelectAll()
                        Exit Sub
                    End If
                ' The density range is 0 to 100 inclusive, so 100.5 or -1 is refused and the user
                ' stays in the dialog.
                Case UnitType.DENSIMETER '*** 密度計 ***
                    If Not (Double.Parse(txtValueSv.Text) >= minDensi And Double.Parse(txtValueSv.Text) <= maxDensi) Then
                        MessageBox.Show(gErrMesM04, gErrTtl01, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtValueSv.Focus()
                        txtValueSv.SelectAll()
                        Exit Sub
                    End If
            End Select

            '/* get set point */
            mValNewSv = Double.Parse(txtValueSv.Text)
            ' mValNewSv is stored before sending, so if SetSv throws, the error box appears, the
            ' dialog stays open and GetNewValue already returns the entered value.
            SetSv(mUnitType, mUnitNo, mValNewSv)
            ' The read-back runs only when gblnCommOpen is False, after a half-second pause for
            ' the unit to apply the new value.
            If gblnCommOpen = False Then
                '/* wait for setting change */
                Thread.Sleep(500)
                '/* get set point */
                GetSv(mUnitType, mUnitNo, mValNewSv)
            End If

            '/* set close method */
            Me.DialogResult = DialogResult.OK
            ' The OK result tells the caller to fetch the sent value with GetNewValue.
            Me.Close()

        Catch ex As Exception
            ' Passing Me as owner keeps the error box over this dialog.
            MessageBox.Show(Me, ex.Message, gErrTtl03, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '/* set cancel close */
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

#Region " Local Functions "
    '/* set text on all caption and lavel */
    Private Sub SetCaption()
        ' The title is gFormSetting followed by the application version as Major.Minor.Build, for
        ' example "Ver1.2.3".
        Me.Text = gFormSetting & " Ver" & My.Application.Info.Version.Major.ToString & "." & _
                    My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString
        lblTitle1.Text = mUnitName
        lblTitle2.Text = gLblSettingChange
        lblTitlePv.Text = gLblPresentValue
        lblTitleSv.Text = gLblSettingValue
        lblValuePv.Text = mValPv
        ' Any unit type other than THERMOSTAT gets the density-meter unit label.
        lblUnitPv.Text = IIf(mUnitType = UnitType.THERMOSTAT, gLblUnitThermoStat, gLblUnitDensiMeter)
        ' The entry box starts with the current set point, so pressing Save without editing
        ' resends that value.
        txtValueSv.Text = mValSv
        lblUnitSv.Text = IIf(mUnitType = UnitType.THERMOSTAT, gLblUnitThermoStat, gLblUnitDensiMeter)
        btnSave.Text = gBtnUpdate
        btnCancel.Text = gBtnCancel
    End Sub
    '/* get new set point */
    Public Function GetNewValue() As Double
        Return mValNewSv
    End Function
#End Region

End Class
