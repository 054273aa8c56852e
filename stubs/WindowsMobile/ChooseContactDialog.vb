' Stand-in for the phone's contact chooser, Microsoft.WindowsMobile.Forms.ChooseContactDialog.
' The phone's contact store is here Contacts.csv in the current folder: a header line naming
' Contact members, then one contact a line, read when the dialog opens.
Imports Microsoft.WindowsMobile.PocketOutlook

Namespace Microsoft.WindowsMobile.Forms

    Public Class ChooseContactDialog
        Inherits Form

        Private ReadOnly contacts As New List(Of Contact)
        Private ReadOnly ContactList As New ListBox With {.Name = "ContactList", .Dock = DockStyle.Fill}
        Private WithEvents OkButton As New Button With {.Name = "OkButton", .Text = "OK", .Dock = DockStyle.Bottom}
        Private ReadOnly CancelButtonControl As New Button With {.Name = "CancelButton", .Text = "Cancel", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}

        Public Property SelectedContact As Contact

        Public Sub New()
            Text = "Choose Contact"
            Controls.Add(ContactList)
            Controls.Add(OkButton)
            Controls.Add(CancelButtonControl)
            AcceptButton = OkButton
            CancelButton = CancelButtonControl
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            Dim lines As String() = File.ReadAllLines("Contacts.csv")
            Dim header As String() = lines(0).Split(","c)
            For Each line As String In lines.Skip(1)
                If line.Trim() = "" Then Continue For
                Dim fields As String() = line.Split(","c)
                Dim c As New Contact
                For i As Integer = 0 To Math.Min(header.Length, fields.Length) - 1
                    CallByName(c, header(i).Trim(), CallType.Let, fields(i))
                Next
                contacts.Add(c)
                ContactList.Items.Add((c.FirstName + " " + c.LastName).Trim())
            Next
            MyBase.OnLoad(e)
        End Sub

        Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
            If ContactList.SelectedIndex >= 0 Then
                SelectedContact = contacts(ContactList.SelectedIndex)
                DialogResult = DialogResult.OK
            End If
        End Sub

    End Class

End Namespace
