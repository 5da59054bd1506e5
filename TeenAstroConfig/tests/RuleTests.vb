''' <summary>
''' The rules that reading the mount rests on: the firmware date's two forms, the version number, the status letters.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Each row gives the mount process's options and the dialog state they must produce: "10 15
    ''' 20" has to show as 10-15-2020 with the version-2 boxes enabled, and "Mar 05 2019" as
    ''' Mar-05-2019 with them disabled.
    ''' </summary>
    <Theory>
    <InlineData("--date ""10 15 20"" --home 0 --parked 1 --mount K --encoders 0", ", date 10-15-2020", True, 1, True, 0)>
    <InlineData("--date ""Mar 05 2019"" --mount k", ", date Mar-05-2019", False, 3, False, 1)>
    Public Sub ConnectReadsTheDateFormsAndTheStatusLetters(sOptions As String, sDate As String, bVersion2 As Boolean,
                                                           nMountType As Integer, bNotAtHome As Boolean, nEncoders As Integer)
        ' Using disposes in reverse order, so the window closes and the program ends before the
        ' mount process is killed.
        Using oMount As New MountStandIn(sOptions), oApp As New App()
            Dim f = oApp.Form
            oApp.Connect(oMount)
            ' Both clicks run in one call on the UI thread. The site tab is made current before
            ' LabelOnlyAtHome.Visible is read.
            oApp.Ui(Sub()
                        f.ButtonCOMGetData.PerformClick()
                        f.TabControl_Pages.SelectedTab = f.TabSite
                    End Sub)
            Assert.EndsWith(sDate, oApp.Ui(Function() f.LabelFirmware.Text))
            ' And evaluates both sides, so True needs both boxes enabled.
            Assert.Equal(bVersion2, oApp.Ui(Function() f.TextBoxSpeedMedium.Enabled And f.ComboBoxPolarAlign.Enabled))
            Assert.Equal(nMountType, oApp.Ui(Function() f.ComboBoxMountType.SelectedIndex))
            Assert.Equal(bNotAtHome, oApp.Ui(Function() f.LabelOnlyAtHome.Visible))
            Assert.Equal(nEncoders, oApp.Ui(Function() f.ComboBoxEnableEncoders.SelectedIndex))
            ' Neither row sets a motors option, yet both expect index 1.
            Assert.Equal(1, oApp.Ui(Function() f.ComboBoxEnableMotors.SelectedIndex))
        End Using
    End Sub

    <Fact>
    Public Sub VersionNumberDropsTheLastDot()
        ' One temp file is overwritten for each case.
        Dim sFile As String = Path.GetTempFileName()
        Using oApp As New App()
            ' "1.4.17" must read as 1.417, "1.5" as 1.5 and an empty version as 0.
            For Each oCase In {Tuple.Create("1.4.17", 1.417), Tuple.Create("1.5", 1.5), Tuple.Create("", 0.0)}
                File.WriteAllText(sFile, "Firmware=TeenAstro, V" & oCase.Item1 & ", date Mar-05-2021")
                Assert.Equal(oCase.Item2, oApp.Ui(Function()
                                                      oApp.Form.LoadDatei(sFile, 0)
                                                      Return oApp.Form.GetTeenAstroVersionDouble()
                                                  End Function))
            Next
        End Using
    End Sub

End Class
