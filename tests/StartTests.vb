Imports Microsoft.Win32

Public Class StartTests
    <Fact>
    Public Sub HostLoadsAddInAndStartupWritesRegistryDefaults()
        Registry.CurrentUser.DeleteSubKeyTree("Software\CyvoZa\Scripter\5.0", False)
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
