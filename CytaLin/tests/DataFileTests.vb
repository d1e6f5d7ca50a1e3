Imports DataAccessObject

Public Class DataFileTests

    ''' <summary>
    ''' Returns a connection string, not a path: "DataSource=" followed by a new temp file name, so
    ''' no two calls share a file. Tests strip the prefix with Replace to reach the file itself.
    ''' </summary>
    Friend Shared Function NewDataFile() As String
        Dim sPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "cytalin-" & Guid.NewGuid().ToString("N") & ".mfdb")
        Return "DataSource=" & sPath
    End Function

    ' A new data file is made as frmMain.OpenFile makes it.
    <Fact>
    Public Sub NewDataFileHoldsFourTablesAndSeedsIdents()
        Dim sCon As String = NewDataFile()
        Dim oDAO As New DataAccess(sCon, False)
        Assert.False(oDAO.DoesDatabaseExist(sCon))
        Assert.True(oDAO.CreateDatabase(sCon))
        Assert.True(oDAO.CreateTables())

        ' Transaction is bracketed because TRANSACTION is an SQL keyword. A non-null result shows
        ' that each table exists and can be read while it is still empty.
        For Each sTable As String In {"Accounts", "Envelopes", "[Transaction]", "IncomeSources"}
            Assert.NotNull(oDAO.DoSearch("SELECT * FROM " & sTable))
        Next
        Assert.True(oDAO.AddAccount("Checking", AccountTypes.CHECKING, "http://bank.example", "ann", "pw"))
        Dim lAccounts As List(Of Record) = oDAO.GetAccounts()
        Assert.Single(lAccounts)
        ' The first row of a new table gets ident -2100000000. Later tests count up from it by one
        ' for each successful insert, so -2099999999 is the second row.
        Assert.Equal(-2100000000, lAccounts(0).getFieldAsInt("ident"))
        Assert.Equal("pw", lAccounts(0).getFieldAsString("Password"))
    End Sub

    ' Makes the data file refuse the credit half of every folder transfer, as a failing disk
    ' would; bRefuse False lifts it.
    Friend Shared Sub RefuseFolderCredits(ByVal oDAO As DataAccess, ByVal bRefuse As Boolean)
        If bRefuse Then
            ' The trigger fires only on rows with Cleared 'X' and a positive Amount, so the debit
            ' half of a transfer and ordinary rows still go in. RAISE(ABORT) fails the whole
            ' statement.
            oDAO.DoSearch("CREATE TRIGGER RefuseCredit BEFORE INSERT ON [Transaction] WHEN NEW.Cleared = 'X' AND NEW.Amount > 0 BEGIN SELECT RAISE(ABORT, 'refused'); END")
        Else
            ' Drops the trigger made by a call with True, so that call must come first.
            oDAO.DoSearch("DROP TRIGGER RefuseCredit")
        End If
    End Sub

    ''' <summary>
    ''' Like NewDataFile, but the file and its tables are created here, and both results are
    ''' ignored.
    ''' </summary>
    Private Shared Function NewDAO() As DataAccess
        Dim sCon As String = NewDataFile()
        Dim oDAO As New DataAccess(sCon)
        oDAO.CreateDatabase(sCon)
        oDAO.CreateTables()
        Return oDAO
    End Function

    ' The rules of DataAccess's SQL, as the stand-in runs it.
    <Fact>
    Public Sub MissingOrExistingFilesAreRefused()
        Dim sCon As String = NewDataFile()
        Dim oDAO As New DataAccess(sCon)
        ' Before the file is made, reads answer -1 and Nothing, and an update answers False. None
        ' of these calls creates the file, as the assert below shows.
        Assert.Equal(-1, oDAO.GetTransactionCount())
        Assert.Null(oDAO.GetTransactions(5, 0))
        Assert.False(oDAO.UpdateTransaction(New List(Of String) From {"1"}, "C"))
        Assert.False(IO.File.Exists(sCon.Replace("DataSource=", "")))
        Assert.True(oDAO.CreateDatabase(sCon))
        ' A second CreateDatabase on a file that already exists is refused.
        Assert.False(oDAO.CreateDatabase(sCon))
        Assert.True(oDAO.DoesDatabaseExist(sCon))
    End Sub

    <Fact>
    Public Sub TransactionsKeepTextCountAndIdents()
        Dim oDAO As DataAccess = NewDAO()
        ' Single quotes in PayTo and Memo go in and come back unchanged.
        Assert.True(oDAO.InsertTransaction(1, "20261201", "O'Brien", "it's", 5, "10", 7))
        ' The amount is text and must parse, so "ten" is refused and takes no ident: the loop rows
        ' then get -2099999999 to -2099999997.
        Assert.False(oDAO.InsertTransaction(2, "20261201", "Shop", "", 5, "ten", 7))
        For i As Integer = 2 To 4
            oDAO.InsertTransaction(i, "20261201", "Shop", "", 5, "-1", 7)
        Next
        Assert.Equal("O'Brien", oDAO.GetTransactions(10, 7)(0).getFieldAsString("PayTo"))
        ' Three of the four rows in account 7 come back, so the first argument caps the count.
        Assert.Equal(3, oDAO.GetTransactions(3, 7).Count)
        ' A deleted ident is not given out again.
        Assert.True(oDAO.DeleteTransaction(-2099999997))
        ' -2099999997 was the last ident given out and has just been deleted. The new row gets
        ' -2099999996 rather than reusing it.
        oDAO.InsertTransaction(5, "20261201", "Shop", "", 5, "-1", 7)
        Assert.Equal(-2099999996, oDAO.GetTransactions(10, 7).Max(Function(r) r.getFieldAsInt("ident")))
    End Sub

    <Fact>
    Public Sub DeleteTakesBothHalvesOfATransferOnly()
        Dim oDAO As DataAccess = NewDAO()
        ' A and B share Cleared 'X' and TransfRec "pair", so they are the two halves of one
        ' transfer. C and D are plain rows.
        oDAO.InsertTransaction(0, "20261201", "A", "", 1, "5", 7, "X", "pair")
        oDAO.InsertTransaction(0, "20261201", "B", "", 2, "-5", 7, "X", "pair")
        oDAO.InsertTransaction(0, "20261201", "C", "", 1, "3", 7)
        oDAO.InsertTransaction(0, "20261201", "D", "", 1, "4", 7)
        ' Deleting A's ident removes B as well, which leaves C and D.
        Assert.True(oDAO.DeleteTransaction(-2100000000))
        Assert.Equal(2, oDAO.GetTransactionCount())
        ' C (-2099999998) has no partner, so only C goes.
        Assert.True(oDAO.DeleteTransaction(-2099999998))
        Assert.Equal("D", oDAO.GetTransactions(10, 7)(0).getFieldAsString("PayTo"))
    End Sub

    <Fact>
    Public Sub UnbalancedListsUnclearedAndClearedBySign()
        Dim oDAO As DataAccess = NewDAO()
        ' Idents run from -2100000000 upward: Other (account 8), Pay, Shop, Old, Move, Zero.
        oDAO.InsertTransaction(0, "20261201", "Other", "", 1, "500", 8)
        oDAO.InsertTransaction(0, "20261202", "Pay", "", 1, "100", 7)
        oDAO.InsertTransaction(0, "20261201", "Shop", "", 1, "-30", 7, "C")
        oDAO.InsertTransaction(0, "20261203", "Old", "", 1, "-5", 7, "R")
        oDAO.InsertTransaction(0, "20261203", "Move", "", 1, "-5", 7, "X")
        oDAO.InsertTransaction(0, "20261204", "Zero", "", 1, "0", 7)
        ' True gives debits, and only Shop, because Old is 'R' and Move is 'X'. False gives Pay
        ' and Zero, so a zero amount counts as a credit.
        Assert.Equal({"Shop"}, oDAO.getUnBalancedTransactions(7, True).Select(Function(r) r.getFieldAsString("PayTo")).ToArray())
        Dim lCredits As List(Of Record) = oDAO.getUnBalancedTransactions(7, False)
        Assert.Equal({"Pay", "Zero"}, lCredits.Select(Function(r) r.getFieldAsString("PayTo")).ToArray())
        ' The running total counts every row of the account up to that ident.
        Assert.Equal(60D, CDec(lCredits(1).getFieldAsString("balance")))
        ' The two idents are Pay and Zero, and both become 'C'. Shop's 'C' row is negative, so the
        ' count of cleared non-negative rows is 2.
        Assert.True(oDAO.UpdateTransaction(New List(Of String) From {"-2099999999", "-2099999995"}, "C"))
        Assert.Equal(2, oDAO.DoSearch("SELECT * FROM [Transaction] WHERE Cleared='C' AND Amount >= 0").Rows.Count)
    End Sub

End Class
