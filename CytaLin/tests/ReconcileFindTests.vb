Imports DataAccessObject

' Reconcile and find.
Public Class ReconcileFindTests

    ''' <summary>
    ''' Same ids as AccountFolderTests uses, so the rows inserted below go into the account and
    ''' first folder that StartWithFolders sets up.
    ''' </summary>
    Private Const ACCOUNT As Integer = AccountFolderTests.ACCOUNT
    Private Const FOOD As Integer = AccountFolderTests.FIRST_FOLDER

    ' Besides the 100.00 pay: -30.00 uncleared and -20.00 cleared, 50.00 in all.
    Private Shared Function StartWithRegister() As frmMain
        ' Gives a register of three rows in ident order: the 100.00 pay from the setup, then
        ' Grocer and Bakery. Only Bakery is stored as cleared, so 100 - 30 - 20 = 50 is both the
        ' register total and the figure a full reconcile must match.
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        oDAO.InsertTransaction(11, "20261203", "Grocer", "", FOOD, "-30", ACCOUNT)
        oDAO.InsertTransaction(12, "20261204", "Bakery", "", FOOD, "-20", ACCOUNT, "C")
        ' The rows went straight into the data file, so the form reloads; without this the
        ' register and folder balances would not show them.
        CallPrivate(main, "ReloadEverything")
        Return main
    End Function

    ''' <summary>
    ''' Reads the cleared flag of every transaction in ident order and joins the flags, so the pay,
    ''' Grocer and Bakery come out as, for example, "N,C,N".
    ''' </summary>
    Private Shared Function Statuses(ByVal main As frmMain) As String
        Dim dt As DataTable = AccountFolderTests.DAO(main).DoSearch("SELECT Cleared FROM [Transaction] ORDER BY ident")
        Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Function

    <Fact>
    Public Sub ReconcileBalancesTickedRows()
        Dim main As frmMain = StartWithRegister()
        Dim sUrl As String = ""
        Dim sDifference As String = ""
        Dim iRows As Integer = 0
        ' The answer runs from the timer while the reconcile window opened at the end of the block
        ' is modal. The captured strings are checked only after the Using block ends.
        Using a = Answer(Sub(f)
                             Dim r As frmReconcile = CType(f, frmReconcile)
                             sUrl = r.txtURL.Text
                             ' The pay is the only credit and the two payments are the debits, so
                             ' three rows in all.
                             iRows = r.lvDebits.Items.Count + r.lvCredits.Items.Count
                             r.lvCredits.Items(0).Checked = True
                             ' Bakery, stored as cleared, comes in already ticked. With the pay
                             ' and Grocer ticked as well, the ticked rows sum to 100 - 30 - 20 =
                             ' 50, the statement balance typed next.
                             r.lvDebits.Items(0).Checked = True
                             r.txtStatementBalance.Text = "50"
                             ' Setting Text does not recompute the difference, so the lost-focus
                             ' handler is called by hand.
                             CallPrivate(r, "txtStatementBalance_LostFocus", r, EventArgs.Empty)
                             sDifference = r.txtDifference.Text
                             Click(r, "cmdBalance_Click")
                         End Sub)
            Click(main, "tsbBalance_Click")
        End Using
        Assert.Equal("http://bank.example", sUrl)
        Assert.Equal(3, iRows)
        Assert.Equal("$0.00", sDifference)
        ' A zero difference lets Balance mark every ticked row as reconciled.
        Assert.Equal("R,R,R", Statuses(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub ReconcileSavesClearedAndResetsUnticked()
        Dim main As frmMain = StartWithRegister()
        Dim sButton As String = ""
        Dim sNegative As String = ""
        Using a = Answer(Sub(f)
                             Dim r As frmReconcile = CType(f, frmReconcile)
                             r.lvDebits.Items(0).Checked = True
                             ' Grocer is ticked and the pre-ticked Bakery is unticked.
                             r.lvDebits.Items(1).Checked = False
                             ' A negative statement balance shows in parentheses: 50 - ((-70 - 20) + 100).
                             r.txtStatementBalance.Text = "-70"
                             CallPrivate(r, "txtStatementBalance_LostFocus", r, EventArgs.Empty)
                             sNegative = r.txtDifference.Text
                             ' At 70 the difference is not zero, so the button reads Save rather
                             ' than balancing (checked at the end).
                             r.txtStatementBalance.Text = "70"
                             CallPrivate(r, "txtStatementBalance_LostFocus", r, EventArgs.Empty)
                             sButton = r.cmdBalance.Text
                             Click(r, "cmdBalance_Click")
                         End Sub)
            Click(main, "tsbBalance_Click")
        End Using
        Assert.Equal("$40.00", sNegative)
        Assert.Equal("Save", sButton)
        ' Saving stores the ticked Grocer as cleared, resets the unticked Bakery to N, and leaves
        ' the never-ticked pay at N.
        Assert.Equal("N,C,N", Statuses(main))
        main.Close()
    End Sub

    ' Opened from the Accounts menu with the pay cleared and nothing ticked: the -30.00 payment
    ' is outstanding, so a statement balance of 80.00 leaves no difference.
    <Fact>
    Public Sub ReconcileCountsOutstandingItemsFromTheStart()
        Dim main As frmMain = StartWithRegister()
        AccountFolderTests.DAO(main).UpdateTransaction(New List(Of String) From {CStr(FOOD)}, "C")
        Dim sDifference As String = ""
        Using a = Answer(Sub(f)
                             Dim r As frmReconcile = CType(f, frmReconcile)
                             ' The cleared pay and Bakery are counted without any ticking: 100 -
                             ' 20 = 80 matches, and Grocer's -30.00 stays outstanding.
                             r.txtStatementBalance.Text = "80"
                             CallPrivate(r, "txtStatementBalance_LostFocus", r, EventArgs.Empty)
                             sDifference = r.txtDifference.Text
                             Click(r, "cmdBalance_Click")
                         End Sub)
            ' The menu item is used instead of the toolbar button, so this path is covered too.
            main.ReconcileToolStripMenuItem1.PerformClick()
        End Using
        Assert.Equal("$0.00", sDifference)
        ' The two cleared rows become reconciled and Grocer stays uncleared.
        Assert.Equal("R,N,R", Statuses(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub ReconcileNeedsAnAccountWithABalance()
        ' A fresh data file has no accounts, so nothing is selected.
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        Dim seen As List(Of String) = Nothing
        ' OK dismisses the refusal message, and Seen keeps its text.
        Using a = Answer(Reply(DialogResult.OK))
            Click(main, "tsbBalance_Click")
            seen = a.Seen
        End Using
        ' The new account has no transactions, so there is still no balance to reconcile against.
        AccountFolderTests.DAO(main).AddAccount("Empty", AccountTypes.CHECKING, "", "", "")
        CallPrivate(main, "ReloadEverything")
        Using a = Answer(Reply(DialogResult.OK))
            Click(main, "tsbBalance_Click")
            seen.AddRange(a.Seen)
        End Using
        Assert.Equal("No account selected!", seen(0))
        Assert.StartsWith("No current account balance!", seen(1))
        main.Close()
    End Sub

    <Fact>
    Public Sub FindFiltersAndDeletesThenReloads()
        Dim main As frmMain = StartWithRegister()
        Dim counts As New List(Of Integer)
        Using a = Answer(Sub(f)
                             Dim d As frmFind = CType(f, frmFind)
                             ' Each search clicks Search and returns how many rows the grid then
                             ' holds.
                             Dim search = Function() As Integer
                                              Click(d, "cmdSearch_Click")
                                              Return d.dgvSearchResults.Rows.Count
                                          End Function
                             ' With no criteria all three transactions match.
                             counts.Add(search())
                             d.cmbAccount.SelectedIndex = 0
                             d.cmbEnvelope.SelectedIndex = 0
                             ' The -30.00 payment is the only row of that size, and typing the
                             ' amount without a sign still finds one row.
                             d.txtAmount.Text = "$30.00"
                             counts.Add(search())
                             d.txtAmount.Text = ""
                             d.txtPayTo.Text = "ake"
                             ' "ake" is matched inside "Bakery" and 12 is its check number, so the
                             ' two criteria together give one row.
                             d.txtCheckNo.Text = "12"
                             counts.Add(search())
                             d.dgvSearchResults.Rows(0).Selected = True
                             ' The confirmation this opens is answered by the second queued
                             ' answer, Yes. The Find answer's window stays busy meanwhile, so the
                             ' newer message box is the one answered.
                             Click(d, "cmdDelete_Click")
                             ' After the delete the results grid is empty.
                             counts.Add(d.dgvSearchResults.Rows.Count)
                             Click(d, "cmdCancel_Click")
                         End Sub, Reply(DialogResult.Yes))
            Click(main, "tsbFind_Click")
        End Using
        Assert.Equal({3, 1, 1, 0}, counts.ToArray())
        ' After Find closes the main form shows Food at 100 - 30 = 70, with Bakery gone.
        Assert.Equal("$70.00", main.lvEnvelopes.Items(0).SubItems(1).Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub FindRefusesToDeleteAFolderTransferAndMatchesMemo()
        Dim main As frmMain = StartWithRegister()
        ' Adds a -5.00 row with status X, memo "moved" and no payee or check number: the kind of
        ' internal transaction Find must not delete.
        AccountFolderTests.DAO(main).InsertTransaction(0, "20261205", "", "moved", FOOD, "-5", ACCOUNT, "X")
        Dim seen As List(Of String) = Nothing
        Dim iRows As Integer = 0
        Using a = Answer(Sub(f)
                             Dim d As frmFind = CType(f, frmFind)
                             ' A partial memo match finds just this row.
                             d.txtMemo.Text = "move"
                             Click(d, "cmdSearch_Click")
                             iRows = d.dgvSearchResults.Rows.Count
                             d.dgvSearchResults.Rows(0).Selected = True
                             ' The refusal message is answered with OK. In Seen it follows the
                             ' Find window's own caption.
                             Click(d, "cmdDelete_Click")
                             d.txtMemo.Text = ""
                             ' A non-numeric amount matches nothing, so iRows keeps the single row
                             ' from the first search.
                             d.txtAmount.Text = "abc"
                             Click(d, "cmdSearch_Click")
                             iRows += d.dgvSearchResults.Rows.Count
                             Click(d, "cmdCancel_Click")
                         End Sub, Reply(DialogResult.OK))
            Click(main, "tsbFind_Click")
            seen = a.Seen
        End Using
        Assert.Equal(1, iRows)
        Assert.StartsWith("The selected transaction is an internal transaction", seen(1))
        ' The pay and the three inserted rows all remain, so nothing was deleted.
        Assert.Equal(4, AccountFolderTests.DAO(main).GetTransactionCount())
        main.Close()
    End Sub

End Class
