Imports System.ComponentModel
Imports CytaLin.My
Imports DataAccessObject

' Accounts and folders in the main window.
Public Class AccountFolderTests

    ''' <summary>
    ''' Both constants share one value. The tests rely on the data file giving the first account and
    ''' first folder this number, and each later folder one more, so FIRST_FOLDER + n is the folder
    ''' at position n in the StartWithFolders list.
    ''' </summary>
    Friend Const ACCOUNT As Integer = -2100000000
    Friend Const FIRST_FOLDER As Integer = -2100000000

    ' A data file with one account and the given folders, the first folder holding 100.00.
    Friend Shared Function StartWithFolders(ByVal ParamArray folders() As String) As frmMain
        ' Each call starts a fresh data file, so no state from another test carries over.
        Dim sCon As String = StartTests.NewFile()
        Dim oDAO As New DataAccess(sCon)
        oDAO.AddAccount("Checking", AccountTypes.CHECKING, "http://bank.example", "", "")
        For Each sName As String In folders
            oDAO.AddEnvelope(sName, ACCOUNT)
        Next
        ' The 100 is credited only to the first folder, so every other folder starts at zero. With
        ' no folders there is nowhere to put it, so no transaction is written.
        If folders.Length > 0 Then oDAO.InsertTransaction(0, "20261201", "Pay", "", FIRST_FOLDER, "100", ACCOUNT)
        ' The form is started only after all rows are written, so its first load already shows
        ' them.
        Return StartTests.StartMain(sCon)
    End Function

    ''' <summary>
    ''' Reads the form's private m_DAO field through GetPrivate. Tests can then add rows behind the
    ''' form's back, but ReloadEverything must run before the form shows them.
    ''' </summary>
    Friend Shared Function DAO(ByVal main As frmMain) As DataAccess
        Return CType(GetPrivate(main, "m_DAO"), DataAccess)
    End Function

    ''' <summary>
    ''' Returns a handler for Answer that fills dlgAddAccount as a savings account and presses OK
    ''' through the dialog's own click handler.
    ''' </summary>
    Private Shared Function FillAccount(ByVal sName As String) As Action(Of Form)
        Return Sub(f)
                   Dim d As dlgAddAccount = CType(f, dlgAddAccount)
                   d.txtShortDesc.Text = sName
                   d.optSavings.Checked = True
                   d.txtURL.Text = "http://bank.example"
                   d.txtUsername.Text = "ann"
                   d.txtPassword.Text = "secret"
                   Click(d, "OK_Button_Click")
               End Sub
    End Function

    <Fact>
    Public Sub AddEditAndDeleteAnAccount()
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        ' Answer runs the handler on the dialog that the click inside this Using block opens.
        Using a = Answer(FillAccount("Savings"))
            Click(main, "tsbAddAccount_Click")
        End Using
        ' The list item's Tag carries the stored Record, so the saved type and Url can be checked
        ' without going back to the data file.
        Dim rAcct As Record = CType(main.lvAccounts.Items(0).Tag, Record)
        Assert.Equal("Savings", main.lvAccounts.Items(0).Text)
        Assert.Equal(AccountTypes.SAVINGS, CType(rAcct.getFieldAsInt("AcctType"), AccountTypes))
        Assert.Equal("http://bank.example", rAcct.getFieldAsString("Url"))

        Dim sButton As String = ""
        Dim sPassword As String = ""
        ' The edit dialog opens already filled in. Capturing the button text and password shows it
        ' is in update mode and keeps the stored password.
        Using a = Answer(Sub(f)
                             Dim d As dlgAddAccount = CType(f, dlgAddAccount)
                             sButton = d.OK_Button.Text
                             sPassword = d.txtPassword.Text
                             d.txtShortDesc.Text = "Bills"
                             Click(d, "OK_Button_Click")
                         End Sub)
            Click(main, "tsbEditAccount_Click")
        End Using
        Assert.Equal("Update", sButton)
        Assert.Equal("secret", sPassword)
        Assert.Equal("Bills", main.lvAccounts.Items(0).Text)
        ' Checks the data file, not the form, to show that renaming the account left its stored
        ' password alone.
        Assert.Equal("secret", DAO(main).GetAccounts()(0).getFieldAsString("Password"))

        ' Yes answers the delete confirmation.
        Using a = Answer(Reply(DialogResult.Yes))
            Click(main, "DeleteAccountToolStripMenuItem_Click")
        End Using
        Assert.Equal(0, main.lvAccounts.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub AccountDialogRefusesATakenOrEmptyName()
        Dim main As frmMain = StartWithFolders()
        Dim seen As List(Of String) = Nothing
        ' The handler is followed by two OK replies, one for each refusal message. Cancel then
        ' closes the dialog without adding anything.
        Using a = Answer(Sub(f)
                             Dim d As dlgAddAccount = CType(f, dlgAddAccount)
                             d.txtShortDesc.Text = " checking "
                             Click(d, "OK_Button_Click")
                             d.txtShortDesc.Text = ""
                             Click(d, "OK_Button_Click")
                             Click(d, "Cancel_Button_Click")
                         End Sub, Reply(DialogResult.OK), Reply(DialogResult.OK))
            Click(main, "tsbAddAccount_Click")
            seen = a.Seen
        End Using
        ' Seen lists what appeared in order. Skip(1) drops the dialog itself, which leaves the two
        ' message texts. " checking " was refused even though its spaces and case differ from
        ' "Checking".
        Assert.Equal({"Please select another short name!", "Please enter a name for this account!"}, seen.Skip(1).ToArray())
        Assert.Equal(1, main.lvAccounts.Items.Count)

        ' An edit may keep its own name, but not take another account's.
        DAO(main).AddAccount("Savings", AccountTypes.SAVINGS, "", "", "")
        CallPrivate(main, "ReloadEverything")
        ' Item 1 is Savings, so this edit targets the second account.
        main.lvAccounts.Items(1).Selected = True
        Using a = Answer(Sub(f)
                             Dim d As dlgAddAccount = CType(f, dlgAddAccount)
                             d.txtShortDesc.Text = " checking "
                             Click(d, "OK_Button_Click")
                             d.txtShortDesc.Text = "SAVINGS"
                             Click(d, "OK_Button_Click")
                         End Sub, Reply(DialogResult.OK))
            Click(main, "tsbEditAccount_Click")
            seen = a.Seen
        End Using
        Assert.Equal("Please select another short name!", seen(1))
        ' "SAVINGS" differs from its own name only in case and is accepted, stored exactly as
        ' typed.
        Assert.Equal({"Checking", "SAVINGS"}, DAO(main).GetAccounts().Select(Function(r) r.getFieldAsString("ShortDesc")).ToArray())
        main.Close()
    End Sub

    <Fact>
    Public Sub AccountBalanceLeavesOutFolderTransfers()
        Dim main As frmMain = StartWithFolders("Food", "Rent")
        ' Cleared "X" marks a folder transfer. Moving 40 into Rent this way leaves the account at
        ' 100 rather than 140, and the transactions grid still shows only the first row.
        DAO(main).InsertTransaction(0, "20261202", "", "move", FIRST_FOLDER + 1, "40", ACCOUNT, "X")
        CallPrivate(main, "ReloadEverything")
        Assert.Equal(100D, Decimal.Parse(main.lvAccounts.Items(0).SubItems(1).Text))
        Assert.Equal(2, main.lvEnvelopes.Items.Count)
        Assert.Equal(1, main.dgvTransactions.Rows.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddFolderNeedsAName()
        Dim main As frmMain = StartWithFolders()
        Dim bEnabledEmpty As Boolean = True
        Using a = Answer(Sub(f)
                             Dim d As dlgAddEnvelope = CType(f, dlgAddEnvelope)
                             ' Validating is called directly because no focus change happens in a
                             ' test. With the name empty, OK should end up disabled.
                             CallPrivate(d, "txtNewEnvelopeName_Validating", d.txtNewEnvelopeName, New CancelEventArgs())
                             bEnabledEmpty = d.OK_Button.Enabled
                             d.txtNewEnvelopeName.Text = "Food"
                             CallPrivate(d, "txtNewEnvelopeName_Validating", d.txtNewEnvelopeName, New CancelEventArgs())
                             Click(d, "OK_Button_Click")
                         End Sub)
            Click(main, "tsbAddEnvelope_Click")
        End Using
        Assert.False(bEnabledEmpty)
        Assert.Equal("Food", main.lvEnvelopes.Items(0).Text)
        ' A new folder also appears in the folder combo used for new transactions.
        Assert.Equal(1, main.cbEnvelopes.Items.Count)
        main.Close()
    End Sub

    ' Picks the first folder offered in frmChooseTransfer and transfers to it.
    Private Shared Function ChooseFirstFolder() As Action(Of Form)
        Return Sub(f)
                   Dim c As frmChooseTransfer = CType(f, frmChooseTransfer)
                   ' Selects the top entry in the transfer list. That entry is not the folder
                   ' being deleted, as the last step of the delete test shows.
                   c.lvEnvToTransfer.Items(0).Selected = True
                   Click(c, "cmdTransfer_Click")
               End Sub
    End Function

    <Fact>
    Public Sub DeleteFoldersWithAndWithoutABalance()
        ' Food, Rent, Fun and Debt are FIRST_FOLDER + 0 to + 3.
        Dim main As frmMain = StartWithFolders("Food", "Rent", "Fun", "Debt")
        DAO(main).InsertTransaction(0, "20261202", "Loan", "", FIRST_FOLDER + 3, "-5", ACCOUNT)
        CallPrivate(main, "ReloadEverything")
        ' Fun has no balance: it goes at once.
        main.lvEnvelopes.Items(2).Selected = True
        ' Only one reply is queued. A zero-balance folder is deleted without asking where to move
        ' its balance.
        Using a = Answer(Reply(DialogResult.Yes))
            Click(main, "DeleteEnvelopeToolStripMenuItem_Click")
        End Using
        Assert.Equal(3, main.lvEnvelopes.Items.Count)

        ' Debt's -5.00 goes to Food, which then holds 95.00.
        main.lvEnvelopes.Items(2).Selected = True
        ' Debt at -5 is cleared through an X pair: +5 into Debt and -5 out of Food, leaving Food
        ' at 100 - 5 = 95.
        Using a = Answer(Reply(DialogResult.Yes), ChooseFirstFolder())
            Click(main, "DeleteEnvelopeToolStripMenuItem_Click")
        End Using
        Assert.Equal(2, main.lvEnvelopes.Items.Count)
        Assert.Equal("$95.00", main.lvEnvelopes.Items(0).SubItems(1).Text)

        ' Rent holds 0.40, under a dollar: Cancel in frmChooseTransfer keeps it.
        DAO(main).InsertTransaction(0, "20261202", "Coins", "", FIRST_FOLDER + 1, "0.40", ACCOUNT)
        CallPrivate(main, "ReloadEverything")
        main.lvEnvelopes.Items(1).Selected = True
        ' Rent's 0.40 is below a dollar, yet the transfer window still opens. Cancelling there
        ' keeps the folder.
        Using a = Answer(Reply(DialogResult.Yes), Sub(f) Click(f, "cmdCancel_Click"))
            Click(main, "DeleteEnvelopeToolStripMenuItem_Click")
        End Using
        Assert.Equal(2, main.lvEnvelopes.Items.Count)

        ' A refused credit to Rent takes the debit back and keeps Food.
        DataFileTests.RefuseFolderCredits(DAO(main), True)
        main.lvEnvelopes.Items(0).Selected = True
        ' The two OK replies answer the messages raised when the credit is refused. The balance
        ' stays at 95, and no X rows are left behind.
        Using a = Answer(Reply(DialogResult.Yes), ChooseFirstFolder(), Reply(DialogResult.OK), Reply(DialogResult.OK))
            Click(main, "DeleteEnvelopeToolStripMenuItem_Click")
        End Using
        ' The refusal is switched back off before the next transfer needs to succeed.
        DataFileTests.RefuseFolderCredits(DAO(main), False)
        Assert.Equal("$95.00", main.lvEnvelopes.Items(0).SubItems(1).Text)

        ' Transferring to Rent moves the balance in two "X" rows, then Food goes.
        main.lvEnvelopes.Items(0).Selected = True
        Using a = Answer(Reply(DialogResult.Yes), ChooseFirstFolder())
            Click(main, "DeleteEnvelopeToolStripMenuItem_Click")
        End Using
        Assert.Equal(1, main.lvEnvelopes.Items.Count)
        Assert.Equal("Rent", main.lvEnvelopes.Items(0).Text)
        Assert.Equal("$95.40", main.lvEnvelopes.Items(0).SubItems(1).Text)
        Dim dtX As DataTable = DAO(main).DoSearch("SELECT Amount FROM [Transaction] WHERE Cleared='X' ORDER BY Amount")
        ' Rent ends at 0.40 + 95 = 95.40. The X rows sorted by amount are -95 (Food) and +95
        ' (Rent) from this transfer, plus -5 (Food) and +5 (Debt) from the earlier one.
        Assert.Equal({-95D, -5D, 5D, 95D}, dtX.Rows.Cast(Of DataRow).Select(Function(r) CDec(r(0))).ToArray())
        main.Close()
    End Sub

    <Fact>
    Public Sub FolderHistoryKeepsARunningBalance()
        Dim main As frmMain = StartWithFolders("Food")
        DAO(main).InsertTransaction(7, "20261203", "Grocer", "", FIRST_FOLDER, "-30", ACCOUNT)
        CallPrivate(main, "ReloadEverything")
        main.lvEnvelopes.Items(0).Selected = True
        Click(main, "lvEnvelopes_Click")
        ' Rows run from oldest to newest: the 100 deposit, then 100 - 30 = 70 after the grocer
        ' entry.
        Assert.Equal({"$100.00", "$70.00"}, main.dgvEnvHistory.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Balance").Value)).ToArray())
        Assert.Equal("Food Balance: $70.00", main.lblEnvBalance.Text)
        ' Clicking a folder also switches the bottom tabs to its history.
        Assert.Same(main.tpEnvHistory, main.tcBottom.SelectedTab)
        main.Close()
    End Sub

    <Fact>
    Public Sub FolderViewIsRememberedForTheNextStart()
        Dim main As frmMain = StartWithFolders("Food")
        Click(main, "DetailToolStripMenuItem_Click")
        Assert.Equal(View.Details, main.lvEnvelopes.View)
        ' Setting View directly skips the menu handler, so the saved setting still says Details.
        main.lvEnvelopes.View = View.List
        main.Close()
        ' LastFile holds the file this test just opened. Restarting on it shows that the view came
        ' back from settings and not from the form's state at close.
        main = StartTests.StartMain(MySettings.Default.LastFile)
        Assert.Equal(View.Details, main.lvEnvelopes.View)
        Click(main, "LargeIconToolStripMenuItem_Click")
        ' Choosing the large icon view stores 1 as a Short in LVStyle.
        Assert.Equal(1S, MySettings.Default.LVStyle)
        main.Close()
    End Sub

End Class
