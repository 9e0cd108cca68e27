Imports System.Reflection

''' <summary>
''' Plays the user: presses the named button of each message box that opens (OK where none is
''' named for its title, else its last), keeps what each box said as "title: text", and picks a
''' file in a file dialog when asked to.
''' </summary>
Friend Class Person
    Implements IDisposable

    Public ReadOnly Boxes As New List(Of String)
    Private ReadOnly answers As New Dictionary(Of String, String)
    Private ReadOnly answered As New HashSet(Of Form)
    Private picking As FileDialog, toPick As String
    Private WithEvents eyes As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray titlesAndButtons() As String)
        For i As Integer = 0 To titlesAndButtons.Length - 1 Step 2
            answers(titlesAndButtons(i)) = titlesAndButtons(i + 1)
        Next
        eyes.Start()
    End Sub

    ''' <summary>When the dialog opens, types the file's name into it and presses Open.</summary>
    Public Sub Pick(ByVal dialog As FileDialog, ByVal file As String)
        picking = dialog
        toPick = file
    End Sub

    Private Shared Function Part(ByVal dialog As FileDialog, ByVal name As String) As Control
        Return CType(GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Control)
    End Function

    Private Sub eyes_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles eyes.Tick
        If picking IsNot Nothing AndAlso Part(picking, "openSaveButton").Visible Then
            Part(picking, "fileNameComboBox").Text = toPick
            CType(Part(picking, "openSaveButton"), Button).PerformClick()
            picking = Nothing
        End If
        For Each box As Form In Application.OpenForms
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible AndAlso answered.Add(box) Then
                Boxes.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                Dim wanted As String = If(answers.ContainsKey(box.Text), answers(box.Text), "OK")
                Dim buttons As List(Of Button) = box.Controls.OfType(Of Button)().ToList()
                Dim pressed As Button = buttons.Find(Function(button) button.Text = wanted)
                ' A box nobody expected gets its last button (No or Cancel), so no test waits on it.
                If pressed Is Nothing Then pressed = buttons(buttons.Count - 1)
                pressed.PerformClick()
                Return
            End If
        Next
    End Sub

    ''' <summary>Lets the program run, its timers and boxes included, until done() holds.</summary>
    Public Shared Sub WaitUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Not done()
            Assert.True(Date.Now < deadline, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        eyes.Dispose()
    End Sub
End Class
