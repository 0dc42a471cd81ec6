''' <summary>
''' About dialog whose close button closes the form and whose link label passes the project web
''' address to OpenInShell.
''' </summary>
Public NotInheritable Class frmAbout
    Dim CreditsText As String
    Dim Credits() As String
    Dim Index As Long
    Dim ShowState As Long
    Dim HDC As Long

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub llblMySite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblMySite.LinkClicked
        OpenInShell("http://evdelix.example/projects/evdelix/")
    End Sub
End Class
