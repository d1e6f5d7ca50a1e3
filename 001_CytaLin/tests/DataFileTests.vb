Imports DataAccessObject

Public Class DataFileTests

    Friend Shared Function NewDataFile() As String
        Dim sPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "cytalin-" & Guid.NewGuid().ToString("N") & ".mfdb")
        Return "DataSource=" & sPath
    End Function

    ' Job 1 and 4: a new data file is made as frmMain.OpenFile makes it.
    <Fact>
    Public Sub NewDataFileHoldsFourTablesAndSeedsIdents()
        Dim sCon As String = NewDataFile()
        Dim oDAO As New DataAccess(sCon, False)
        Assert.False(oDAO.DoesDatabaseExist(sCon))
        Assert.True(oDAO.CreateDatabase(sCon))
        Assert.True(oDAO.CreateTables())

        For Each sTable As String In {"Accounts", "Envelopes", "[Transaction]", "IncomeSources"}
            Assert.NotNull(oDAO.DoSearch("SELECT * FROM " & sTable))
        Next
        Assert.True(oDAO.AddAccount("Checking", AccountTypes.CHECKING, "http://bank.example", "ann", "pw"))
        Dim lAccounts As List(Of Record) = oDAO.GetAccounts()
        Assert.Single(lAccounts)
        Assert.Equal(-2100000000, lAccounts(0).getFieldAsInt("ident"))
        Assert.Equal("pw", lAccounts(0).getFieldAsString("Password"))
    End Sub

End Class
