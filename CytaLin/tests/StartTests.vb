Imports CytaLin.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ' Starts the program as My.MyApplication does, on a data file made for the test.
    Friend Shared Function StartMain(ByVal sCon As String, Optional ByRef seen As List(Of String) = Nothing) As frmMain
        ' Clears the My.Forms default instance so the next read builds a fresh main form and does
        ' not reuse one an earlier test closed.
        MyProject.Forms.frmMain = Nothing
        MySettings.Default.OpenLastFile = True
        ' With these settings the start opens the test's own data file.
        MySettings.Default.LastFile = sCon
        Dim main As frmMain = MyProject.Forms.frmMain
        ' Show brings up the nag screen modally, and the answer presses its Continue button.
        Using a = Answer(Sub(f) Click(f, "cmdContinue_Click"))
            main.Show()
            seen = a.Seen
        End Using
        ' Runs the startup timer's work at once instead of waiting for the timer.
        Click(main, "tmrStartup_Tick")
        Return main
    End Function

    Friend Shared Function NewFile() As String
        Dim sCon As String = DataFileTests.NewDataFile()
        Dim oDAO As New DataAccess(sCon)
        ' Creates the database before its tables.
        oDAO.CreateDatabase(sCon)
        oDAO.CreateTables()
        Return sCon
    End Function

    <Fact>
    Public Sub StartShowsNagThenOpensLastFile()
        Dim sCon As String = NewFile()
        Dim seen As List(Of String) = Nothing
        Dim main As frmMain = StartMain(sCon, seen)
        ' Only the nag screen opened during start.
        Assert.Equal(1, seen.Count)
        ' The nag screen's Continue leaves the main window usable.
        Assert.True(main.Enabled)
        Assert.True(main.BuyNowToolStripMenuItem1.Available)
        Assert.Equal(sCon.Replace("DataSource=", "BudgetFile:"), main.tsslDataSource.Text)
        ' A new data file starts with no accounts.
        Assert.Equal(0, main.lvAccounts.Items.Count)
        main.Close()
    End Sub

End Class
