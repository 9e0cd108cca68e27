<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class faq5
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 78)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Server Executable Name :" & Global.Microsoft.VisualBasic.ChrW(10) & _
            "This is the name of the server's .EXE file" & Global.Microsoft.VisualBasic.ChrW(10) & _
            "without "".EXE"", for example OTServ." & Global.Microsoft.VisualBasic.ChrW(10) & _
            "The restarter looks for this name among" & Global.Microsoft.VisualBasic.ChrW(10) & _
            "the running programs, and starts it" & Global.Microsoft.VisualBasic.ChrW(10) & _
            "when it is not running."
        '
        'faq5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 96)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "faq5"
        Me.Text = "F.A.Q - #5"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
