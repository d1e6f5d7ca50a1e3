Imports DataAccessObject

' Transactions in the register and transfers between folders.
Public Class TransactionTests

    Private Const ACCOUNT As Integer = AccountFolderTests.ACCOUNT
    Private Const FIRST_FOLDER As Integer = AccountFolderTests.FIRST_FOLDER

    ''' <summary>
    ''' Fills the entry fields and presses Add, always with check number 101 and memo "memo".
    ''' iFolder is an index into the folder combo, not a folder id.
    ''' </summary>
    Private Shared Sub Enter(ByVal main As frmMain, ByVal sType As String, ByVal sPayTo As String, ByVal sAmount As String, ByVal iFolder As Integer)
        main.cmbType.Text = sType
        main.txtChkNo.Text = "101"
        main.txtPayTo.Text = sPayTo
        main.txtMemo.Text = "memo"
        main.txtAmount.Text = sAmount
        main.cbEnvelopes.SelectedIndex = iFolder
        Click(main, "cmdAddTransaction_Click")
    End Sub

    <Fact>
    Public Sub AddDebitAndCreditShowsThemInTheRegister()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Enter(main, "DEBIT", "Grocer", "$12.50", 0)
        ' The debit is typed with a dollar sign and the credit without, and both are accepted.
        Enter(main, "CREDIT", "Refund", "2.25", 1)
        Dim dt As DataTable = AccountFolderTests.DAO(main).DoSearch("SELECT PayTo, Amount, CheckNum, Cleared FROM [Transaction] WHERE ident > -2100000000 ORDER BY ident")
        ' A debit is stored as a negative amount and a credit as a positive one.
        Assert.Equal(-12.5D, CDec(dt.Rows(0)("Amount")))
        Assert.Equal(2.25D, CDec(dt.Rows(1)("Amount")))
        Assert.Equal("N", dt.Rows(1)("Cleared"))
        ' A successful add clears the entry fields.
        Assert.Equal("", main.txtPayTo.Text)
        ' The running balance goes 100.00, then 100 - 12.50 = 87.50, then 87.50 + 2.25 = 89.75.
        Assert.Equal({"$100.00", "$87.50", "$89.75"}, main.dgvTransactions.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Balance").Value)).ToArray())
        ' Food holds only the debit, since the credit went to the second folder, Rent: 100 - 12.50
        ' = 87.50.
        Assert.Equal("$87.50", main.lvEnvelopes.Items(0).SubItems(1).Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddRefusesMissingFieldsAndNoFolder()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food")
        ' No folder is chosen after a start. The refused debit keeps its amount as typed.
        main.cmbType.Text = "DEBIT"
        main.txtPayTo.Text = "Grocer"
        main.txtAmount.Text = "5"
        Click(main, "cmdAddTransaction_Click")
        ' The missing folder is reported in the balance label, and the payee is not flagged.
        Assert.Equal("SELECT FOLDER", main.lblBalance.Text)
        Assert.Equal(Color.White, main.txtPayTo.BackColor)
        Assert.Equal("5", main.txtAmount.Text)
        ' A credit with neither payee nor amount flags both boxes yellow.
        Enter(main, "CREDIT", "", "", 0)
        Assert.Equal(Color.Yellow, main.txtPayTo.BackColor)
        Assert.Equal(Color.Yellow, main.txtAmount.BackColor)
        ' The corrected retry is stored once, as a negative amount.
        Enter(main, "DEBIT", "Grocer", "5", 0)
        Dim dt As DataTable = AccountFolderTests.DAO(main).DoSearch("SELECT Amount FROM [Transaction] ORDER BY ident")
        ' Only the setup pay and the -5 debit are stored, so neither refused attempt left a row.
        Assert.Equal({100D, -5D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r(0))).ToArray())
        main.Close()
    End Sub

    <Fact>
    Public Sub RegisterShowsDatesStatusWordsAndRedNegatives()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        ' Reconciled and cleared rows are added after the uncleared pay.
        oDAO.InsertTransaction(5, "20261202", "Grocer", "", FIRST_FOLDER, "-3.5", ACCOUNT, "R")
        oDAO.InsertTransaction(6, "20261203", "Bakery", "", FIRST_FOLDER, "-1", ACCOUNT, "C")
        CallPrivate(main, "ReloadEverything")
        Dim cells = Function(sColumn As String) main.dgvTransactions.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(sColumn).FormattedValue)).ToArray()
        ' The flags N, R and C show as a blank, "Reconciled" and "Cleared".
        Assert.Equal({" ", "Reconciled", "Cleared"}, cells("Cleared"))
        ' Dates stored as yyyyMMdd show as MM/dd/yyyy.
        Assert.Equal({"12/01/2026", "12/02/2026", "12/03/2026"}, cells("Date"))
        Assert.Equal({"$100.00", "($3.50)", "($1.00)"}, cells("Amount"))
        ' Formatting args for the Amount cell of row 1 holding -3.5 are built and passed to the
        ' handler, which sets their style's colour.
        Dim e As New DataGridViewCellFormattingEventArgs(main.dgvTransactions.Columns("Amount").Index, 1, -3.5D, GetType(String), New DataGridViewCellStyle())
        CallPrivate(main, "dgvTransactions_CellFormatting", main.dgvTransactions, e)
        Assert.Equal(Color.Red, e.CellStyle.ForeColor)
        main.Close()
    End Sub

    <Fact>
    Public Sub DeleteFromTheRegisterTakesBothHalvesOfATransfer()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        ' Both halves share the key "guid-1". The second is marked X and goes to the second
        ' folder.
        oDAO.InsertTransaction(0, "20261205", "Salary", "", Integer.MaxValue, "50", ACCOUNT, "N", "guid-1")
        oDAO.InsertTransaction(0, "20261205", "Salary", "", FIRST_FOLDER + 1, "50", ACCOUNT, "X", "guid-1")
        CallPrivate(main, "ReloadEverything")
        ' Selecting the account refills the register with the two new rows.
        Click(main, "lvAccounts_SelectedIndexChanged")
        main.dgvTransactions.Rows(1).Selected = True
        Dim seen As List(Of String) = Nothing
        Using a = Answer(Reply(DialogResult.Yes))
            main.cmdDeleteTransaction.PerformClick()
            seen = a.Seen
        End Using
        ' The prompt names the transfer's payee after "To:".
        Assert.Contains("To: Salary", seen(0))
        ' Both halves went, leaving only the pay.
        Assert.Equal(1, oDAO.GetTransactionCount())
        main.Close()
    End Sub

    <Fact>
    Public Sub DragFolderOntoAnotherTransfers()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim seen As List(Of String) = Nothing
        ' A refused credit to Rent takes the debit from Food back.
        DataFileTests.RefuseFolderCredits(AccountFolderTests.DAO(main), True)
        Using a = Answer(Sub(f)
                             Dim t As frmTransferFolder = CType(f, frmTransferFolder)
                             t.txtTransfAmount.Text = "$30.00"
                             Click(t, "cmdTransfer_Click")
                         End Sub, Reply(DialogResult.OK))
            ' Dropping Food onto Rent opens the transfer window. Its answer transfers 30.00, and
            ' the second answer dismisses the failure message.
            DropFolder(main, 0, 1)
            seen = a.Seen
        End Using
        DataFileTests.RefuseFolderCredits(AccountFolderTests.DAO(main), False)
        Assert.Equal("Unable to transfer funds!", seen(1))
        ' The debit from Food was taken back, so it still holds 100.00.
        Assert.Equal("$100.00", main.lvEnvelopes.Items(0).SubItems(1).Text)
        Using a = Answer(Sub(f)
                             Dim t As frmTransferFolder = CType(f, frmTransferFolder)
                             ' 150.00 is more than Food's 100.00, so the transfer is refused. Its
                             ' message is answered by the queued OK while the transfer window
                             ' stays busy, and the same window then transfers 30.00.
                             t.txtTransfAmount.Text = "$150.00"
                             Click(t, "cmdTransfer_Click")
                             t.txtTransfAmount.Text = "$30.00"
                             t.txtNote.Text = " for rent"
                             Click(t, "cmdTransfer_Click")
                         End Sub, Reply(DialogResult.OK))
            DropFolder(main, 0, 1)
            seen = a.Seen
        End Using
        Assert.Equal("Transfer amount exceeds available balance! Please adjust transfer amount!", seen(1))
        Assert.Equal("$70.00", main.lvEnvelopes.Items(0).SubItems(1).Text)
        Assert.Equal("$30.00", main.lvEnvelopes.Items(1).SubItems(1).Text)
        Dim dt As DataTable = AccountFolderTests.DAO(main).DoSearch("SELECT Memo, Cleared FROM [Transaction] WHERE Amount = -30")
        ' The note is appended after "Transfer to Rent", and the debit half is stored with status
        ' X.
        Assert.Equal("Transfer to Rent for rent", dt.Rows(0)("Memo"))
        Assert.Equal("X", dt.Rows(0)("Cleared"))
        main.Close()
    End Sub

    ' Drags folder iFrom onto folder iTo, as the mouse does.
    Friend Shared Sub DropFolder(ByVal main As frmMain, ByVal iFrom As Integer, ByVal iTo As Integer)
        ' The source item is selected before the drop.
        main.lvEnvelopes.Items(iFrom).Selected = True
        Dim target As ListViewItem = main.lvEnvelopes.Items(iTo)
        ' DragEventArgs carries screen coordinates, so a point 4 pixels inside the target item's
        ' bounds is converted with PointToScreen.
        Dim p As Point = main.lvEnvelopes.PointToScreen(New Point(target.Bounds.X + 4, target.Bounds.Y + 4))
        Dim e As New DragEventArgs(New DataObject(main.lvEnvelopes.Items(iFrom)), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move)
        CallPrivate(main, "lvEnvelopes_DragDrop", main.lvEnvelopes, e)
    End Sub

End Class
