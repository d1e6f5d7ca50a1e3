Imports DataAccessObject

' Income sources and their deposit.
Public Class IncomeTests

    ''' <summary>
    ''' The ident of the account the folder tests create. FOOD is their first folder, and FOOD + 1
    ''' is the next one, Rent, when StartWithFolders gets "Food", "Rent" in that order.
    ''' </summary>
    Private Const ACCOUNT As Integer = AccountFolderTests.ACCOUNT
    Private Const FOOD As Integer = AccountFolderTests.FIRST_FOLDER

    ' Salary of 1000.00: 600.00 to Food, 400.00 to Rent.
    Private Shared Sub AddSalary(ByVal oDAO As DataAccess)
        ' Writes straight through DataAccess, bypassing frmBudgetSetup. Amounts are plain numbers
        ' in text, and both allocations share the memo "pay".
        Dim roSource As New Record
        roSource.setFieldValue("Name", "Salary")
        roSource.setFieldValue("AccountIdent", CStr(ACCOUNT))
        roSource.setFieldValue("TotalAmount", "1000")
        Dim lAlloc As New List(Of Record)
        For Each pair As String() In {New String() {CStr(FOOD), "600"}, New String() {CStr(FOOD + 1), "400"}}
            Dim roAlloc As New Record
            roAlloc.setFieldValue("Envelope", pair(0))
            roAlloc.setFieldValue("Amount", pair(1))
            roAlloc.setFieldValue("Memo", "pay")
            lAlloc.Add(roAlloc)
        Next
        ' The allocations total 1000, equal to TotalAmount, so nothing is left over.
        Assert.True(oDAO.InsertIncomeSource(roSource, lAlloc))
    End Sub

    ''' <summary>
    ''' Picks a folder by its display name, types the amount as a user would (currency signs
    ''' allowed) and presses Add.
    ''' </summary>
    Private Shared Sub Allocate(ByVal b As frmBudgetSetup, ByVal sFolder As String, ByVal sAmount As String)
        b.cmbEnvelopes.SelectedItem = sFolder
        b.txtAmount.Text = sAmount
        Click(b, "cmdAdd_Click")
    End Sub

    <Fact>
    Public Sub CreateASourceSplitAmongFolders()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim bSaveAtFirst As Boolean = True
        Dim sMemo As String = ""
        Dim iFoldersAfterSave As Integer = 0
        Dim seen As List(Of String) = Nothing
        ' Answers are used in order: the setup form's handler, then an OK for the message that
        ' Save brings up.
        Using a = Answer(Sub(f)
                             Dim b As frmBudgetSetup = CType(f, frmBudgetSetup)
                             b.optCreate.Checked = True
                             b.txtIncomeSource.Text = "Salary"
                             ' Continue with Create checked starts a new source named by
                             ' txtIncomeSource.
                             Click(b, "cmdContinue_Click")
                             b.txtSourceTotalAmount.Text = "1000"
                             ' LostFocus is called directly because no real focus change happens
                             ' in a test. It takes up the total that was typed.
                             CallPrivate(b, "txtSourceTotalAmount_LostFocus", b, EventArgs.Empty)
                             b.txtMemo.Text = "monthly"
                             Allocate(b, "Food", "$600.00")
                             ' Save stays disabled while 400.00 of the 1000.00 is still
                             ' unallocated.
                             bSaveAtFirst = b.cmdSave.Enabled
                             b.cmbEnvelopes.SelectedItem = "Rent"
                             ' AmountLeft fills the amount with what remains, 1000 - 600 = 400.
                             ' After Last the memo still reads "monthly", and both allocations
                             ' store it as Note.
                             Click(b, "cmdAmountLeft_Click")
                             Click(b, "cmdLast_Click")
                             sMemo = b.txtMemo.Text
                             Click(b, "cmdAdd_Click")
                             Click(b, "cmdSave_Click")
                             ' Save leaves both folders in the combo for the next allocation.
                             iFoldersAfterSave = b.cmbEnvelopes.Items.Count
                             Click(b, "cmdClose_Click")
                         End Sub, Reply(DialogResult.OK))
            Click(main, "tslbDepositWizard_Click")
            seen = a.Seen
        End Using
        Assert.False(bSaveAtFirst)
        Assert.Equal(2, iFoldersAfterSave)
        Assert.Equal("monthly", sMemo)
        ' The second text seen is the message that Save showed.
        Assert.Equal("Income Source Add/Update Succeeded", seen(1))
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        ' getIncomeSources gives the total under the column Amount, although it was set as
        ' TotalAmount.
        Assert.Equal(1000D, CDec(oDAO.getIncomeSources(ACCOUNT)(0).getFieldAsString("Amount")))
        Dim lAlloc As List(Of Record) = oDAO.getIncomeAllocations(ACCOUNT, "Salary")
        ' Sorted so the check does not depend on row order. CDec turns the stored amounts into 600
        ' and 400 before they are joined.
        Assert.Equal({"Food:600:monthly", "Rent:400:monthly"}, lAlloc.Select(Function(r) r.getFieldAsString("EnvName") & ":" & CDec(r.getFieldAsString("Amount")) & ":" & r.getFieldAsString("Note")).OrderBy(Function(s) s).ToArray())
        main.Close()
    End Sub

    <Fact>
    Public Sub AllocationsCannotPassTheTotal()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim seen As List(Of String) = Nothing
        Dim sNegative As String = ""
        Dim bSaveNegative As Boolean = False
        ' Answers: the setup handler, then OKs for the two refusal messages.
        Using a = Answer(Sub(f)
                             Dim b As frmBudgetSetup = CType(f, frmBudgetSetup)
                             b.optCreate.Checked = True
                             b.txtIncomeSource.Text = "Gift"
                             Click(b, "cmdContinue_Click")
                             b.txtSourceTotalAmount.Text = "$50.00"
                             ' With a $50.00 total, $80.00 is refused and $50.00 fills it. The
                             ' $1.00 that follows is refused because nothing is left, which gives
                             ' the two messages checked below.
                             Allocate(b, "Food", "$80.00")
                             Allocate(b, "Food", "$50.00")
                             Allocate(b, "Rent", "$1.00")
                             ' Cancel drops the unsaved source, so nothing of it reaches the file.
                             Click(b, "cmdCancel_Click")
                             ' A negative total shows in parentheses and can be allocated in full.
                             b.optCreate.Checked = True
                             b.txtIncomeSource.Text = "Refund"
                             Click(b, "cmdContinue_Click")
                             b.txtSourceTotalAmount.Text = "-50"
                             ' -50 comes back as ($50.00). Allocating -50 against it leaves
                             ' nothing over, so Save is enabled.
                             CallPrivate(b, "txtSourceTotalAmount_LostFocus", b, EventArgs.Empty)
                             sNegative = b.txtSourceTotalAmount.Text
                             Allocate(b, "Food", "-50")
                             bSaveNegative = b.cmdSave.Enabled
                             Click(b, "cmdCancel_Click")
                             Click(b, "cmdClose_Click")
                         End Sub, Reply(DialogResult.OK), Reply(DialogResult.OK))
            Click(main, "tslbDepositWizard_Click")
            seen = a.Seen
        End Using
        Assert.StartsWith("You cannot allocate a greater amount than is left", seen(1))
        Assert.StartsWith("No more funds left to allocate!", seen(2))
        Assert.Equal("($50.00)", sNegative)
        Assert.True(bSaveNegative)
        ' Both sources were cancelled, so the account has none.
        Assert.Empty(AccountFolderTests.DAO(main).getIncomeSources(ACCOUNT))
        main.Close()
    End Sub

    <Fact>
    Public Sub EditDeleteAndAddAFolderFromSetup()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        ' Salary is already in the file before the form opens: Food 600, Rent 400.
        AddSalary(oDAO)
        Dim sLeft As String = ""
        Dim seen As List(Of String) = Nothing
        ' Answers in order: the setup handler, an OK for the duplicate-name message, the handler
        ' for dlgAddEnvelope, and an OK for the message Save shows.
        Using a = Answer(Sub(f)
                             Dim b As frmBudgetSetup = CType(f, frmBudgetSetup)
                             ' A second source named Salary is refused.
                             b.optCreate.Checked = True
                             b.txtIncomeSource.Text = "Salary"
                             Click(b, "cmdContinue_Click")
                             ' Edit: Rent's 400.00 goes back to the fields and 300.00 of it to Food.
                             b.optExisting.Checked = True
                             b.cmbIncomeSources.SelectedItem = "Salary"
                             ' The refused create leaves the form open, so the same form goes on
                             ' to the edit.
                             Click(b, "cmdContinue_Click")
                             ' Row 1 is Rent. Clicking it moves its 400.00 back into the amount
                             ' fields.
                             b.lvAllocations.Items(1).Selected = True
                             Click(b, "lvAllocations_Click")
                             ' Rent takes $100.00 back, which leaves 400 - 100 = 300. AmountLeft
                             ' writes this as $300.00.
                             Allocate(b, "Rent", "$100.00")
                             Click(b, "cmdAmountLeft_Click")
                             sLeft = b.txtAmount.Text
                             ' Opens dlgAddEnvelope, which the third answer fills with the new
                             ' folder Fun. The folder then shows in the combo and on main.
                             Click(b, "cmdCreateEnvelope_Click")
                             ' Fun gets the remaining $300.00, so the total is 600 + 100 + 300 =
                             ' 1000 again and Save is accepted.
                             Allocate(b, "Fun", sLeft)
                             Click(b, "cmdSave_Click")
                             Click(b, "cmdClose_Click")
                         End Sub, Reply(DialogResult.OK), Sub(f)
                                                              Dim d As dlgAddEnvelope = CType(f, dlgAddEnvelope)
                                                              d.txtNewEnvelopeName.Text = "Fun"
                                                              Click(d, "OK_Button_Click")
                                                          End Sub, Reply(DialogResult.OK))
            Click(main, "tslbDepositWizard_Click")
            seen = a.Seen
        End Using
        Assert.StartsWith("An income source with the given name already exists!", seen(1))
        Assert.Equal("$300.00", sLeft)
        ' Main now lists three folders, Fun among them.
        Assert.Equal(3, main.lvEnvelopes.Items.Count)
        Assert.Equal({"Food:600", "Fun:300", "Rent:100"}, oDAO.getIncomeAllocations(ACCOUNT, "Salary").Select(Function(r) r.getFieldAsString("EnvName") & ":" & CDec(r.getFieldAsString("Amount"))).OrderBy(Function(s) s).ToArray())

        Dim iSourcesLeft As Integer = -1
        Using a = Answer(Sub(f)
                             Dim b As frmBudgetSetup = CType(f, frmBudgetSetup)
                             ' Delete with Continue removes the chosen source; the Yes reply
                             ' answers the prompt this brings up.
                             b.optDelete.Checked = True
                             b.cmbIncomeSources.SelectedItem = "Salary"
                             Click(b, "cmdContinue_Click")
                             iSourcesLeft = b.cmbIncomeSources.Items.Count
                             Click(b, "cmdClose_Click")
                         End Sub, Reply(DialogResult.Yes))
            Click(main, "tslbDepositWizard_Click")
        End Using
        Assert.Equal(0, iSourcesLeft)
        Assert.Empty(oDAO.getIncomeSources(ACCOUNT))
        ' Deleting the source also removed its allocations.
        Assert.Empty(oDAO.getIncomeAllocations(ACCOUNT, "Salary"))
        main.Close()
    End Sub

    <Fact>
    Public Sub SetupAndDepositNeedOnlyAnAccount()
        ' A new file with no account.
        Dim main As frmMain = StartTests.StartMain(StartTests.NewFile())
        Dim seen As List(Of String) = Nothing
        ' Both buttons are refused with the same message, so two OK replies are enough.
        Using a = Answer(Reply(DialogResult.OK), Reply(DialogResult.OK))
            Click(main, "tslbDepositWizard_Click")
            Click(main, "tsbDepositPaycheck_Click")
            seen = a.Seen
        End Using
        Assert.Equal({"No account selected!", "No account selected!"}, seen.ToArray())
        ' An account with no folders: Deposit opens and cancels.
        AccountFolderTests.DAO(main).AddAccount("Checking", AccountTypes.CHECKING, "", "", "")
        ' The account was written behind the form, so its private reload is called to show it.
        CallPrivate(main, "ReloadEverything")
        Using a = Answer(Sub(f) Click(f, "cmdCancel_Click"))
            Click(main, "tsbDepositPaycheck_Click")
        End Using
        ' After Deposit is cancelled, the bottom tabs show the folder history page.
        Assert.Same(main.tpEnvHistory, main.tcBottom.SelectedTab)
        main.Close()
    End Sub

    <Fact>
    Public Sub DepositFillsTheFoldersUnderOneGuid()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        AddSalary(oDAO)
        ' Reload so the deposit form sees the source written through DataAccess.
        CallPrivate(main, "ReloadEverything")
        Dim iPreview As Integer = 0
        Dim seen As List(Of String) = Nothing
        Using a = Answer(Sub(f)
                             Dim d As frmDepositPay = CType(f, frmDepositPay)
                             d.lvIncomeSource.Items(0).Selected = True
                             ' Selecting the source fills the preview with one row per allocation.
                             iPreview = d.lvPreview.Items.Count
                             ' A refused folder transfer takes the whole deposit back, so the
                             ' second press deposits once.
                             DataFileTests.RefuseFolderCredits(oDAO, True)
                             ' The first press fails on the refused credit and shows the message
                             ' checked below. None of its rows is kept, as the row count checked
                             ' further down shows.
                             Click(d, "cmdDeposit_Click")
                             DataFileTests.RefuseFolderCredits(oDAO, False)
                             ' The second press succeeds because the trigger has been dropped.
                             Click(d, "cmdDeposit_Click")
                         End Sub, Reply(DialogResult.OK))
            Click(main, "tsbDepositPaycheck_Click")
            seen = a.Seen
        End Using
        Assert.Equal("Unable to insert one or more folder transfers!", seen(1))
        Assert.Equal(2, iPreview)
        ' Food's $700.00 and the account's 1100 are each 100 above their deposit shares of 600 and
        ' 1000, and Rent's $400.00 matches its share, so the deposit counted once.
        Assert.Equal("$700.00", main.lvEnvelopes.Items(0).SubItems(1).Text)
        Assert.Equal("$400.00", main.lvEnvelopes.Items(1).SubItems(1).Text)
        Assert.Equal(1100D, Decimal.Parse(main.lvAccounts.Items(0).SubItems(1).Text))
        ' Ordered by Cleared, this gives one 'N' row and two 'X' rows, all under a single
        ' TransfRec. A repeated deposit would double them.
        Dim dt As DataTable = oDAO.DoSearch("SELECT Cleared, TransfRec FROM [Transaction] WHERE PayTo = 'Salary' ORDER BY Cleared")
        Assert.Equal("N,X,X", String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Cleared")))))
        Assert.Single(dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TransfRec"))).Distinct())
        main.Close()
    End Sub

    <Fact>
    Public Sub DeletedFolderStopsTheDepositAndAdjustOpensTheSource()
        Dim main As frmMain = AccountFolderTests.StartWithFolders("Food", "Rent")
        Dim oDAO As DataAccess = AccountFolderTests.DAO(main)
        AddSalary(oDAO)
        ' Removes Rent, the second folder, while Salary still allocates 400 to it.
        oDAO.DeleteEnvelope(FOOD + 1)
        CallPrivate(main, "ReloadEverything")
        Dim bDeposit As Boolean = True
        Dim bAlert As Boolean = False
        Dim rowColor As Color
        Dim iAdjustRows As Integer = 0
        ' Answers: the deposit handler, the setup handler that Adjust opens, and Yes for the
        ' prompt that follows.
        Using a = Answer(Sub(f)
                             Dim d As frmDepositPay = CType(f, frmDepositPay)
                             d.lvIncomeSource.Items(0).Selected = True
                             ' With a folder missing, Deposit is disabled, the alert shows and
                             ' Rent's preview row turns red.
                             bDeposit = d.cmdDeposit.Enabled
                             bAlert = d.lblAlert.Visible
                             rowColor = d.lvPreview.Items(1).BackColor
                             ' Adjust opens frmBudgetSetup on the source, which still lists both
                             ' allocations, the deleted folder's included.
                             Click(d, "cmdAdjust_Click")
                             Click(d, "cmdCancel_Click")
                         End Sub, Sub(f)
                                      Dim b As frmBudgetSetup = CType(f, frmBudgetSetup)
                                      iAdjustRows = b.lvAllocations.Items.Count
                                      Click(b, "cmdClose_Click")
                                  End Sub, Reply(DialogResult.Yes))
            Click(main, "tsbDepositPaycheck_Click")
        End Using
        Assert.False(bDeposit)
        Assert.True(bAlert)
        Assert.Equal(Color.Red, rowColor)
        Assert.Equal(2, iAdjustRows)
        Assert.Equal(1, oDAO.GetTransactionCount())

        ' The source Deposit asked for served that opening only.
        Dim bChoiceOpen As Boolean = False
        Using a = Answer(Sub(f)
                             ' GroupBox1 enabled means the create, edit or delete choice is
                             ' offered again rather than skipped.
                             bChoiceOpen = CType(f, frmBudgetSetup).GroupBox1.Enabled
                             Click(f, "cmdClose_Click")
                         End Sub, Reply(DialogResult.Yes))
            Click(main, "IncomeSourceSetupToolStripMenuItem_Click")
        End Using
        Assert.True(bChoiceOpen)
        main.Close()
    End Sub

End Class
