Imports Bridaza
Imports Xunit

''' <summary>
''' The settings file, the settings screen and the connection screen (jobs P1-P3).
''' </summary>
Public Class SettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' A subclass is needed to reach the protected WndProc.
    ''' </summary>
    Private Class TypingBox
        Inherits MyTextBox

        Public Sub Type(ByVal c As Char)
            ' &H102 is the Windows WM_CHAR message, so the box's character filter sees it as typed
            ' input.
            Dim m As Message = Message.Create(Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
            WndProc(m)
        End Sub
    End Class

    <Fact>
    Public Sub TextBoxRefusesCharactersOutsidePermitChars()
        Using box As New TypingBox With {.PermitChars = "0123456789".ToCharArray}
            ' CreateControl gives the box the window handle that Message.Create uses.
            box.CreateControl()
            box.Type("4"c)
            box.Type("x"c)
            box.Type("2"c)
            Assert.Equal("42", box.Text)
            ' Backspace (8) is not in PermitChars but still deletes.
            box.Type(ChrW(8))
            Assert.Equal("4", box.Text)
            ' An empty PermitChars lets any character through.
            box.PermitChars = New Char() {}
            box.Type("x"c)
            Assert.Equal("4x", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub IniRoundTrip()
        ' The settings file path is resolved before any read.
        GetIniFilePath()
        Assert.Equal("/dev/ttyUSB0", GetIniString("COM_INFO", "PORTNAME", "COM1"))
        Assert.Equal("none", GetIniString("COM_INFO", "NO_SUCH_KEY", "none"))
        Assert.Equal(9600, GetIniInt("COM_INFO", "BAUDRATE", 0))
        ' A missing section, like a missing key, returns the default given.
        Assert.Equal(-7, GetIniInt("NO_SECTION", "KEY", -7))

        PutIniString("DATA_HOLD", "FILE_PATH", "/tmp/records")
        PutIniString("DATA_HOLD", "NEW_KEY", "new")
        PutIniInt("NEW_SECTION", "COUNT", 12)
        Assert.Equal("/tmp/records", GetIniString("DATA_HOLD", "FILE_PATH", ""))
        ' Section and key lookup ignores case.
        Assert.Equal("new", GetIniString("data_hold", "new_key", ""))
        Assert.Equal(12, GetIniInt("NEW_SECTION", "COUNT", 0))
        ' A key the test did not write comes from the settings file as prepared.
        Assert.Equal("Bridaza recording", GetIniString("DATA_HOLD", "FILE_SAMPLING_HEADER", ""))
    End Sub

    <Fact>
    Public Sub ConnectWritesSettingsAndProbesUnits()
        Dim settings As New frmSetIniEx
        settings.Show()
        Assert.True(PumpUntil(Function() settings.Visible))
        Assert.StartsWith("Bridaza settings", settings.Text)
        Assert.Equal("/dev/ttyUSB0", settings.cboPortName.SelectedItem)
        Assert.Equal("2", settings.txtSampleInterval.Text)

        settings.txtSampleInterval.Text = "5"
        settings.btnChartBackColor.BackColor = Color.Black
        ' Save writes the settings and then opens the connection screen, which probes the units.
        settings.btnSave.PerformClick()

        Assert.Equal("5", GetIniString("DATA_HOLD", "SAMPLING_PERIOD", ""))
        Assert.Equal(Color.Black.ToArgb.ToString, GetIniString("COLOR_INFO", "CHART_BACK_COLOR", ""))
        Assert.Equal("/dev/ttyUSB0", GetIniString("COM_INFO", "PORTNAME", ""))
        Dim connection As frmSetCon = Find(Of frmSetCon)()
        Assert.True(connection.Visible)
        ' All four probed units answer, so their On buttons are checked.
        Assert.All({connection.rdoThrOn1, connection.rdoThrOn6, connection.rdoDenOn1, connection.rdoDenOn2}, Sub(r) Assert.True(r.Checked))

        ' Cancel goes back to the settings screen, which shows the saved colour.
        connection.btnCancel.PerformClick()
        Assert.True(PumpUntil(Function() settings.Visible))
        Assert.Equal(1, connection.ProcMode)
        ' Reload reads the settings file again, so the colour shown comes from the file.
        settings.btnReload.PerformClick()
        Assert.Equal(Color.Black.ToArgb, settings.btnChartBackColor.BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub MissingUnitIsOffAndDensityMeterFallsBackToNine()
        Units.Run("start 1:E5CC 2:E5CN 4:E5CC 5:E5CN 6:E5CC 8:SDC15 9:E5CC")
        Try
            Dim settings As New frmSetIniEx
            settings.Show()
            Assert.True(PumpUntil(Function() settings.Visible))
            settings.btnSave.PerformClick()
            Dim connection As frmSetCon = Find(Of frmSetCon)()

            Assert.True(connection.rdoThrOff3.Checked)
            ' Thermostat 3's off state is held at index 2.
            Assert.False(gblnUnitStatus(2))
            ' Density meter 1, configured at 7, answers at 9 as a thermostat-type (maker 1) unit.
            Assert.True(connection.rdoDenOn1.Checked)
            Assert.Equal(9, gUnitDensiMeter1)
            Assert.Equal(CInt(MAKER.OMRON), gMakerDensiMeter1)
        Finally
            ' The default unit set is restored even when an assertion fails, so later tests find
            ' the usual units.
            Units.Run("start " & ProgramUnits.Models)
        End Try
    End Sub
End Class
