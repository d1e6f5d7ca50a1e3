Imports CytaLin.My

' The data file, through frmChooseFile and the File menu.
Public Class FileMenuTests

    ''' <summary>
    ''' Returns only a path, with no DataSource= prefix. The file is not created here; the chooser's
    ''' create step or the backup step makes it.
    ''' </summary>
    Private Shared Function TempPath() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "cytalin-" & Guid.NewGuid().ToString("N") & ".mfdb")
    End Function

    ''' <summary>
    ''' An answer that presses Continue, used to get past the nag screen.
    ''' </summary>
    Private Shared Function Continue_() As Action(Of Form)
        Return Sub(f) Click(f, "cmdContinue_Click")
    End Function

    ' Starts with the chooser, as on a first run, and gives it the answers that follow the nag screen.
    Private Shared Function StartChoosing(ByVal ParamArray answers() As Action(Of Form)) As frmMain
        ' Passes a list that nothing reads, for callers that need no record of the dialogs.
        Return StartChoosing(New List(Of String), answers)
    End Function

    Private Shared Function StartChoosing(ByVal seen As List(Of String), ByVal ParamArray answers() As Action(Of Form)) As frmMain
        ' Setting a My.Forms default instance to Nothing disposes it, so the next read builds a
        ' new frmMain. OpenLastFile False keeps startup from opening the last file directly.
        MyProject.Forms.frmMain = Nothing
        MySettings.Default.OpenLastFile = False
        Dim main As frmMain = MyProject.Forms.frmMain
        ' This first scope holds only Continue, which is spent on what Show brings up. The
        ' caller's answers go to the startup tick, which is invoked by name instead of waiting for
        ' the timer.
        Using a = Answer(Continue_())
            main.Show()
        End Using
        Using a = Answer(answers)
            Click(main, "tmrStartup_Tick")
            ' The texts of the dialogs seen during startup are copied into the caller's list
            ' before the scope ends.
            seen.AddRange(a.Seen)
        End Using
        Return main
    End Function

    Private Shared ReadOnly Property Chooser() As frmChooseFile
        Get
            Return MyProject.Forms.frmChooseFile
        End Get
    End Property

    ' Each test starts with a chooser of its own, as a new run of the program does.
    Public Sub New()
        ' xUnit builds a new instance for every test, so this runs before each one.
        MyProject.Forms.frmChooseFile = Nothing
    End Sub

    <Fact>
    Public Sub CreateNewFileFromChooser()
        Dim sPath As String = TempPath()
        Dim main As frmMain = StartChoosing(Sub(f) Click(f, "cmdCreateNewFile_Click"), ChooseFile(Chooser.sfdSave, sPath))
        ' The status strip shows the plain path after a BudgetFile: prefix.
        Assert.Equal("BudgetFile:" & sPath, main.tsslDataSource.Text)
        Dim oDAO As New DataAccess("DataSource=" & sPath)
        ' A count of 0, not -1, shows that the file exists and its tables are empty.
        Assert.Equal(0, oDAO.GetTransactionCount())
        Assert.Empty(oDAO.GetAccounts())
        main.Close()
    End Sub

    <Fact>
    Public Sub CreateRefusesAnExistingName()
        Dim sCon As String = StartTests.NewFile()
        Dim sPath As String = sCon.Replace("DataSource=", "")
        Dim seen As New List(Of String)
        ' The Yes and OK replies answer the two prompts that follow the save dialog; one of them
        ' carries the refusal checked below.
        Dim main As frmMain = StartChoosing(seen, Sub(f) Click(f, "cmdCreateNewFile_Click"), ChooseFile(Chooser.sfdSave, sPath), Reply(DialogResult.Yes), Reply(DialogResult.OK))
        Assert.Contains("This specified database already exists!", seen)
        main.Close()
    End Sub

    <Fact>
    Public Sub OpenExistingThenRecentThenDontAskAgain()
        Dim sCon As String = StartTests.NewFile()
        Dim sPath As String = sCon.Replace("DataSource=", "")
        ' An account is added beforehand, so the opened file shows one row in lvAccounts.
        Call New DataAccess(sCon).AddAccount("Savings", AccountTypes.SAVINGS, "", "", "")

        Dim main As frmMain = StartChoosing(Sub(f) Click(f, "cmdOpenExistingFile_Click"), ChooseFile(Chooser.ofdOpen, sPath))
        Assert.Equal("BudgetFile:" & sPath, main.tsslDataSource.Text)
        Assert.Equal(1, main.lvAccounts.Items.Count)
        ' RecentFile1 holds the whole connection string, DataSource= prefix included, in upper
        ' case.
        Assert.Equal(sCon.ToUpper, MySettings.Default.RecentFile1)
        main.Close()

        ' The recent list holds the path upper-cased; "don't ask again" makes the next start skip the chooser.
        MyProject.Forms.frmChooseFile = Nothing
        ' Index 0 of the reloaded recent list is the file just opened, as the single account shown
        ' afterwards proves.
        main = StartChoosing(Sub(f)
                                 Chooser.cmbRecentFiles.SelectedIndex = 0
                                 Chooser.chkDontAsk.Checked = True
                                 Click(f, "cmdOpenRecent_Click")
                             End Sub)
        Assert.Equal(1, main.lvAccounts.Items.Count)
        ' Ticking the box before opening sets OpenLastFile. After that, LastFile alone is enough
        ' for StartMain to reopen the same file.
        Assert.True(MySettings.Default.OpenLastFile)
        main.Close()

        main = StartTests.StartMain(MySettings.Default.LastFile)
        Assert.Equal(1, main.lvAccounts.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub RecentRefusesNoSelectionAndABlankSlot()
        Dim seen As List(Of String) = Nothing
        ' Blanks the sixth recent slot, which index 5 below selects.
        MySettings.Default.RecentFile6 = ""
        Dim main As frmMain = StartChoosing(Sub(f)
                                                ' The two OK replies answer the message that each
                                                ' refused click shows.
                                                Using a = Answer(Reply(DialogResult.OK), Reply(DialogResult.OK))
                                                    Chooser.cmbRecentFiles.SelectedIndex = -1
                                                    Click(f, "cmdOpenRecent_Click")
                                                    Chooser.cmbRecentFiles.SelectedIndex = 5
                                                    Click(f, "cmdOpenRecent_Click")
                                                    seen = a.Seen
                                                End Using
                                                ' Hides the chooser without a choice, so
                                                ' SelectedFile stays empty.
                                                f.Hide()
                                            End Sub)
        Assert.Equal({"Please select an entry from the recent list!", "Please select an entry from the recent list!"}, seen.ToArray())
        Assert.Equal("", Chooser.SelectedFile)
        main.Close()
    End Sub

    <Fact>
    Public Sub CloseOpenAndBackupKeepTheFileOpen()
        Dim sPath As String = TempPath()
        Dim sOther As String = StartTests.NewFile().Replace("DataSource=", "")
        Dim sBackup As String = TempPath()
        Dim main As frmMain = StartChoosing(Sub(f) Click(f, "cmdCreateNewFile_Click"), ChooseFile(Chooser.sfdSave, sPath))
        ' Added through a separate DataAccess, not through the form. The form's account list shows
        ' it after the backup.
        Call New DataAccess("DataSource=" & sPath).AddAccount("Checking", AccountTypes.CHECKING, "", "", "")

        Dim seen As List(Of String) = Nothing
        Using a = Answer(ChooseFile(main.sfdBackupFile, sBackup))
            Click(main, "BackupDataFileToolStripMenuItem_Click")
            seen = a.Seen
        End Using
        ' Backup shows only its save dialog and writes a copy that holds the account. The form
        ' stays on the original file.
        Assert.Equal(1, seen.Count)
        Assert.True(IO.File.Exists(sBackup))
        Assert.Equal(1, New DataAccess("DataSource=" & sBackup).GetAccounts().Count)
        Assert.Equal("BudgetFile:" & sPath, main.tsslDataSource.Text)
        Assert.Equal(1, main.lvAccounts.Items.Count)

        Using a = Answer(Sub(f) Click(f, "cmdOpenExistingFile_Click"), ChooseFile(Chooser.ofdOpen, sOther))
            ' Closing the file brings back the chooser. Its Open Existing answer and the open
            ' dialog are the two entries seen, and the other file, which has no accounts, becomes
            ' current.
            Click(main, "CloseFileToolStripMenuItem_Click")
            seen = a.Seen
        End Using
        Assert.Equal(2, seen.Count)
        Assert.Equal("BudgetFile:" & sOther, main.tsslDataSource.Text)
        Assert.Equal(0, main.lvAccounts.Items.Count)
        ' Close is enabled again once a file is open.
        Assert.True(main.CloseFileToolStripMenuItem.Enabled)
        main.Close()
    End Sub

End Class
