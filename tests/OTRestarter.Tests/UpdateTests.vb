<Collection("OTRestarter")>
Public Class UpdateTests
    Private ReadOnly site As StandIns

    Public Sub New(ByVal site As StandIns)
        Me.site = site
    End Sub

    Private Sub ServeVersion(ByVal title As String)
        ' Overwrites whatever page an earlier test left there.
        File.WriteAllText(Path.Combine(site.Pages, "otrestarter_version.html"), "<html><head><title>" & title & "</title></head></html>")
    End Sub

    <Fact>
    Public Sub CheckAtStartFindsTheShippedVersionCurrent()
        File.Copy(Path.Combine(StandIns.Root, "stubs", "site", "www", "otrestarter_version.html"), Path.Combine(site.Pages, "otrestarter_version.html"), True)
        Using person As New Person(), form As main = StartTests.Open("True")
            Person.WaitUntil(Function() form.txtDUpdate.Text.Contains("There is no new version."))
            Assert.Contains("- Loading...", form.txtDUpdate.Text)
            Assert.Contains("::: LATEST VERSION = V2.0.3 :::", form.txtDUpdate.Text)
            Assert.Empty(person.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdateRunsOnceAndOffersTheNewVersion()
        ' V2.1.0 is newer than the program's V2.0.3.
        ServeVersion("V2.1.0")
        Using person As New Person("New version!", "Yes"), form As main = StartTests.Open()
            form.TabControl1.SelectTab(form.TabPage4)
            form.cmdCHUPD.PerformClick()
            ' The button turns off as soon as it is pressed, so the check cannot run twice.
            Assert.False(form.cmdCHUPD.Enabled)
            ' Person's Yes to the New version! box leads to the download line.
            Person.WaitUntil(Function() form.txtDUpdate.Text.Contains("[Y] - Starting download..."))
            Assert.Contains("!!!! NEW VERSION !!!!", form.txtDUpdate.Text)
            Assert.StartsWith("New version!: New version has been detected.", person.Boxes.Single())
        End Using
    End Sub

    <Fact>
    Public Sub CheckAtStartWithoutTheVersionPageOffersNoNewVersion()
        ' With the page gone, the check reports that it could not load and offers nothing.
        File.Delete(Path.Combine(site.Pages, "otrestarter_version.html"))
        Using person As New Person(), form As main = StartTests.Open("True")
            Person.WaitUntil(Function() form.txtDUpdate.Text.Contains("Could not load the version information."))
            Assert.DoesNotContain("NEW VERSION", form.txtDUpdate.Text)
            Assert.Empty(person.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdateWhileTheStartCheckIsOnSaysItAlreadyRan()
        Using person As New Person(), form As main = StartTests.Open("True")
            form.TabControl1.SelectTab(form.TabPage4)
            ' With the start check on, pressing the button shows an Information box instead of
            ' checking again.
            form.cmdCHUPD.PerformClick()
            Assert.Equal({"Information: You have already ran the auto-updator!"}, person.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub SiteLinksRequestTheirPages()
        Using form As main = StartTests.Open()
            form.TabControl1.SelectTab(form.TabPage2)
            form.cmdSite1.PerformClick()
            ' PictureBox has no PerformClick, so its protected OnClick is called by reflection.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.PictureBox1, {EventArgs.Empty})
            ' Both links reach the site through http_proxy, so each shows up as a GET for its full
            ' address.
            Person.WaitUntil(Function() site.Requested("http://www.telrebex.example/") AndAlso site.Requested("http://calrarel.example/otrestarter.htm"))
        End Using
    End Sub
End Class
