' Stand-in for the phone's Microsoft.WindowsMobile.PocketOutlook.Contact: only the members that Form1 reads.
Namespace Microsoft.WindowsMobile.PocketOutlook

    Public Class Contact
        Public Property FirstName As String
        Public Property LastName As String
        Public Property MobileTelephoneNumber As String
        Public Property BusinessTelephoneNumber As String
        Public Property HomeTelephoneNumber As String
        Public Property Business2TelephoneNumber As String
        Public Property Home2TelephoneNumber As String
    End Class

End Namespace
