<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdfUP = New System.Windows.Forms.Button
        Me.cmdFDown = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GB_TimeR = New System.Windows.Forms.GroupBox
        Me.cmdFaq4 = New System.Windows.Forms.Button
        Me.cbMResKill = New System.Windows.Forms.CheckBox
        Me.cmdFaq1 = New System.Windows.Forms.Button
        Me.cbMREs = New System.Windows.Forms.CheckBox
        Me.cmdRActivate = New System.Windows.Forms.Button
        Me.txtSetRes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TimeLB = New System.Windows.Forms.Label
        Me.RB_TimeR = New System.Windows.Forms.RadioButton
        Me.RB_AR = New System.Windows.Forms.RadioButton
        Me.GB_AR = New System.Windows.Forms.GroupBox
        Me.cmdActivate = New System.Windows.Forms.Button
        Me.cmdFaq3 = New System.Windows.Forms.Button
        Me.cbResKill = New System.Windows.Forms.CheckBox
        Me.cmdFaq2 = New System.Windows.Forms.Button
        Me.cbResCr = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdSite1 = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdFaq5 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSName = New System.Windows.Forms.TextBox
        Me.cb_CHUPDSTRT = New System.Windows.Forms.CheckBox
        Me.cmdSaveS = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtSFolder = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PB_DP = New System.Windows.Forms.ProgressBar
        Me.txtDUpdate = New System.Windows.Forms.RichTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.status = New System.Windows.Forms.Timer(Me.components)
        Me.WB = New System.Windows.Forms.WebBrowser
        Me.vCheck = New System.Windows.Forms.Timer(Me.components)
        Me.SFolder = New System.Windows.Forms.OpenFileDialog
        Me.Res1 = New System.Windows.Forms.Timer(Me.components)
        Me.Time = New System.Windows.Forms.Timer(Me.components)
        Me.Res2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdCHUPD = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GB_TimeR.SuspendLayout()
        Me.GB_AR.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(466, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmdfUP
        '
        Me.cmdfUP.Image = CType(resources.GetObject("cmdfUP.Image"), System.Drawing.Image)
        Me.cmdfUP.Location = New System.Drawing.Point(-2, 100)
        Me.cmdfUP.Name = "cmdfUP"
        Me.cmdfUP.Size = New System.Drawing.Size(466, 23)
        Me.cmdfUP.TabIndex = 1
        Me.cmdfUP.UseVisualStyleBackColor = True
        Me.cmdfUP.Visible = False
        '
        'cmdFDown
        '
        Me.cmdFDown.Image = CType(resources.GetObject("cmdFDown.Image"), System.Drawing.Image)
        Me.cmdFDown.Location = New System.Drawing.Point(-2, 100)
        Me.cmdFDown.Name = "cmdFDown"
        Me.cmdFDown.Size = New System.Drawing.Size(466, 23)
        Me.cmdFDown.TabIndex = 2
        Me.cmdFDown.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 123)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(466, 201)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.GB_TimeR)
        Me.TabPage1.Controls.Add(Me.RB_TimeR)
        Me.TabPage1.Controls.Add(Me.RB_AR)
        Me.TabPage1.Controls.Add(Me.GB_AR)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(458, 175)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Controls"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GB_TimeR
        '
        Me.GB_TimeR.Controls.Add(Me.cmdFaq4)
        Me.GB_TimeR.Controls.Add(Me.cbMResKill)
        Me.GB_TimeR.Controls.Add(Me.cmdFaq1)
        Me.GB_TimeR.Controls.Add(Me.cbMREs)
        Me.GB_TimeR.Controls.Add(Me.cmdRActivate)
        Me.GB_TimeR.Controls.Add(Me.txtSetRes)
        Me.GB_TimeR.Controls.Add(Me.Label3)
        Me.GB_TimeR.Controls.Add(Me.TimeLB)
        Me.GB_TimeR.Location = New System.Drawing.Point(230, 20)
        Me.GB_TimeR.Name = "GB_TimeR"
        Me.GB_TimeR.Size = New System.Drawing.Size(222, 133)
        Me.GB_TimeR.TabIndex = 2
        Me.GB_TimeR.TabStop = False
        '
        'cmdFaq4
        '
        Me.cmdFaq4.Location = New System.Drawing.Point(164, 75)
        Me.cmdFaq4.Name = "cmdFaq4"
        Me.cmdFaq4.Size = New System.Drawing.Size(19, 23)
        Me.cmdFaq4.TabIndex = 4
        Me.cmdFaq4.Text = "?"
        Me.cmdFaq4.UseVisualStyleBackColor = True
        '
        'cbMResKill
        '
        Me.cbMResKill.AutoSize = True
        Me.cbMResKill.Location = New System.Drawing.Point(6, 81)
        Me.cbMResKill.Name = "cbMResKill"
        Me.cbMResKill.Size = New System.Drawing.Size(135, 17)
        Me.cbMResKill.TabIndex = 6
        Me.cbMResKill.Text = "Shutdown when restart"
        Me.cbMResKill.UseVisualStyleBackColor = True
        '
        'cmdFaq1
        '
        Me.cmdFaq1.Location = New System.Drawing.Point(164, 53)
        Me.cmdFaq1.Name = "cmdFaq1"
        Me.cmdFaq1.Size = New System.Drawing.Size(19, 23)
        Me.cmdFaq1.TabIndex = 5
        Me.cmdFaq1.Text = "?"
        Me.cmdFaq1.UseVisualStyleBackColor = True
        '
        'cbMREs
        '
        Me.cbMREs.AutoSize = True
        Me.cbMREs.Location = New System.Drawing.Point(6, 56)
        Me.cbMREs.Name = "cbMREs"
        Me.cbMREs.Size = New System.Drawing.Size(158, 17)
        Me.cbMREs.TabIndex = 4
        Me.cbMREs.Text = "Restart without deactivating"
        Me.cbMREs.UseVisualStyleBackColor = True
        '
        'cmdRActivate
        '
        Me.cmdRActivate.Image = CType(resources.GetObject("cmdRActivate.Image"), System.Drawing.Image)
        Me.cmdRActivate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRActivate.Location = New System.Drawing.Point(6, 104)
        Me.cmdRActivate.Name = "cmdRActivate"
        Me.cmdRActivate.Size = New System.Drawing.Size(210, 23)
        Me.cmdRActivate.TabIndex = 3
        Me.cmdRActivate.Text = "Activate Restarter"
        Me.cmdRActivate.UseVisualStyleBackColor = True
        '
        'txtSetRes
        '
        Me.txtSetRes.Location = New System.Drawing.Point(6, 32)
        Me.txtSetRes.MaxLength = 8
        Me.txtSetRes.Name = "txtSetRes"
        Me.txtSetRes.Size = New System.Drawing.Size(59, 20)
        Me.txtSetRes.TabIndex = 2
        Me.txtSetRes.Text = "00:00:00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Restart at :"
        '
        'TimeLB
        '
        Me.TimeLB.AutoSize = True
        Me.TimeLB.Location = New System.Drawing.Point(170, 16)
        Me.TimeLB.Name = "TimeLB"
        Me.TimeLB.Size = New System.Drawing.Size(49, 13)
        Me.TimeLB.TabIndex = 0
        Me.TimeLB.Text = "00:00:00"
        '
        'RB_TimeR
        '
        Me.RB_TimeR.AutoSize = True
        Me.RB_TimeR.Location = New System.Drawing.Point(281, 3)
        Me.RB_TimeR.Name = "RB_TimeR"
        Me.RB_TimeR.Size = New System.Drawing.Size(132, 17)
        Me.RB_TimeR.TabIndex = 3
        Me.RB_TimeR.Text = "Auto-Timing Restarting"
        Me.RB_TimeR.UseVisualStyleBackColor = True
        '
        'RB_AR
        '
        Me.RB_AR.AutoSize = True
        Me.RB_AR.Checked = True
        Me.RB_AR.Location = New System.Drawing.Point(54, 2)
        Me.RB_AR.Name = "RB_AR"
        Me.RB_AR.Size = New System.Drawing.Size(98, 17)
        Me.RB_AR.TabIndex = 2
        Me.RB_AR.TabStop = True
        Me.RB_AR.Text = "Auto-Restarting"
        Me.RB_AR.UseVisualStyleBackColor = True
        '
        'GB_AR
        '
        Me.GB_AR.Controls.Add(Me.cmdActivate)
        Me.GB_AR.Controls.Add(Me.cmdFaq3)
        Me.GB_AR.Controls.Add(Me.cbResKill)
        Me.GB_AR.Controls.Add(Me.cmdFaq2)
        Me.GB_AR.Controls.Add(Me.cbResCr)
        Me.GB_AR.Location = New System.Drawing.Point(6, 20)
        Me.GB_AR.Name = "GB_AR"
        Me.GB_AR.Size = New System.Drawing.Size(218, 133)
        Me.GB_AR.TabIndex = 1
        Me.GB_AR.TabStop = False
        '
        'cmdActivate
        '
        Me.cmdActivate.Image = CType(resources.GetObject("cmdActivate.Image"), System.Drawing.Image)
        Me.cmdActivate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdActivate.Location = New System.Drawing.Point(4, 107)
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(210, 23)
        Me.cmdActivate.TabIndex = 7
        Me.cmdActivate.Text = "Activate Restarter"
        Me.cmdActivate.UseVisualStyleBackColor = True
        '
        'cmdFaq3
        '
        Me.cmdFaq3.Location = New System.Drawing.Point(137, 32)
        Me.cmdFaq3.Name = "cmdFaq3"
        Me.cmdFaq3.Size = New System.Drawing.Size(19, 23)
        Me.cmdFaq3.TabIndex = 3
        Me.cmdFaq3.Text = "?"
        Me.cmdFaq3.UseVisualStyleBackColor = True
        '
        'cbResKill
        '
        Me.cbResKill.AutoSize = True
        Me.cbResKill.Location = New System.Drawing.Point(4, 35)
        Me.cbResKill.Name = "cbResKill"
        Me.cbResKill.Size = New System.Drawing.Size(135, 17)
        Me.cbResKill.TabIndex = 2
        Me.cbResKill.Text = "Shutdown when restart"
        Me.cbResKill.UseVisualStyleBackColor = True
        '
        'cmdFaq2
        '
        Me.cmdFaq2.Location = New System.Drawing.Point(137, 8)
        Me.cmdFaq2.Name = "cmdFaq2"
        Me.cmdFaq2.Size = New System.Drawing.Size(19, 23)
        Me.cmdFaq2.TabIndex = 1
        Me.cmdFaq2.Text = "?"
        Me.cmdFaq2.UseVisualStyleBackColor = True
        '
        'cbResCr
        '
        Me.cbResCr.AutoSize = True
        Me.cbResCr.Checked = True
        Me.cbResCr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbResCr.Location = New System.Drawing.Point(4, 12)
        Me.cbResCr.Name = "cbResCr"
        Me.cbResCr.Size = New System.Drawing.Size(118, 17)
        Me.cbResCr.TabIndex = 0
        Me.cbResCr.Text = "Restart when crash"
        Me.cbResCr.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdSite1)
        Me.TabPage2.Controls.Add(Me.RichTextBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(458, 175)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "About"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdSite1
        '
        Me.cmdSite1.Location = New System.Drawing.Point(3, 131)
        Me.cmdSite1.Name = "cmdSite1"
        Me.cmdSite1.Size = New System.Drawing.Size(446, 23)
        Me.cmdSite1.TabIndex = 1
        Me.cmdSite1.Text = "Visit TelreBex"
        Me.cmdSite1.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(452, 127)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(458, 175)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdFaq5)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtSName)
        Me.GroupBox1.Controls.Add(Me.cb_CHUPDSTRT)
        Me.GroupBox1.Controls.Add(Me.cmdSaveS)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtSFolder)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 142)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmdFaq5
        '
        Me.cmdFaq5.Location = New System.Drawing.Point(402, 66)
        Me.cmdFaq5.Name = "cmdFaq5"
        Me.cmdFaq5.Size = New System.Drawing.Size(18, 23)
        Me.cmdFaq5.TabIndex = 10
        Me.cmdFaq5.Text = "?"
        Me.cmdFaq5.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(107, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = ".EXE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(145, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "(REQUIRED)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Server Executable Name :"
        '
        'txtSName
        '
        Me.txtSName.Location = New System.Drawing.Point(6, 64)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(95, 20)
        Me.txtSName.TabIndex = 6
        Me.txtSName.Text = "OTServ"
        '
        'cb_CHUPDSTRT
        '
        Me.cb_CHUPDSTRT.AutoSize = True
        Me.cb_CHUPDSTRT.Checked = True
        Me.cb_CHUPDSTRT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_CHUPDSTRT.Location = New System.Drawing.Point(8, 90)
        Me.cb_CHUPDSTRT.Name = "cb_CHUPDSTRT"
        Me.cb_CHUPDSTRT.Size = New System.Drawing.Size(251, 17)
        Me.cb_CHUPDSTRT.TabIndex = 5
        Me.cb_CHUPDSTRT.Text = "Check for update everytime OTRestarter starts?"
        Me.cb_CHUPDSTRT.UseVisualStyleBackColor = True
        '
        'cmdSaveS
        '
        Me.cmdSaveS.Image = CType(resources.GetObject("cmdSaveS.Image"), System.Drawing.Image)
        Me.cmdSaveS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveS.Location = New System.Drawing.Point(194, 113)
        Me.cmdSaveS.Name = "cmdSaveS"
        Me.cmdSaveS.Size = New System.Drawing.Size(252, 23)
        Me.cmdSaveS.TabIndex = 4
        Me.cmdSaveS.Text = "Save Settings"
        Me.cmdSaveS.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(80, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "(REQUIRED)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(402, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtSFolder
        '
        Me.txtSFolder.Location = New System.Drawing.Point(7, 27)
        Me.txtSFolder.Name = "txtSFolder"
        Me.txtSFolder.Size = New System.Drawing.Size(393, 20)
        Me.txtSFolder.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Server Path :"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(458, 175)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Auto-Updator"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCHUPD)
        Me.GroupBox2.Controls.Add(Me.PB_DP)
        Me.GroupBox2.Controls.Add(Me.txtDUpdate)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 169)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'PB_DP
        '
        Me.PB_DP.Location = New System.Drawing.Point(7, 17)
        Me.PB_DP.Name = "PB_DP"
        Me.PB_DP.Size = New System.Drawing.Size(439, 10)
        Me.PB_DP.TabIndex = 1
        '
        'txtDUpdate
        '
        Me.txtDUpdate.BackColor = System.Drawing.Color.Black
        Me.txtDUpdate.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDUpdate.ForeColor = System.Drawing.Color.White
        Me.txtDUpdate.Location = New System.Drawing.Point(7, 27)
        Me.txtDUpdate.Name = "txtDUpdate"
        Me.txtDUpdate.ReadOnly = True
        Me.txtDUpdate.Size = New System.Drawing.Size(439, 115)
        Me.txtDUpdate.TabIndex = 0
        Me.txtDUpdate.Text = "## Auto Updator ##" & Global.Microsoft.VisualBasic.ChrW(10) & "NOTE : It's recommended to have auto-update" & Global.Microsoft.VisualBasic.ChrW(10) & "when starting OTRestarter enable" & _
            "d."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(414, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "V2.0.3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Location = New System.Drawing.Point(227, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "TELREBEX.INC.SE      "
        '
        'status
        '
        '
        'WB
        '
        Me.WB.Location = New System.Drawing.Point(34, 330)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(70, 20)
        Me.WB.TabIndex = 6
        '
        'vCheck
        '
        Me.vCheck.Interval = 10000
        '
        'SFolder
        '
        Me.SFolder.FileName = "Server"
        Me.SFolder.Filter = "Executable|*.exe"
        '
        'Res1
        '
        '
        'Time
        '
        '
        'Res2
        '
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(429, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 21)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cmdCHUPD
        '
        Me.cmdCHUPD.Location = New System.Drawing.Point(291, 142)
        Me.cmdCHUPD.Name = "cmdCHUPD"
        Me.cmdCHUPD.Size = New System.Drawing.Size(154, 23)
        Me.cmdCHUPD.TabIndex = 2
        Me.cmdCHUPD.Text = "Check for update"
        Me.cmdCHUPD.UseVisualStyleBackColor = True
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 322)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdFDown)
        Me.Controls.Add(Me.cmdfUP)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "main"
        Me.Text = "OTRestarter - V2.0.3"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GB_TimeR.ResumeLayout(False)
        Me.GB_TimeR.PerformLayout()
        Me.GB_AR.ResumeLayout(False)
        Me.GB_AR.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdfUP As System.Windows.Forms.Button
    Friend WithEvents cmdFDown As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSite1 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RB_AR As System.Windows.Forms.RadioButton
    Friend WithEvents GB_AR As System.Windows.Forms.GroupBox
    Friend WithEvents RB_TimeR As System.Windows.Forms.RadioButton
    Friend WithEvents GB_TimeR As System.Windows.Forms.GroupBox
    Friend WithEvents txtSetRes As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimeLB As System.Windows.Forms.Label
    Friend WithEvents cmdFaq1 As System.Windows.Forms.Button
    Friend WithEvents cbMREs As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRActivate As System.Windows.Forms.Button
    Friend WithEvents cmdFaq2 As System.Windows.Forms.Button
    Friend WithEvents cbResCr As System.Windows.Forms.CheckBox
    Friend WithEvents cbMResKill As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFaq3 As System.Windows.Forms.Button
    Friend WithEvents cbResKill As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFaq4 As System.Windows.Forms.Button
    Friend WithEvents cmdActivate As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtSFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSaveS As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PB_DP As System.Windows.Forms.ProgressBar
    Friend WithEvents txtDUpdate As System.Windows.Forms.RichTextBox
    Friend WithEvents status As System.Windows.Forms.Timer
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents vCheck As System.Windows.Forms.Timer
    Friend WithEvents cb_CHUPDSTRT As System.Windows.Forms.CheckBox
    Friend WithEvents SFolder As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Res1 As System.Windows.Forms.Timer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents cmdFaq5 As System.Windows.Forms.Button
    Friend WithEvents Time As System.Windows.Forms.Timer
    Friend WithEvents Res2 As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdCHUPD As System.Windows.Forms.Button

End Class
