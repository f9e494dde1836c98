''' <summary>
''' Clears three values under the add-in's registry key, loads the add-in through the host and
''' checks that startup writes them again (Date as yesterday's short date, RegFirst 0, some
''' AppVersion) and sets the first-click flag.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub HostLoadsAddInAndStartupWritesRegistryDefaults()
        Using key = Registry.CurrentUser.CreateSubKey("Software\CyvoZa\Scripter\5.0")
            For Each v In {"Date", "RegFirst", "AppVersion"}
                key.DeleteValue(v, False)
            Next
        End Using
        Dim addIn = WordHost.AddInHost.LoadAddIn(Harness.Word)
        Assert.IsType(Of ThisAddIn)(addIn)
        Using key = Registry.CurrentUser.OpenSubKey("Software\CyvoZa\Scripter\5.0")
            Assert.Equal(Date.Today.AddDays(-1).ToShortDateString, key.GetValue("Date"))
            Assert.Equal("0", CStr(key.GetValue("RegFirst")))
            Assert.False(String.IsNullOrEmpty(CStr(key.GetValue("AppVersion"))))
        End Using
        Assert.True(Ribbon1.FirstTimeRibbonClick)
    End Sub
End Class
