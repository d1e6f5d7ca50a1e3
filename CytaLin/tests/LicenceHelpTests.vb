Imports CytaLin.My
Imports CytaLin.TransactionsForEnvTableAdapters

' Licence and trial, the Help menu, the table adapter.
Public Class LicenceHelpTests

    ''' <summary>
    ''' The key file is read from the program's own folder; these tests write and delete it there.
    ''' </summary>
    Private Shared ReadOnly KEY_FILE As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MFDat.mfk")

    <Fact>
    Public Sub KeyFileIsRefusedAndStartLogs()
        ' One key:name line; the program still starts unregistered with it.
        IO.File.WriteAllText(KEY_FILE, "ABCD-1234:Ann Example" & vbCrLf)
        Try
            Dim seen As List(Of String) = Nothing
            Dim main As frmMain = StartTests.StartMain(StartTests.NewFile(), seen)
            ' Only one dialog shows at startup and Buy Now stays available, so the key was not
            ' accepted.
            Assert.Equal(1, seen.Count)
            Assert.True(main.BuyNowToolStripMenuItem1.Available)
            main.Close()
        Finally
            ' Runs in Finally so the key file is removed even when an assert fails and cannot
            ' affect other tests.
            IO.File.Delete(KEY_FILE)
        End Try
        Dim sLog As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CytaLin.log")
        ' FileShare.ReadWrite lets the log be read while the program may still hold it open for
        ' writing.
        Using r As New IO.StreamReader(New IO.FileStream(sLog, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Assert.Contains("getManyRecords executing", r.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationDialogChecksKeyAndName()
        ' No key file, so the nag screen opens unregistered.
        IO.File.Delete(KEY_FILE)
        Dim seen As List(Of String) = Nothing
        Dim nag As frmNagScreen = MyProject.Forms.frmNagScreen
        ' Answers: Register on the nag screen, the dialog handler, three OKs for its three
        ' messages, then Continue.
        Using a = Answer(Sub(f) Click(f, "cmdRegister_Click"),
                         Sub(f)
                             Dim d As dlgEnterRegistration = CType(f, dlgEnterRegistration)
                             ' OK with both fields empty asks for the key. With only the key it
                             ' asks for the name, and with both it gives the invalid-key message.
                             ' The first two texts seen are the nag screen and the dialog.
                             Click(d, "OK_Button_Click")
                             d.txtKey.Text = "ABCD-1234"
                             Click(d, "OK_Button_Click")
                             d.txtName.Text = "Ann Example"
                             Click(d, "OK_Button_Click")
                             Click(d, "Cancel_Button_Click")
                         End Sub, Reply(DialogResult.OK), Reply(DialogResult.OK), Reply(DialogResult.OK),
                         Sub(f) Click(f, "cmdContinue_Click"))
            nag.ShowDialog()
            seen = a.Seen
        End Using
        Assert.Equal("You must enter an 'Unlock' key!", seen(2))
        Assert.Equal("You must enter your name!", seen(3))
        Assert.StartsWith("Entered key is invalid!", seen(4))
        ' Cancel leaves the program unregistered, and no key file is written.
        Assert.False(MyProject.Forms.frmNagScreen.reg)
        Assert.False(IO.File.Exists(KEY_FILE))
    End Sub

    ''' <summary>
    ''' Builds one account and one folder, Food, holding iCount transactions of -1, each with its
    ''' own first argument.
    ''' </summary>
    Private Shared Function FileWithTransactions(ByVal iCount As Integer) As String
        Dim sCon As String = StartTests.NewFile()
        Dim oDAO As New DataAccess(sCon)
        oDAO.AddAccount("Checking", AccountTypes.CHECKING, "", "", "")
        oDAO.AddEnvelope("Food", AccountFolderTests.ACCOUNT)
        For i As Integer = 1 To iCount
            oDAO.InsertTransaction(i, "20261201", "Shop", "", AccountFolderTests.FIRST_FOLDER, "-1", AccountFolderTests.ACCOUNT)
        Next
        Return sCon
    End Function

    <Fact>
    Public Sub TrialStopsAddingAt250Transactions()
        ' 249 is one below the trial limit, so adding is still allowed.
        Dim sCon As String = FileWithTransactions(249)
        Dim main As frmMain = StartTests.StartMain(sCon)
        Assert.True(main.cmdAddTransaction.Enabled)
        Assert.False(main.LinkLabel1.Visible)
        main.Close()

        ' The 250th transaction, written directly. On the next start, add and delete are disabled
        ' and both links show.
        Call New DataAccess(sCon).InsertTransaction(0, "20261202", "Shop", "", AccountFolderTests.FIRST_FOLDER, "-1", AccountFolderTests.ACCOUNT)
        main = StartTests.StartMain(sCon)
        Assert.False(main.cmdAddTransaction.Enabled)
        Assert.False(main.cmdDeleteTransaction.Enabled)
        Assert.True(main.LinkLabel1.Visible)
        Assert.True(main.LinkLabel2.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsVersionTrialAndLicence()
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        Dim sVersion As String = "", sReg As String = "", sLicence As String = ""
        Using a = Answer(Sub(f)
                             Dim d As frmAbout = CType(f, frmAbout)
                             ' The version is written when the window manager activates the dialog.
                             Dim until As DateTime = DateTime.Now.AddSeconds(5)
                             ' Pumps the message loop for up to 5 seconds until the label moves
                             ' past its initial "V.".
                             While d.lblVersion.Text = "V." AndAlso DateTime.Now < until
                                 Windows.Forms.Application.DoEvents()
                             End While
                             sVersion = d.lblVersion.Text
                             sReg = d.lblReg.Text
                             ' View Licence opens dlgViewLicense, which the second handler
                             ' answers; Button1 is then pressed on the about form.
                             Click(d, "cmdViewLicense_Click")
                             Click(d, "Button1_Click")
                         End Sub, Sub(f)
                                      sLicence = CType(f, dlgViewLicense).TextBox1.Text
                                      Click(f, "OK_Button_Click")
                                  End Sub)
            Click(main, "AboutToolStripMenuItem2_Click")
        End Using
        Assert.Equal("V." & Windows.Forms.Application.ProductVersion, sVersion)
        Assert.Equal("Unregistered Version", sReg)
        Assert.Contains("250 transactions", sLicence)
        main.Close()
    End Sub

    ''' <summary>
    ''' Points the update check at sUrl through the setting, runs it from the menu and returns the
    ''' text of the result label.
    ''' </summary>
    Private Shared Function CheckUpdates(ByVal main As frmMain, ByVal sUrl As String) As String
        MySettings.Default.UpdateCheckUrl = sUrl
        Dim sResult As String = ""
        Using a = Answer(Sub(f)
                             sResult = CType(f, UpdateCheck).lblResult.Text
                             Click(f, "OK_Button_Click")
                         End Sub)
            Click(main, "CheckForUpdatesInternetAccessRequiredToolStripMenuItem_Click")
        End Using
        Return sResult
    End Function

    <Fact>
    Public Sub CheckForUpdatesComparesVersions()
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        Dim sFile As String = IO.Path.GetTempFileName()
        ' A version far above any real one, with a trailing newline; the result shows it without
        ' the newline.
        IO.File.WriteAllText(sFile, "999.1.0" & vbLf)
        ' A file URI lets the check read the temp file as its version source.
        Assert.Equal("A newer version (999.1.0) is available at http://www.homefinance.example", CheckUpdates(main, New Uri(sFile).AbsoluteUri))
        IO.File.WriteAllText(sFile, Windows.Forms.Application.ProductVersion)
        ' An equal version counts as the newest.
        Assert.Equal("You have the newest version (" & Windows.Forms.Application.ProductVersion & ").", CheckUpdates(main, New Uri(sFile).AbsoluteUri))
        IO.File.Delete(sFile)
        ' With the file deleted, the read fails.
        Assert.StartsWith("Unable to check for updates!", CheckUpdates(main, New Uri(sFile).AbsoluteUri))
        main.Close()
    End Sub

    <Fact>
    Public Sub HelpFileShipsBesideTheProgramAndCalculatorReportsItsAbsence()
        Dim sChm As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "moneyfolders.chm")
        ' A compiled HTML Help file begins with ITSF, so this checks that the help file has that
        ' format, not just that it exists.
        Assert.Equal("ITSF", System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(sChm), 0, 4))
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        Dim seen As List(Of String) = Nothing
        Using a = Answer(Reply(DialogResult.OK))
            ' Calculator cannot be found, so the menu item reports it in a single message.
            Click(main, "CalculatorToolStripMenuItem_Click")
            seen = a.Seen
        End Using
        Assert.Equal({"Unable to find Calculator!"}, seen.ToArray())
        main.Close()
    End Sub

    <Fact>
    Public Sub TableAdapterReadsAndWritesTheTransactionTable()
        Dim sCon As String = FileWithTransactions(2)
        ' The adapter takes its connection from the setting, pointed here at a file holding two
        ' transactions.
        MySettings.Default.CytaLinConnectionString = sCon
        Dim ta As New TransactionTableAdapter()
        ' Insert returns the rows affected. Folder FIRST_FOLDER + 5 holds only this row, so the
        ' query below finds it alone.
        Assert.Equal(1, ta.Insert("77", "20261210", "Adapter", "memo", AccountFolderTests.FIRST_FOLDER + 5, 12.5D, AccountFolderTests.ACCOUNT, "N"))
        Dim ds As New TransactionsForEnv()
        Dim dt As TransactionsForEnv.TransactionDataTable = CType(ds.Tables("Transaction"), TransactionsForEnv.TransactionDataTable)
        Assert.Equal(3, ta.Fill(dt))
        Assert.Equal(3, ta.GetData().Rows.Count)
        ' Generated adapters clear the table before filling by default, so dt now holds only the
        ' inserted row and Rows(0) is that row.
        Assert.Equal(1, ta.TransactionsByEnvelopeAndAccount(dt, AccountFolderTests.FIRST_FOLDER + 5, AccountFolderTests.ACCOUNT))
        Dim row As DataRow = dt.Rows(0)
        Dim iIdent As Integer = CInt(row("ident"))
        Assert.Equal(12.5D, row("Amount"))
        row("Memo") = "changed"
        ' Update writes only changed rows, and one row changed here.
        Assert.Equal(1, ta.Update(ds))
        ta.Fill(dt)
        ' Rows.Find works because ident is the table's primary key.
        Assert.Equal("changed", dt.Rows.Find(iIdent)("Memo"))
        ' This overload changes the row whose ident is passed as the last argument.
        Assert.Equal(1, ta.Update("1", "20261211", "Direct", "", AccountFolderTests.FIRST_FOLDER, 3D, AccountFolderTests.ACCOUNT, "C", iIdent))
        ta.Fill(dt)
        Assert.Equal("Direct", dt.Rows.Find(iIdent)("PayTo"))
        Assert.Equal(1, ta.Delete(iIdent))
        Assert.Equal(2, ta.GetData().Rows.Count)
        ' A Nothing date throws ArgumentNullException instead of inserting a row.
        Assert.Throws(Of ArgumentNullException)(Sub() ta.Insert("1", Nothing, "", "", 0, 1D, 0, "N"))
    End Sub

End Class
