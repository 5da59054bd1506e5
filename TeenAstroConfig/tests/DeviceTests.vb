''' <summary>
''' Connecting, reading and writing the mount, against the stand-in mount controller, through the window's buttons.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub ConnectIPAndCOMShowTheFirmwareAndCloseEndsThem()
        ' Both the mount and the application are disposed at the end, whatever the outcome.
        Using oMount As New MountStandIn(), oApp As New App()
            Dim oForm = oApp.Form
            ' Connecting reads the firmware at once, so the label shows the mount's reply before
            ' any button is pressed.
            oApp.Connect(oMount)
            Assert.Equal("TeenAstro, V1.5.3, date Mar-05-2021", oApp.Ui(Function() oForm.LabelFirmware.Text))
            Assert.True(oApp.Ui(Function() oForm.ButtonCOMGetData.Enabled And Not oForm.ButtonConnectCom.Enabled))
            ' Close clears the firmware label and puts the buttons back into their unconnected
            ' state.
            oApp.Ui(Sub() oForm.ButtonClose.PerformClick())
            Assert.Equal("", oApp.Ui(Function() oForm.LabelFirmware.Text))
            Assert.True(oApp.Ui(Function() oForm.ButtonConnectIP.Enabled And Not oForm.ButtonCOMGetData.Enabled))

            ' With True the mount is reached through MSComm, which Close must then close again.
            oApp.Connect(oMount, True)
            Assert.Equal("TeenAstro, V1.5.3, date Mar-05-2021", oApp.Ui(Function() oForm.LabelFirmware.Text))
            Assert.True(oApp.Ui(Function() oForm.MSComm.IsOpen))
            oApp.Ui(Sub() oForm.ButtonClose.PerformClick())
            Assert.False(oApp.Ui(Function() oForm.MSComm.IsOpen))

            ' This mount is disposed right after connecting, so the reads that follow find it
            ' gone.
            Using oGone As New MountStandIn()
                oApp.Connect(oGone)
            End Using
            ' Get data and Close run against the vanished mount. The check is only that the
            ' buttons still end in the unconnected state.
            oApp.Ui(Sub()
                        oForm.ButtonCOMGetData.PerformClick()
                        oForm.ButtonClose.PerformClick()
                    End Sub)
            Assert.True(oApp.Ui(Function() oForm.ButtonConnectIP.Enabled And Not oForm.ButtonClose.Enabled))

            oApp.Ui(Sub()
                        ' Port 1 on the local host is refused, which gives the failure text built
                        ' from the typed address.
                        oForm.TextBoxIP.Text = "127.0.0.1:1"
                        oForm.ButtonConnectIP.PerformClick()
                    End Sub)
            Assert.Equal("no connection to 127.0.0.1:1", oApp.Ui(Function() oForm.LabelFirmware.Text))
            Dim sRead As String = "x"
            ' Reading with no connection returns -1 and sets the ByRef string to "", replacing
            ' "x".
            Assert.Equal(-1S, oApp.Ui(Function() oForm.FuncReadIp(sRead)))
            Assert.Equal("", sRead)
        End Using
    End Sub

    <Fact>
    Public Sub GetDataFillsEveryTab()
        Using oMount As New MountStandIn(), oApp As New App()
            Dim f = oApp.Form
            oApp.Connect(oMount)
            oApp.Ui(Sub() f.ButtonCOMGetData.PerformClick())
            ' All values are read in one Ui call and compared as one array, so a mismatch shows
            ' every field together.
            Dim oShown = oApp.Ui(Function() New Object() {
                f.TextBoxMaxSlewing.Text, f.TextBoxGuidingSpeed.Text, f.TextBoxSpeedMin.Text, f.TextBoxSpeedMedium.Text,
                f.TextBoxSpeedMax.Text, f.TextBoxAcceleration.Text, f.ComboBoxSpeedDefault.SelectedIndex, f.ComboBoxPolarAlign.SelectedIndex,
                f.ComboBoxMountType.SelectedIndex, f.TextBoxMountName.Text, f.ComboBoxMountID.Text,
                f.ComboBoxRARotation.SelectedIndex, f.ComboBoxDERotation.SelectedIndex, f.TextBoxRAGear.Text, f.TextBoxDEGear.Text,
                f.TextBoxRAStepsRot.Text, f.TextBoxDEStepsRot.Text, f.ComboBoxRAMicroSteps.Text, f.ComboBoxDEMicroSteps.Text,
                f.TextBoxRABacklash.Text, f.TextBoxDEBacklash.Text, f.TextBoxRASpeedBacklash.Text, f.TextBoxDESpeedBacklash.Text,
                f.TextBoxRALowCurrent.Text, f.TextBoxDELowCurrent.Text, f.TextBoxRAHighCurrent.Text, f.TextBoxDEHighCurrent.Text,
                f.TextBoxSettleTime.Text, f.LabelF0.Text,
                f.TextBoxEncoderRAPulse.Text, f.TextBoxEncoderDEPulse.Text, f.ComboBoxEncoderRARotation.SelectedIndex,
                f.ComboBoxEncoderDERotation.SelectedIndex, f.ComboBoxEncoderSyncMode.Text,
                f.TextBoxLimitHorizon.Text, f.TextBoxLimitOverhead.Text, f.TextBoxPastMeridianEast.Text, f.TextBoxPastMeridianWest.Text,
                f.TextBoxLimitUnderPol.Text, f.TextBoxMinAXIS1.Text, f.TextBoxMaxAXIS1.Text, f.TextBoxMinAXIS2.Text, f.TextBoxMaxAXIS2.Text,
                String.Join(";", f.SitePageValues(0)), String.Join(";", f.SitePageValues(2)), f.ComboBoxActivSite.SelectedIndex})
            ' The F0 label follows from gear 720, steps 200, microsteps 16 and max slewing 800:
            ' 1.671, then 26.7 after times 16, then 1337 after times 800. The site strings follow
            ' SiteBoxes order, with combos as indexes and the zone "-1" as text.
            Assert.Equal(New Object() {
                "800", "0.5", "4", "16", "64", "10", 3, 1,
                0, "Mount 0 name", "Mount 0 name",
                0, 1, "720", "360", "200", "400", "16", "32",
                "10", "20", "100", "200", "400", "500", "1200", "1300",
                "2", "F0: 1.671 / 26.7 / 1337 Hz",
                "1500", "1600", 0, 1, "15",
                "-10", "85", "15", "10", "11", "-180", "180", "-90", "270",
                "Site 0;-1;0;48;10;1;11;30;500", "Site 2;-1;0;48;12;1;11;32;502", 0}, oShown)
        End Using
    End Sub

End Class
