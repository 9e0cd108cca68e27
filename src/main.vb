''' <summary>
''' Keeps a server program running, either by relaunching it whenever a timer finds it not running
''' or by restarting it when a typed time matches a clock label. Load restores saved settings and
''' prompts for configuration when the saved folder is empty. It may also start a two-timer update
''' check: status writes progress text once and hands off to vCheck, which reads the title of the
''' page loaded into WB. Several handlers collapse or expand the panel by setting the form's height,
''' and each activate button stores its on/off state in its own caption. The launched command is
''' always the saved My.Settings.SName, so unsaved edits in the text boxes have no effect on it.
''' </summary>
Public Class main

    Private Sub cmdFDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFDown.Click

        ' Expands to 333 pixels tall (170 + 163) at a fixed width of 469, then swaps which toggle
        ' button is visible so only the opposite action is offered.
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 + 163)
        cmdFDown.Visible = False
        cmdfUP.Visible = True

    End Sub

    Private Sub cmdfUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfUP.Click

        ' Collapses back to 147 (170 - 23), the same height Load sets at startup, and brings the
        ' down button back.
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 - 23)
        cmdFDown.Visible = True
        cmdfUP.Visible = False

    End Sub


    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 - 23)
        ' Sets the timed group's starting state from its radio button, because
        ' RB_TimeR_CheckedChanged only runs when the check changes.
        If RB_TimeR.Checked = True Then
            GB_TimeR.Enabled = True
        Else
            GB_TimeR.Enabled = False
        End If
        ' A non-empty saved folder counts as configured and skips the prompt. An empty one asks
        ' the user, who can either open the settings tab expanded or close the form.
        If My.Settings.SFolder <> "" Then GoTo LoadSettings
AskToConfigure:
        If MsgBox("Running without making settings could cause serious problems!" & vbCrLf & "  " & vbCrLf & _
                "Would you like to configure OTRestarter now?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "Warning!") = MsgBoxResult.Yes Then
            TabControl1.SelectTab(TabPage3)
            Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 + 163)
            cmdFDown.Visible = False
            cmdfUP.Visible = True
        Else : MsgBox("PROGRAM SHUTDOWN : NO SETTINGS CONFIGURED", MsgBoxStyle.Exclamation, "ERROR!")
            Me.Close()
        End If
        ' A Yes answer also continues at CheckUpdate, so the update check and the clock still
        ' start after it.
        GoTo CheckUpdate
LoadSettings:
        txtSFolder.Text = My.Settings.SFolder
        ' CHKUPDSTRT holds the text written by cmdSaveS_Click, so only the exact string "True"
        ' ticks the box.
        Dim TSU As String = My.Settings.CHKUPDSTRT
        If TSU = "True" Then
            cb_CHUPDSTRT.Checked = True
        Else
            ' Any other value that CBool reads as true, such as "true" in lower case, sends
            ' control back to the configuration prompt instead of setting the box.
            If CBool(TSU) Then
                GoTo AskToConfigure
            End If
            cb_CHUPDSTRT.Checked = False
        End If
CheckUpdate:
        ' Only the exact text "False" skips the check. Any other value enables the status timer
        ' and loads the version page into WB for vCheck to read.
        If My.Settings.CHKUPDSTRT = "False" Then
        Else
            status.Enabled = True
            WB.Navigate("http://calrarel.example/otrestarter_version.html")
        End If
        ' The clock timer starts on every path that finishes Load, and Res2_Tick depends on the
        ' label this timer fills.
        Time.Enabled = True

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub


    Private Sub cmdFaq1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFaq1.Click
        MsgBox("Restart without deactivating :" & vbCrLf & _
               "This is used for 24/7 servers that" & vbCrLf & _
               "want to restart multiple times at this" & vbCrLf & _
               "decided time.", MsgBoxStyle.Information, "F.A.Q - #1")
    End Sub

    Private Sub cmdFaq3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFaq3.Click
        MsgBox("Shutdown when restarting :" & vbCrLf & _
              "This means it will shutdown any servers" & vbCrLf & _
              "with the name of the choosen path" & vbCrLf & _
              "If it's blocking it's restart.", MsgBoxStyle.Information, "F.A.Q - #3")
    End Sub

    Private Sub cmdFaq2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFaq2.Click
        MsgBox("Restart when crash :" & vbCrLf & _
       "If this is enabled" & vbCrLf & _
       "The restarter will start the server" & vbCrLf & _
       "When crashing.", MsgBoxStyle.Information, "F.A.Q - #2")
    End Sub

    Private Sub cmdFaq4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFaq4.Click
        MsgBox("Shutdown when restarting :" & vbCrLf & _
       "This means it will shutdown any servers" & vbCrLf & _
       "with the name of the choosen path" & vbCrLf & _
       "If it's blocking it's restart.", MsgBoxStyle.Information, "F.A.Q - #4")
    End Sub

    ''' <summary>
    ''' Enables the crash-restart group only while its radio button is checked.
    ''' </summary>
    Private Sub RB_AR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_AR.CheckedChanged
        If RB_AR.Checked = True Then
            GB_AR.Enabled = True
        Else
            GB_AR.Enabled = False
        End If
    End Sub

    Private Sub RB_TimeR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_TimeR.CheckedChanged
        If RB_TimeR.Checked = True Then
            GB_TimeR.Enabled = True
        Else
            GB_TimeR.Enabled = False
        End If
    End Sub

    Private Sub cmdSite1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSite1.Click
        ' The browser is created here and never added to the form. The second argument of Navigate
        ' is a target frame name.
        Dim wb As New WebBrowser
        wb.Name = "WB"
        wb.Navigate("http://www.telrebex.example", "1")
    End Sub

    Private Sub TabPage3_FirstEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        ' This loads the saved values the first time the Settings tab, which holds only this group, is
        ' entered (Mono raises the group's own Enter at every move between its boxes). It then stops,
        ' so a later return keeps text typed but not yet saved.
        txtSName.Text = My.Settings.SName
        txtSFolder.Text = My.Settings.SFolder
        ' Only this handler is detached. TabPage3_Enter, bound to the same event, keeps resizing
        ' the form on each entry.
        RemoveHandler TabPage3.Enter, AddressOf TabPage3_FirstEnter
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub TabPage3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        ' Unlike the other tab handlers, this keeps the current width and sets the height to 313.
        SetBounds(Bounds.X, Bounds.Y, Bounds.Width, 150 + 163)
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub TabPage2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 + 163)
    End Sub


    Private Sub TabPage1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Enter
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 + 163)
    End Sub

    Private Sub TabPage4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        ' This tab uses the tallest height, 348 (170 + 178), against 333 for the first two tabs.
        Me.SetBounds(Me.Bounds.X, Me.Bounds.Y, 469, 170 + 178)
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub status_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles status.Tick
        ' Runs once per update check: it writes the progress lines, then starts vCheck and stops
        ' itself, so the title is read one vCheck interval later.
        PB_DP.Value = 30
        txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "- Loading..."
        txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "- Loaded!"
        txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "- Searching for version information..."
        PB_DP.Value = 30
        txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "- NOTE: This will take 5-10 seconds due to your internet connection."
        vCheck.Enabled = True
        status.Enabled = False
    End Sub

    Private Sub vCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vCheck.Tick
        ' Only a page title of exactly "V2.0.3" counts as current. An empty title, when the page has
        ' not loaded within the 10 second vCheck interval, is reported as a failed check; any other
        ' title as a new version.
        If WB.DocumentTitle = "V2.0.3" Then
            PB_DP.Value = 100
            txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "::: LATEST VERSION = V2.0.3 :::"
            txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "There is no new version."
            vCheck.Enabled = False
        ElseIf WB.DocumentTitle = "" Then
            txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "- Could not load the version information."
            vCheck.Enabled = False
        Else
            PB_DP.Value = 100
            txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "!!!! NEW VERSION !!!!"
            ' Stopped before the box, as the timer would go on ticking while it is open.
            vCheck.Enabled = False
            ' A Yes answer only appends a line to the log, and nothing else follows in this
            ' handler.
            If MsgBox("New version has been detected." & vbCrLf & "Download?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "New version!") = MsgBoxResult.Yes Then
                txtDUpdate.Text = txtDUpdate.Text & vbCrLf & "[Y] - Starting download..."
            End If
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim wb2 As New WebBrowser
        ' Same pattern as cmdSite1_Click: a browser that is never placed on the form, with "4" as
        ' the target frame name.
        wb2.Navigate("http://calrarel.example/otrestarter.htm", "4")
    End Sub

    Private Sub cmdSaveS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveS.Click
        My.Settings.SFolder = txtSFolder.Text
        My.Settings.SName = txtSName.Text
        ' The checkbox is stored as the string "True" or "False", and main_Load and cmdCHUPD_Click
        ' compare against those strings literally.
        If cb_CHUPDSTRT.Checked = True Then
            My.Settings.CHKUPDSTRT = "True"
        Else
            My.Settings.CHKUPDSTRT = "False"
        End If
        MsgBox("Saved Settings!", MsgBoxStyle.Information, "Save Settings")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The chosen path reaches txtSFolder only through SFolder_FileOk, so a cancelled dialog
        ' leaves the text unchanged.
        SFolder.ShowDialog()
    End Sub

    Private Sub SFolder_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SFolder.FileOk
        txtSFolder.Text = SFolder.FileName
    End Sub


    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        ' The caption doubles as the on/off state. Any change to these caption strings must also
        ' be made in the designer text and in Res1_Tick, which resets it, or the toggle stops
        ' matching.
        If cmdActivate.Text = "Activate Restarter" Then
            cmdActivate.Text = "Deactivate Restarter"
            Res1.Enabled = True
            ' On activation the server is launched at once when IsRunning, called with False,
            ' returns False. Res1 then repeats that check on each tick.
            If IsRunning(My.Settings.SName, False) = False Then
                Shell(My.Settings.SName, AppWinStyle.NormalFocus)
            End If
            MsgBox("OTRestarter Activated Auto-Restart", MsgBoxStyle.Information, "Activated")
        ElseIf cmdActivate.Text = "Deactivate Restarter" Then
            cmdActivate.Text = "Activate Restarter"
            Res1.Enabled = False
            MsgBox("OTRestarter Deactivated Auto-Restart", MsgBoxStyle.Information, "Deactivated")
        End If
    End Sub

    Private Sub Res1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Res1.Tick
        ' With cbResCr unchecked, the first tick turns the restarter off and resets the caption
        ' that cmdActivate_Click reads, so activating without that box has no lasting effect.
        If cbResCr.Checked = True Then
            If IsRunning(My.Settings.SName, False) = False Then
                Shell(My.Settings.SName, AppWinStyle.NormalFocus)
            End If
        Else
            Res1.Stop()
            Res1.Enabled = False
            cmdActivate.Text = "Activate Restarter"
            MsgBox("OTRestarter Deactivated Auto-Restart", MsgBoxStyle.Information, "Deactivated")
            MsgBox("NOTE:" & vbCrLf & "OTRestarter has not been configured to" & vbCrLf & _
                       "restart when crashing, that" & vbCrLf & _
                       "means nothing will happend when activated.", MsgBoxStyle.Critical, "NOTE!")
        End If
    End Sub

    Private Sub cmdFaq5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFaq5.Click
        faq5.Show()
    End Sub

    Private Sub Res2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Res2.Tick
        ' Exact text match against the clock label, so the entered time must be typed in the same
        ' form the label shows. Time and Res2 keep the default 100 ms interval, so the match holds
        ' for about ten ticks within that second: only the first of them restarts the server.
        Static matchedBefore As Boolean
        If txtSetRes.Text = TimeLB.Text And Not matchedBefore Then
            ' IsRunning is first called with True and its result is discarded. It is then called
            ' again with False to decide whether to launch the server.
            IsRunning(My.Settings.SName, True)
            If IsRunning(My.Settings.SName, False) = False Then
                Shell(My.Settings.SName, AppWinStyle.NormalFocus)
            End If
            ' With cbMREs unchecked, the restarter fires once and switches itself off. With it
            ' checked, it stays armed for the next time the label shows the same text.
            If cbMREs.Checked = False Then
                cmdRActivate.Text = "Activate Restarter"
                Res2.Enabled = False
                MsgBox("OTRestarter Deactivated Auto-Restart", MsgBoxStyle.Information, "Deactivated")
            End If
        End If
        ' Records whether this tick matched, so the guard above lets a new match through only
        ' after the label has moved past the entered time.
        matchedBefore = txtSetRes.Text = TimeLB.Text
    End Sub

    Private Sub Time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time.Tick
        ' TimeOfDay is turned into text by the default Date-to-String conversion, and txtSetRes
        ' must equal that text exactly.
        TimeLB.Text = TimeOfDay
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox("Restarting Modes : " & vbCrLf & "There is two restarting modes. Auto-Restarting and Timing-Auto Restarting" & vbCrLf & "_" & vbCrLf & "Auto-Restarting is for people who want to restart the server as soon as" & vbCrLf & "it crashes, Good for unstable servers." & vbCrLf & "_" & vbCrLf & "Auto-Timing Restarting is for people who want to restart at decided time" & vbCrLf & "For example, clean the server at a specified time, and save it.", MsgBoxStyle.Information, "F.A.Q #6")
    End Sub

    Private Sub cmdRActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRActivate.Click
        ' Same caption-as-state toggle as cmdActivate_Click, but for Res2, and here the message
        ' box is shown before the launch check.
        If cmdRActivate.Text = "Activate Restarter" Then
            cmdRActivate.Text = "Deactivate Restarter"
            Res2.Enabled = True
            MsgBox("OTRestarter Activated Auto-Restart", MsgBoxStyle.Information, "Activated")
            If IsRunning(My.Settings.SName, False) = False Then
                Shell(My.Settings.SName, AppWinStyle.NormalFocus)
            End If
        ElseIf cmdRActivate.Text = "Deactivate Restarter" Then
            cmdRActivate.Text = "Activate Restarter"
            Res2.Enabled = False
            MsgBox("OTRestarter Deactivated Auto-Restart", MsgBoxStyle.Information, "Deactivated")
        End If

    End Sub

    Private Sub cbMResKill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMResKill.CheckedChanged

    End Sub

    Private Sub cmdCHUPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCHUPD.Click
        ' Reads the saved setting rather than the checkbox, so a manual check runs only when
        ' startup checking was saved off. Disabling the button then blocks a second manual run.
        If My.Settings.CHKUPDSTRT = "False" Then
            status.Enabled = True
            WB.Navigate("http://calrarel.example/otrestarter_version.html")
            cmdCHUPD.Enabled = False
        Else
            MsgBox("You have already ran the auto-updator!", MsgBoxStyle.Information, "Information")
        End If
    End Sub
End Class
