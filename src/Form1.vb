' Lays out a name label and five phone-number checkboxes, then asks the user to pick a contact and
' fills those controls from it. The send menu item joins the name with every checked number into
' one text and hands it to Tmail.exe as the body of an SMS, then quits; the other menu item just
' quits.
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsMobile.Forms
Public Class Form1

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Application.Exit()


    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Location = New Point(0, 0)
        Label2.Width = Me.Width
        ' Row n sits at (Label1.Height + 2) * n, so with a 20-pixel label Label1 lands at y=22 and
        ' CheckBox5 at y=132.
        Label1.Location = New Point(0, Label1.Height + 2)
        Label1.Width = Me.Width
        CheckBox1.Location = New Point(0, (Label1.Height + 2) * 2)
        CheckBox1.Width = Me.Width
        CheckBox2.Location = New Point(0, (Label1.Height + 2) * 3)
        CheckBox2.Width = Me.Width
        CheckBox3.Location = New Point(0, (Label1.Height + 2) * 4)
        CheckBox3.Width = Me.Width
        CheckBox4.Location = New Point(0, (Label1.Height + 2) * 5)
        CheckBox4.Width = Me.Width
        CheckBox5.Location = New Point(0, (Label1.Height + 2) * 6)
        CheckBox5.Width = Me.Width

        Dim ccd As New ChooseContactDialog
        Dim drf As DialogResult
        drf = ccd.ShowDialog
        ' With no contact picked there is nothing to send, so only Exit is left.
        MenuItem2.Enabled = (drf = Windows.Forms.DialogResult.OK)
        If (drf = Windows.Forms.DialogResult.OK) Then
            CheckBox1.Text = ccd.SelectedContact.MobileTelephoneNumber
            CheckBox2.Text = ccd.SelectedContact.BusinessTelephoneNumber
            CheckBox3.Text = ccd.SelectedContact.HomeTelephoneNumber
            CheckBox4.Text = ccd.SelectedContact.Business2TelephoneNumber
            CheckBox5.Text = ccd.SelectedContact.Home2TelephoneNumber
            Dim cname As String = ""
            ' An empty or missing first name yields the last name alone, so the label never starts
            ' with a stray space.
            If (ccd.SelectedContact.FirstName = "" Or ccd.SelectedContact.FirstName Is Nothing) Then
                cname = ccd.SelectedContact.LastName
            Else
                cname = ccd.SelectedContact.FirstName + " " + ccd.SelectedContact.LastName
            End If
            Label1.Text = cname
        End If

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The name comes first, then each checked number in checkbox order after a space, e.g.
        ' "Ann Lee 555-1234 555-9876".
        Dim smsmess As String = Label1.Text
        If (CheckBox1.Checked) Then
            smsmess = smsmess + " " + CheckBox1.Text
        End If
        If (CheckBox2.Checked) Then
            smsmess = smsmess + " " + CheckBox2.Text
        End If
        If (CheckBox3.Checked) Then
            smsmess = smsmess + " " + CheckBox3.Text
        End If
        If (CheckBox4.Checked) Then
            smsmess = smsmess + " " + CheckBox4.Text
        End If
        If (CheckBox5.Checked) Then
            smsmess = smsmess + " " + CheckBox5.Text
        End If
        If smsmess IsNot Nothing Then
            ' The body is wrapped in double quotes on the Tmail command line, so a quote inside it
            ' would end the argument early.
            smsmess = smsmess.Replace("""", "'")
        End If
        ' The recipient is left empty and the form closes without waiting for the message to be
        ' sent.
        Process.Start("Tmail.exe", "-service ""SMS"" -to """" -body """ + smsmess + """")
        Application.Exit()
        
    End Sub

End Class
