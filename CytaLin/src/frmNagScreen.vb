''' <summary>
''' Startup trial notice whose reg property tells the caller whether the user registered. Load fills
''' the message label. Register opens the registration dialog and, on OK, sets reg and closes.
''' Continue closes and leaves reg as it was. Buy Now opens a web page and keeps the dialog open.
''' </summary>
Public Class frmNagScreen

    Public Property reg() As Boolean
        Get
            Return bReg
        End Get
        Set(ByVal value As Boolean)
            bReg = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for reg; it starts False, so closing without registering reports the user as
    ''' unregistered.
    ''' </summary>
    Private bReg As Boolean = False

    Private Sub frmNagScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The notice text, including the 250-transaction trial limit, is put together each time
        ' the form loads.
        Dim sNag As String = "We hope you are enjoying your fully functional free trial of Money Folders Personal Finance! "
        sNag += "During the trial you will have access to all the features the software has to offer!  However, you " _
                & "will be shown this nag screen on startup and will be limited to a total of 250 transactions.  If you have " _
                & "any questions then please shoot us an email.  Our goal " _
                & "is to deliver the absolute best budgeting/register software on the market today."
        Me.lblNag.Text = sNag
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        ' Closing ends a ShowDialog without disposing the form, so the caller can still read reg.
        Me.Close()

    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click

        ' Any result other than OK keeps the notice open so the user can choose again.
        Dim dr As DialogResult = dlgEnterRegistration.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            ' Set before closing so the caller sees it when ShowDialog returns.
            Me.bReg = True
            Me.Close()
        End If

    End Sub

    Private Sub cmdBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuyNow.Click

        System.Diagnostics.Process.Start("http://www.homefinance.example")

    End Sub

End Class
