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

Public Class HostRibbonTests
    Private Shared Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    <Fact>
    Public Sub HostShowsTheTabOnlyWhenLicensedAndItsButtonsRunTheirJobs()
        Dim doc = NewDocument("x")
        doc.Variables.Add("V", "updated")
        doc.Fields.Add(doc.Paragraphs(1).Range, -1, "DOCVARIABLE V", False)
        Registry.CurrentUser.CreateSubKey("Software\CyvoZa\DrataTro\5.0").DeleteValue("Reg", False)
        Using host As New WordHost.HostForm(Harness.Word, AddIn)
            Assert.Equal({"Home"}, host.Controls.OfType(Of TabControl).Single().TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        End Using
        Registry.SetValue("HKEY_CURRENT_USER\Software\CyvoZa\DrataTro\5.0", "Reg", 8)
        Try
            Using host As New WordHost.HostForm(Harness.Word, AddIn)
                host.Show()
                Dim tabs = host.Controls.OfType(Of TabControl).Single()
                Assert.Equal({"Home", "Scripter"}, tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                Dim update = All(tabs.TabPages(1)).OfType(Of Button).Single(Function(b) b.Text = "Update Fields")
                Assert.NotNull(update.Image)
                Ribbon1.FirstTimeRibbonClick = False
                update.PerformClick()
                Assert.Contains("updated", doc.Content.Text)
            End Using
        Finally
            Registry.CurrentUser.CreateSubKey("Software\CyvoZa\DrataTro\5.0").DeleteValue("Reg", False)
        End Try
    End Sub
End Class
