''' <summary>
''' Write Data, then Get Data into a cleared dialog, gives back what was written.
''' </summary>
Public Class WriteTests

    ''' <summary>
    ''' The boxes and what is put into them: a combo's SelectedIndex, a box's text.
    ''' </summary>
    Private Shared Function Settings(f As Global.TeenAstroConfig.DialogTeenAstro, bVersion2 As Boolean) As List(Of KeyValuePair(Of Control, String))
        Dim oList As New List(Of KeyValuePair(Of Control, String))
        Dim Add = Sub(oControls() As Control, sValues As String)
                      For i As Integer = 0 To oControls.Length - 1
                          oList.Add(New KeyValuePair(Of Control, String)(oControls(i), Split(sValues, ";")(i)))
                      Next
                  End Sub
        Add({f.TextBoxMaxSlewing, f.TextBoxGuidingSpeed, f.TextBoxAcceleration, f.ComboBoxRARotation, f.ComboBoxDERotation,
             f.TextBoxRAGear, f.TextBoxDEGear, f.TextBoxRAStepsRot, f.TextBoxDEStepsRot, f.ComboBoxRAMicroSteps, f.ComboBoxDEMicroSteps,
             f.TextBoxRABacklash, f.TextBoxDEBacklash, f.TextBoxRALowCurrent, f.TextBoxDELowCurrent, f.TextBoxRAHighCurrent, f.TextBoxDEHighCurrent,
             f.TextBoxLimitHorizon, f.TextBoxLimitOverhead, f.TextBoxPastMeridianEast, f.TextBoxPastMeridianWest,
             f.TextBoxMinAXIS1, f.TextBoxMaxAXIS1, f.TextBoxMinAXIS2, f.TextBoxMaxAXIS2, f.ComboBoxActivSite},
            "700;0.75;12;1;0;500;250;300;350;2;5;15;25;300;350;1000;1100;-8;82;12.5;7;-170;175;-80;260;2")
        Add(f.SiteBoxes(0), "Alpha;2;1;33;52;0;70;40;800")
        Add(f.SiteBoxes(1), "Beta;-1;0;47;5;1;8;15;400")
        Add(f.SiteBoxes(2), "Gamma;0;0;51;28;0;0;7;45")
        If bVersion2 Then
            Add({f.TextBoxSpeedMin, f.TextBoxSpeedMedium, f.TextBoxSpeedMax, f.ComboBoxSpeedDefault, f.ComboBoxPolarAlign,
                 f.TextBoxMountName, f.TextBoxRASpeedBacklash, f.TextBoxDESpeedBacklash, f.TextBoxSettleTime,
                 f.TextBoxEncoderRAPulse, f.TextBoxEncoderDEPulse, f.ComboBoxEncoderRARotation, f.ComboBoxEncoderDERotation,
                 f.ComboBoxEncoderSyncMode, f.TextBoxLimitUnderPol},
                "3;12;48;2;0;Newton;150;250;5;1400;1700;1;0;5;10.5")
        End If
        Return oList
    End Function

    Private Shared Function Shown(oList As List(Of KeyValuePair(Of Control, String))) As String()
        Return oList.Select(Function(p) If(TypeOf p.Key Is ComboBox, CStr(CType(p.Key, ComboBox).SelectedIndex), p.Key.Text)).ToArray()
    End Function

    <Theory>
    <InlineData("", True, False)>
    <InlineData("--version 1.3.0 --date ""10 15 19""", False, True)>
    Public Sub WriteDataThenGetDataGivesBackTheValues(sOptions As String, bVersion2 As Boolean, bViaCOM As Boolean)
        Using oMount As New MountStandIn(sOptions), oApp As New App()
            Dim f = oApp.Form
            Dim oList = Settings(f, bVersion2)
            oApp.Ui(Sub()
                        f.TextBoxIP.Text = oMount.Address
                        f.ComboBoxPort.Text = oMount.PtyPath
                        If bViaCOM Then f.ButtonConnectCom.PerformClick() Else f.ButtonConnectIP.PerformClick()
                        For Each p In oList
                            If TypeOf p.Key Is ComboBox Then CType(p.Key, ComboBox).SelectedIndex = CInt(p.Value) Else p.Key.Text = p.Value
                        Next
                        f.ButtonCOMWriteData.PerformClick()
                        f.ClearAllData(1)
                    End Sub)
            Assert.All(oApp.Ui(Function() Shown(oList)), Sub(s) Assert.True(s = "" Or s = "-1" Or s = "0", s))
            oApp.Ui(Sub() f.ButtonCOMGetData.PerformClick())
            Assert.Equal(oList.Select(Function(p) p.Value).ToArray(), oApp.Ui(Function() Shown(oList)))
        End Using
    End Sub

    <Fact>
    Public Sub SyncTimeSetsTheMountClockToThisComputers()
        Using oMount As New MountStandIn(), oApp As New App()
            Assert.Equal("1", oMount.Ask(":SC01/02/03#"))
            oApp.Ui(Sub()
                        oApp.Form.TextBoxIP.Text = oMount.Address
                        oApp.Form.ButtonConnectIP.PerformClick()
                        oApp.Form.ButtonSyncTime.PerformClick()
                    End Sub)
            Assert.Equal(Now.ToString("MM\/dd\/yy") & "#", oMount.Ask(":GC#"))
            Dim dMount As Date = Date.ParseExact(oMount.Ask(":GL#"), "HH:mm:ss\#", Globalization.CultureInfo.InvariantCulture)
            Assert.InRange((Now - dMount).TotalSeconds, -2, 5)
        End Using
    End Sub

End Class
