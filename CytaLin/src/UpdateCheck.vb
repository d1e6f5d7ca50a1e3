''' <summary>
''' Reads the newest version number (one line such as 1.2.0) from the address in
''' My.Settings.UpdateCheckUrl and compares it with this program's version.
''' </summary>
Public Class UpdateCheck

    Private Sub UpdateCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sNewest As String
        Dim vNewest As Version
        Try
            Using wc As New System.Net.WebClient()
                sNewest = wc.DownloadString(My.Settings.UpdateCheckUrl).Trim()
            End Using
            vNewest = New Version(sNewest)
        Catch ex As Exception
            lblResult.Text = "Unable to check for updates! Internet access is required to check for a newer version."
            Exit Sub
        End Try

        If vNewest > New Version(Application.ProductVersion) Then
            lblResult.Text = "A newer version (" & sNewest & ") is available at http://www.homefinance.example"
        Else
            lblResult.Text = "You have the newest version (" & Application.ProductVersion & ")."
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Closed rather than hidden, so the next check reads the address again.
        Me.Close()
    End Sub
End Class
