''' <summary>
''' Drives Form1 end to end through its real message loop. Each test writes a one-contact
''' Contacts.csv for the chooser stub. RunForm then runs Form1 on its own STA thread, where a timer
''' answers the chooser, ticks boxes and presses menu items. The tests check the captured label and
''' box texts and what the Tmail stub appended to Tmail.txt. They use menu item 1 as Send SMS and
''' item 0 to exit.
''' </summary>
Public Class Form1Tests

    Private Const Header As String = "FirstName,LastName,MobileTelephoneNumber,BusinessTelephoneNumber,HomeTelephoneNumber,Business2TelephoneNumber,Home2TelephoneNumber"

    ' Runs Form1 as the program does (Application.Run), answers the chooser as a user would (picks
    ' the contact listed as pick and presses OK, or presses Cancel when pick is Nothing), ticks the
    ' boxes numbered in ticks, then presses the menu items numbered in presses, each one only if it
    ' is enabled. Returns the texts of the name label and the five boxes as they stood before the
    ' presses, once the message loop has ended.
    Private Shared Function RunForm(ByVal contact As String, ByVal pick As String, ByVal ticks As Integer(), ByVal presses As Integer()) As String()
        ' Column order in Header decides where each number lands: with Anna,Berg,+101,…,+105 the
        ' stub sets MobileTelephoneNumber to +101 through Home2TelephoneNumber to +105, which the
        ' tests expect in CheckBox1 to CheckBox5.
        File.WriteAllText("Contacts.csv", Header + Environment.NewLine + contact + Environment.NewLine)
        Dim texts As String() = Nothing
        Dim failure As Exception = Nothing
        Dim loopThread As New Threading.Thread(
            Sub()
                Try
                    Dim form As New Insert_Contacts.Form1
                    Dim timer As New Timer With {.Interval = 200}
                    AddHandler timer.Tick,
                        Sub()
                            ' The tick runs on the loop thread, also inside the chooser's modal
                            ' loop, which is how it reaches the dialog; the timer keeps firing
                            ' until Form1 itself is visible.
                            Dim dialog = Application.OpenForms.OfType(Of ChooseContactDialog)().FirstOrDefault(Function(d) d.Visible)
                            If dialog IsNot Nothing Then
                                If pick Is Nothing Then
                                    CType(dialog.Controls("CancelButton"), Button).PerformClick()
                                Else
                                    Dim list = CType(dialog.Controls("ContactList"), ListBox)
                                    ' IndexOf gives -1 for a name not listed; the stub's OK then
                                    ' does nothing, the dialog stays open and the Join below times
                                    ' out.
                                    list.SelectedIndex = list.Items.IndexOf(pick)
                                    CType(dialog.Controls("OkButton"), Button).PerformClick()
                                End If
                            ElseIf form.Visible Then
                                ' Stopped first so boxes are ticked and items pressed once only;
                                ' texts are read before the presses, which may close the form.
                                timer.Stop()
                                For Each i As Integer In ticks
                                    CType(form.Controls("CheckBox" & i), CheckBox).Checked = True
                                Next
                                texts = {"Label1", "CheckBox1", "CheckBox2", "CheckBox3", "CheckBox4", "CheckBox5"}.Select(Function(name) form.Controls(name).Text).ToArray()
                                For Each press As Integer In presses
                                    If form.Menu.MenuItems(press).Enabled Then form.Menu.MenuItems(press).PerformClick()
                                Next
                            End If
                        End Sub
                    timer.Start()
                    Application.Run(form)
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        loopThread.SetApartmentState(Threading.ApartmentState.STA)
        loopThread.Start()
        ' A loop that never ends fails the test after 30 seconds instead of hanging it.
        Assert.True(loopThread.Join(30000), "the message loop did not end")
        ' An exception on the loop thread would not reach the test runner, so it is kept and
        ' rethrown here.
        If failure IsNot Nothing Then Throw failure
        Return texts
    End Function

    <Theory>
    <InlineData("Anna,Berg,+101,+102,+103,+104,+105", "Anna Berg")>
    <InlineData(",Ortega,+101,+102,+103,+104,+105", "Ortega")>
    Public Sub PickedContactFillsNameAndNumbers(ByVal contact As String, ByVal name As String)
        Assert.Equal({name, "+101", "+102", "+103", "+104", "+105"}, RunForm(contact, name, {}, {0}))
    End Sub

    <Fact>
    Public Sub CancelKeepsFormTextsSendsNothingAndExitEndsTheLoop()
        File.Delete("Tmail.txt")
        Assert.Equal({"Label1", "Mobile Number", "Work Number", "Home Number", "Work2 Number", "Home2 Number"},
                     RunForm("Anna,Berg,+101,+102,+103,+104,+105", Nothing, {1}, {1, 0}))
        ' Gives any Tmail process started by Send SMS time to write before the file's absence is
        ' checked.
        Threading.Thread.Sleep(3000)
        Assert.False(File.Exists("Tmail.txt"), "Send SMS sent a message with no contact picked")
    End Sub

    <Fact>
    Public Sub SendSmsHandsNameAndCheckedNumbersToTmail()
        File.Delete("Tmail.txt")
        RunForm("Jo ""JJ"",Doe,+101,+102,+103,+104,+105", "Jo ""JJ"" Doe", {2, 4}, {1})
        Dim waited As Integer = 0
        ' Polls every 100 ms for up to 20 seconds, since Tmail.txt is written by the Tmail
        ' program, not by this thread.
        While Not File.Exists("Tmail.txt") AndAlso waited < 20000
            Threading.Thread.Sleep(100)
            waited += 100
        End While
        ' Expected: service SMS, an empty -to value, and a body of the name with its double quotes
        ' turned single, then the numbers of ticked boxes 2 and 4.
        Assert.Equal({"SMS" + vbTab + vbTab + "Jo 'JJ' Doe +102 +104"}, File.ReadAllLines("Tmail.txt"))
    End Sub

End Class
