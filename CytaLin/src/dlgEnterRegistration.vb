' Collects an unlock key and a name, checks that both are filled in, validates the key with a
' SerialsManager, and only then writes both to a key file in the application's base folder. Any
' failed check shows an error box and leaves the dialog open so the user can try again.
Imports System.IO
Imports SeriousBit.Licensing

Public Class dlgEnterRegistration

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not FilledIn() Then Exit Sub

        If Not KeyIsValid() Then
            MessageBox.Show("Entered key is invalid!  Try copy <ctrl-c>/pasting <ctrl-v> the key from the email into the key field!" & vbNewLine & vbNewLine & "If you still have problems please email support (support@finance-app.example) and we will assist you.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CreateText replaces any earlier key file; the single line written is the key, a colon,
        ' then the name.
        Dim locFile As StreamWriter = File.CreateText(AppDomain.CurrentDomain.BaseDirectory & "\MFDat.mfk")
        locFile.WriteLine(Me.txtKey.Text & ":" & Me.txtName.Text)
        locFile.Flush()
        locFile.Close()
        ' Setting DialogResult before Close makes the caller's ShowDialog return OK only after the
        ' file is saved.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Function KeyIsValid() As Boolean
        Try
            Dim locSrcMgr As SerialsManager = New SerialsManager("Jordan Example", "YOUR-LICENSE-SERIAL")
            locSrcMgr.PublicKey = "YOUR-PUBLIC-KEY"
            If locSrcMgr.IsValid(Me.txtKey.Text) Then
                Return True
            Else
                Return False
            End If
        Catch Ex As Exception
            ' Any exception while checking counts as an invalid key, so the file is never written.
            MessageBox.Show("There was an error validating the unlock key! Please contact support!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Function FilledIn() As Boolean

        ' The key is checked before the name, so only the first empty field is reported.
        If String.IsNullOrEmpty(Me.txtKey.Text) Then
            MessageBox.Show("You must enter an 'Unlock' key!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If String.IsNullOrEmpty(Me.txtName.Text) Then
            MessageBox.Show("You must enter your name!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True
    End Function
End Class
