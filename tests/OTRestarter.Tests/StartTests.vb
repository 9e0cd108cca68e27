''' <summary>
''' Checks the main form's start-up: the first-start settings prompt, settings that persist, the
''' update-at-start flag, help boxes, window heights and the about text. Open writes the in-memory
''' settings and then shows a new main, whose loading reads them; RunProgram instead runs the whole
''' application loop, as its entry point would, and runs the test's steps once the window has
''' loaded. A Person answers each box and records it, so assertions compare box titles and texts.
''' Settings live in the shared My.Settings, so a test that needs none calls Reset first.
''' </summary>
<Collection("OTRestarter")>
Public Class StartTests

    ''' <summary>Shows the main form as a user with these settings saved starts it.</summary>
    Friend Shared Function Open(Optional ByVal updateAtStart As String = "False") As main
        ' Set before New main and Show, because loading the form reads them; CHKUPDSTRT holds the
        ' text True or False.
        OTRestarter.My.Settings.SFolder = "/srv/ot/OTServ.exe"
        OTRestarter.My.Settings.SName = "OTServ"
        OTRestarter.My.Settings.CHKUPDSTRT = updateAtStart
        Dim form As New main
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Starts the program as its entry point does, with the main window My.Forms holds for it;
    ''' user acts once that window has loaded. What fails there closes it and fails the test.
    ''' </summary>
    Private Shared Sub RunProgram(ByVal user As Action(Of main))
        ' This default instance is the one OnCreateMainForm hands to Run, so the Load handler
        ' attaches to the window the program shows.
        Dim form As main = OTRestarter.My.Forms.main
        Dim failure As Exception = Nothing
        ' BeginInvoke defers the steps until Load has finished and the loop is running, where
        ' Person's timer can answer the boxes they open.
        If user IsNot Nothing Then AddHandler form.Load, Sub() form.BeginInvoke(New MethodInvoker(Sub()
                                                                           Try
                                                                               user(form)
                                                                           Catch ex As Exception
                                                                               ' Closing the form ends Run, so a failed step ends
                                                                               ' the program instead of leaving it open; the error
                                                                               ' is rethrown after Run returns.
                                                                               failure = ex
                                                                               form.Close()
                                                                           End Try
                                                                       End Sub))
        OTRestarter.My.Application.Run(New String() {})
        If failure IsNot Nothing Then Throw New Exception("The user's part failed", failure)
    End Sub

    <Fact>
    Public Sub FirstStartAsksForSettingsAndTheSavedOnesAreThereNextTime()
        ' With no saved settings the program takes its first-start path.
        OTRestarter.My.Settings.Reset()
        Dim chosen As String = Path.Combine(Path.GetTempPath(), "Server.exe")
        File.WriteAllText(chosen, "")
        ' Person answers the Warning! box with Yes, so the program goes on to the settings tab.
        Using person As New Person("Warning!", "Yes")
            RunProgram(Sub(form)
                           Assert.Same(form.TabPage3, form.TabControl1.SelectedTab)
                           Assert.Equal(333, form.Height)
                           ' Focus moves from box to box as a person's clicks move it.
                           form.txtSName.Focus()
                           form.txtSName.Text = "OTServ"
                           form.Button1.Focus()
                           ' Pick comes first because the click below blocks in the file dialog
                           ' until Person's timer fills in the name and presses Open.
                           person.Pick(form.SFolder, chosen)
                           form.Button1.PerformClick()
                           Assert.Equal(chosen, form.txtSFolder.Text)
                           form.cb_CHUPDSTRT.Focus()
                           form.cb_CHUPDSTRT.Checked = False
                           form.cmdSaveS.Focus()
                           form.cmdSaveS.PerformClick()
                           form.Close()
                       End Sub)
            ' Boxes(0) is the warning, Boxes(1) the save confirmation.
            Assert.StartsWith("Warning!: Running without making settings", person.Boxes(0))
            Assert.Equal("Save Settings: Saved Settings!", person.Boxes(1))
        End Using
        ' A new MySettings loads from storage, so this shows the values were saved, not just held
        ' in memory.
        Dim again As New OTRestarter.My.MySettings
        Assert.Equal({chosen, "OTServ", "False"}, {again.SFolder, again.SName, again.CHKUPDSTRT})
        File.Delete(chosen)
    End Sub

    <Fact>
    Public Sub NoToTheFirstStartWarningEndsTheProgram()
        OTRestarter.My.Settings.Reset()
        ' Load goes on to the update check after closing the window; the program's process ends
        ' there, but the test host does not, so the check is off lest a later test meet its box.
        OTRestarter.My.Settings.CHKUPDSTRT = "False"
        ' No to the warning makes the program show the shutdown error as its second box and close,
        ' so Run returns with no steps needed.
        Using person As New Person("Warning!", "No")
            RunProgram(Nothing)
            Assert.Equal("ERROR!: PROGRAM SHUTDOWN : NO SETTINGS CONFIGURED", person.Boxes(1))
        End Using
    End Sub

    <Theory>
    <InlineData("True", True)>
    <InlineData("False", False)>
    Public Sub SavedSettingsSkipThePromptAndTheUpdateFlagDecidesTheCheck(ByVal flag As String, ByVal checking As Boolean)
        ' Runs once per flag value; DoEvents lets the form's loading work finish before the
        ' checks.
        Using person As New Person(), form As main = Open(flag)
            Application.DoEvents()
            Assert.Empty(person.Boxes)
            Assert.Equal("/srv/ot/OTServ.exe", form.txtSFolder.Text)
            Assert.Equal(checking, form.cb_CHUPDSTRT.Checked)
            ' Either the status or the vCheck timer being on means a start check is under way.
            Assert.Equal(checking, form.status.Enabled OrElse form.vCheck.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonsShowTheirAnswers()
        Using person As New Person(), form As main = Open()
            For Each help As Button In {form.cmdFaq2, form.cmdFaq3, form.Button2, form.cmdFaq1, form.cmdFaq4}
                If help Is form.cmdFaq1 Then form.RB_TimeR.PerformClick()
                help.PerformClick()
            Next
            ' Each box is cut to its title, the text before the first colon, e.g. F.A.Q - #2.
            Assert.Equal({"F.A.Q - #2", "F.A.Q - #3", "F.A.Q #6", "F.A.Q - #1", "F.A.Q - #4"}, person.Boxes.ConvertAll(Function(box) box.Substring(0, box.IndexOf(":"))))
            form.TabControl1.SelectTab(form.TabPage3)
            ' The fifth help button opens the faq5 form rather than a box; it is closed so no
            ' later test sees it.
            form.cmdFaq5.PerformClick()
            Assert.True(Application.OpenForms("faq5").Visible)
            Assert.Equal("F.A.Q - #5", Application.OpenForms("faq5").Text)
            Application.OpenForms("faq5").Close()
        End Using
    End Sub

    <Fact>
    Public Sub WindowFollowsTheFoldButtonsTabsAndModes()
        Using form As main = Open()
            ' Folded, the window is 147 high; cmdFDown unfolds it to 333 and swaps which fold
            ' button shows.
            Assert.Equal(147, form.Height)
            form.cmdFDown.PerformClick()
            Assert.Equal({333, False, True}, {form.Height, form.cmdFDown.Visible, form.cmdfUP.Visible})
            form.cmdfUP.PerformClick()
            Assert.Equal({147, True, False}, {form.Height, form.cmdFDown.Visible, form.cmdfUP.Visible})
            form.TabControl1.Focus()
            ' Each tab gives its own height, e.g. TabPage4 348; DoEvents lets the tab change take
            ' effect first.
            For Each tab As KeyValuePair(Of TabPage, Integer) In New Dictionary(Of TabPage, Integer) From {{form.TabPage4, 348}, {form.TabPage3, 313}, {form.TabPage2, 333}, {form.TabPage1, 333}}
                form.TabControl1.SelectTab(tab.Key)
                Application.DoEvents()
                Assert.Equal(tab.Value, form.Height)
            Next
            ' Only one mode's group is on at a time: auto-restart by default, timed once RB_TimeR
            ' is checked.
            Assert.Equal({True, False}, {form.GB_AR.Enabled, form.GB_TimeR.Enabled})
            form.RB_TimeR.Checked = True
            Assert.Equal({False, True}, {form.GB_AR.Enabled, form.GB_TimeR.Enabled})
        End Using
    End Sub

    <Fact>
    Public Sub AboutTabTellsWhatTheProgramIs()
        Using form As main = Open()
            ' The about text opens with the same version, V2.0.3, that the shipped version page
            ' names.
            Assert.StartsWith("OTRestarter V2.0.3", form.RichTextBox1.Text)
        End Using
    End Sub
End Class
