''' <summary>
''' Write Data, then Get Data into a cleared dialog, gives back what was written.
''' </summary>
Public Class WriteTests

    ''' <summary>
    ''' The first row connects over IP with the version-2 fields included. The second row connects
    ''' over COM to firmware 1.3.0 and uses the base fields only.
    ''' </summary>
    <Theory>
    <InlineData("", True, False)>
    <InlineData("--version 1.3.0 --date ""10 15 19""", False, True)>
    Public Sub WriteDataThenGetDataGivesBackTheValues(sOptions As String, bVersion2 As Boolean, bViaCOM As Boolean)
        Using oMount As New MountStandIn(sOptions), oApp As New App()
            Dim f = oApp.Form
            Dim oList = Settings(f, bVersion2)
            oApp.Connect(oMount, bViaCOM)
            ' Setting, writing and clearing happen in one UI call, so nothing else runs between
            ' them.
            oApp.Ui(Sub()
                        SetAll(oList)
                        f.ButtonCOMWriteData.PerformClick()
                        f.ClearAllData(1)
                    End Sub)
            ' After ClearAllData, each box must read empty, "-1" (no combo selection) or "0".
            Assert.All(oApp.Ui(Function() Shown(oList)), Sub(s) Assert.True(s = "" Or s = "-1" Or s = "0", s))
            oApp.Ui(Sub() f.ButtonCOMGetData.PerformClick())
            Assert.Equal(oList.Select(Function(p) p.Value).ToArray(), oApp.Ui(Function() Shown(oList)))
        End Using
    End Sub

    <Fact>
    Public Sub SyncTimeSetsTheMountClockToThisComputers()
        Using oMount As New MountStandIn(), oApp As New App()
            ' The mount clock is set to another date first, so the check below passes only if Sync
            ' Time changed it.
            Assert.Equal("1", oMount.Ask(":SC01/02/03#"))
            oApp.Connect(oMount)
            oApp.Ui(Sub() oApp.Form.ButtonSyncTime.PerformClick())
            ' The escaped slashes keep "/" literal in every culture.
            Assert.Equal(Now.ToString("MM\/dd\/yy") & "#", oMount.Ask(":GC#"))
            Dim dMount As Date = Date.ParseExact(oMount.Ask(":GL#"), "HH:mm:ss\#", Globalization.CultureInfo.InvariantCulture)
            ' The range allows a few seconds between the sync and this read.
            Assert.InRange((Now - dMount).TotalSeconds, -2, 5)
        End Using
    End Sub

End Class
