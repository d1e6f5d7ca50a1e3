' Startup and main-view logic for the main form. Load sets up logging, checks registration from a
' key file (showing a nag dialog if needed), then starts a timer. The timer's first tick picks a
' data file, opens or creates it through a DataAccess object, records it in settings and a
' six-slot recent list, and fills the account list and then the envelope list. Clicking an
' envelope loads its history into a grid with a running balance. The methods share m_DAO,
' m_bIsReg, m_htEnv and the default frmChooseFile instance, which OpenFile reads and then
' disposes.
Imports DataAccessObject
Imports System.Data.SqlServerCe
Imports System.Security.Cryptography
Imports SeriousBit.Licensing
Imports log4net
Imports log4net.Config

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbPrintFolderCard As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintBalanceCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyNowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents BackupDataFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfdBackupFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeSourceSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepositIncomeSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEnvelopeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesInternetAccessRequiredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAccountToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A relative FileInfo path resolves against the process's current directory, not
        ' BaseDirectory as the key-file lookup in CheckReg uses. It is configured first so that
        ' every later logger call has its settings.
        XmlConfigurator.Configure(New System.IO.FileInfo("CytaLinConfig.xml"))

        tsslStatusMessage.Text = ""
        ' Selects the second entry, so cmbType must already hold at least two items when Load
        ' runs.
        cmbType.SelectedIndex = 1

        'do reg check
        CheckReg()
        ' CheckReg only ever sets m_bIsReg to True on success, so the second call can pick up a
        ' key file written while the nag dialog was open.
        If Not (m_bIsReg) Then
            'show nag screen
            frmNagScreen.ShowDialog()
            CheckReg()
        End If
        If (m_bIsReg) Then
            BuyNowToolStripMenuItem1.Visible = False
        End If
        ' The file choice and data loading run on this timer's tick, which comes after Load has
        ' returned.
        tmrStartup.Start()
    End Sub

    Private Function OverTransactionLimit() As Boolean
        'Checks the number of transactions in the selected datafile, and will return true 
        ' if the user's file has 250 or more transactions.  (Simulating a trial period)
        Try
            Dim iTranCount As Integer
            ' With the 250 threshold, a file holding 249 transactions returns False and one
            ' holding 250 returns True.
            iTranCount = m_DAO.GetTransactionCount()
            If iTranCount >= 250 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure counts as under the limit, so a failed count never disables transaction
            ' editing.
            logger.Error("Exception in OverTransactionLimit(): " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub CheckReg()
        Try
            Dim sm As SerialsManager = New SerialsManager("Jane Example", _
                 "YOUR-LICENSE-KEY")
            sm.PublicKey = "YOUR_PUBLIC_KEY"

            ' The key file holds "serial:buyer". Splitting "ABC:Pat" puts "ABC" in part 0 and
            ' "Pat" in part 1. Content with no colon has no part 1, so the index throws and the
            ' catch clears m_bIsReg.
            If System.IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "\MFDat.mfk") Then
                Dim sRegContent As String = GetFileContents(AppDomain.CurrentDomain.BaseDirectory & "\MFDat.mfk")
                If Not String.IsNullOrEmpty(sRegContent) Then
                    Dim sBuyer As String = ""
                    Dim sSerial As String = ""

                    Dim sArParts() As String

                    sRegContent = sRegContent.Trim
                    sArParts = sRegContent.Split(":")
                    sBuyer = sArParts(1)
                    ' The buyer name is stored before the serial is validated, so it is set even
                    ' when the serial fails.
                    m_bRegToWho = sBuyer
                    sSerial = sArParts(0)

                    If (sm.IsValid(sSerial) = True) Then
                        m_bIsReg = True
                    End If
                End If
            End If
        Catch ex As Exception
            logger.Error("Error detecting reg")
            m_bIsReg = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing on any read failure, such as a missing or locked file, which callers treat
    ''' like empty content.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String) As String

        Dim strContents As String
        Dim objReader As System.IO.StreamReader
        Try
            objReader = New System.IO.StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            Return Nothing
        End Try

    End Function

    Private Sub tmrStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStartup.Tick
        ' Stopping the timer first makes this a one-shot handler even though a timer is used.
        tmrStartup.Stop()

        Dim sFileToOpen As String = ""

        If (My.Settings.OpenLastFile = True) Then
            sFileToOpen = My.Settings.LastFile
        Else
            'open default
            If (My.Settings.OpenLastFile = True) Then
                sFileToOpen = My.Settings.CytaLinConnectionString
            Else
                'show open/create file box
                frmChooseFile.ShowDialog()
                ' A cancelled or empty choice leaves no file opened and skips loading entirely.
                If String.IsNullOrEmpty(frmChooseFile.SelectedFile) Then
                    Exit Sub
                Else
                    ' Building the "DataSource=" prefix turns the chosen path into the connection
                    ' string that DataAccess and OpenFile expect.
                    sFileToOpen = "DataSource=" & frmChooseFile.SelectedFile()
                End If
            End If
        End If

        OpenFile(sFileToOpen)
        LoadInitialInfo()
        SetLVStyle(My.Settings.LVStyle)

        ' Registered copies skip the transaction count altogether.
        If Not (m_bIsReg) Then
            If OverTransactionLimit() Then
                cmdAddTransaction.Enabled = False
                cmdDeleteTransaction.Enabled = False
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
            End If
        End If
    End Sub

    Private Sub OpenFile(ByVal sConToOpen As String)

        ' m_DAO is replaced before the create check. On the "already exists" path, settings and
        ' m_sOpenConnection are not updated.
        m_DAO = New DataAccess(sConToOpen, False)
        If (frmChooseFile.CreateFile = True) Then
            'create data file
            If m_DAO.DoesDatabaseExist(sConToOpen) = True Then
                MessageBox.Show("This specified database already exists!", "ERROR", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                frmChooseFile.Dispose()
                Exit Sub
            Else
                ' A failed CreateDatabase shows no message. Only a failure in CreateTables is
                ' reported.
                If m_DAO.CreateDatabase(sConToOpen) Then
                    If Not m_DAO.CreateTables Then
                        MessageBox.Show("Unable to initialize data file!", "ERROR", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        End If

        My.Settings.LastFile = sConToOpen
        ' The "don't ask" choice only ever turns OpenLastFile on. Nothing here turns it off.
        If (frmChooseFile.bDontAsk = True) Then
            My.Settings.OpenLastFile = True
        End If
        ' The chooser's answer served this opening only: a later reopen (Backup) or File > Open
        ' gets a new chooser, so it does not take the create branch again.
        frmChooseFile.Dispose()
        My.Settings.Save()

        ' "DataSource=C:\b.sdf" is displayed as "BudgetFile:C:\b.sdf".
        tsslDataSource.Text = sConToOpen.Replace("DataSource=", "BudgetFile:")
        StashRecent(sConToOpen)
        m_sOpenConnection = sConToOpen

    End Sub

    Private Sub InitDataGrids()
        dgvTransactions.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.Transparent
        ' The extra height added to the template becomes bottom padding through
        ' dgvTransactions_RowHeightChanged.
        dgvTransactions.RowTemplate.Height += CUSTOM_CONTENT_HEIGHT

        dgvTransactions.AllowUserToAddRows = False
        dgvTransactions.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2

        dgvTransactions.CellBorderStyle = DataGridViewCellBorderStyle.None
        dgvTransactions.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The eight values fill the grid's columns in column order.
        Dim aNewRow() As Object = New Object() {"1312", Now(), "", "", "", "", True, ""}
        dgvTransactions.Rows.Add(aNewRow)

        dgvTransactions.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders)

    End Sub

    Private Sub StashRecent(ByVal sDatabase As String)
        ' Entries are stored upper-case, so paths that differ only in case match the same slot.
        sDatabase = sDatabase.ToUpper
        If My.Settings.RecentFile1 = sDatabase Or My.Settings.RecentFile2 = sDatabase Or _
            My.Settings.RecentFile3 = sDatabase Or My.Settings.RecentFile4 = sDatabase Or _
            My.Settings.RecentFile5 = sDatabase Or My.Settings.RecentFile6 = sDatabase Then
            ' An entry already in the list is left where it is rather than moved to the top.
            Exit Sub
        End If

        ' The slots shift down one place and the oldest entry in slot 6 is dropped. For example,
        ' opening X with slots A..F gives X, A, B, C, D, E.
        My.Settings.RecentFile6 = My.Settings.RecentFile5
        My.Settings.RecentFile5 = My.Settings.RecentFile4
        My.Settings.RecentFile4 = My.Settings.RecentFile3
        My.Settings.RecentFile3 = My.Settings.RecentFile2
        My.Settings.RecentFile2 = My.Settings.RecentFile1
        My.Settings.RecentFile1 = sDatabase.ToUpper
        My.Settings.Save()

    End Sub

    Private Sub LoadInitialInfo()
        LoadAccounts()
        LoadEnvelopes()

    End Sub

    Public Sub LoadEnvelopes()
        ' Only the first selected account is used. With none selected, only a status message is
        ' shown.
        If lvAccounts.SelectedIndices.Count < 1 Then
            Status("No account selected.  Select an account to view envelopes")
            Exit Sub
        End If

        Dim rMain As DataAccessObject.Record = CType(lvAccounts.Items.Item(lvAccounts.SelectedIndices(0)).Tag, DataAccessObject.Record)
        m_lEnv = m_DAO.GetEnvelopes(rMain.getFieldAsInt("ident"))
        Dim lvItem As ListViewItem
        lvEnvelopes.Items.Clear()
        cbEnvelopes.Items.Clear()
        lvEnvelopes.Columns.Clear()
        ' Integer division splits the width, so a 301-pixel list gets two 150-pixel columns.
        lvEnvelopes.Columns.Add("Folder", lvEnvelopes.Width \ 2)
        lvEnvelopes.Columns.Add("Balance", lvEnvelopes.Width \ 2)
        m_htEnv.Clear()
        Dim rEnv As Record
        For Each rEnv In m_lEnv
            lvItem = New ListViewItem()
            lvItem.Name = rEnv.getFieldAsString("sName")
            lvItem.Text = rEnv.getFieldAsString("sName")
            lvItem.SubItems.Add(FormatAmount(rEnv.getFieldAsString("balance")))
            lvItem.ImageIndex = 0
            lvItem.Tag = rEnv
            lvEnvelopes.Items.Add(lvItem)
            ' cbEnvelopes is filled in the same order as lvEnvelopes, which lets lvEnvelopes_Click
            ' sync the two by index.
            cbEnvelopes.Items.Add(lvItem.Text)
            ' Envelope names are the keys ClickEnvelope uses to find an ident, so two envelopes
            ' with the same name in one account cannot both be mapped.
            m_htEnv.Add(lvItem.Text, rEnv.getFieldAsInt("ident"))
        Next

    End Sub

    Private Sub LoadAccounts()
        Dim lAccounts As List(Of Record) = m_DAO.GetAccounts()
        Dim lvItem As ListViewItem
        Dim rAcct As Record

        lvAccounts.Items.Clear()
        For Each rAcct In lAccounts
            lvItem = New ListViewItem()
            lvItem.Text = rAcct.getFieldAsString("ShortDesc")
            lvItem.ImageIndex = 0
            lvItem.Tag = rAcct
            ' Account balances are shown as returned, unlike envelope balances, which go through
            ' FormatAmount.
            lvItem.SubItems.Add(rAcct.getFieldAsString("CurrentBalance"))
            lvAccounts.Items.Add(lvItem)
        Next
        Try
            ' With no accounts, selecting item 0 throws. The empty catch then leaves nothing
            ' selected, and LoadEnvelopes reports that no account is selected.
            lvAccounts.Items(0).Selected = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub AddAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAccountToolStripMenuItem.Click
        AddAccount()
    End Sub

    Private Sub AddAccount()
        Dim dAAcct As New dlgAddAccount(m_DAO)

        ' The dialog is given m_DAO and loads the existing accounts before it is shown.
        dAAcct.LoadCurrentAccounts()
        If dAAcct.ShowDialog = DialogResult.OK Then
            If m_DAO.AddAccount(dAAcct.sShortDesc, dAAcct.iType, dAAcct.sURL, dAAcct.sUsername, dAAcct.sPassword) Then
                LoadAccounts()
            Else
                Status("Unable to add account!")
            End If
        Else
            Status("Account addition cancelled!")
        End If
    End Sub

    Private Sub tsbAddAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddAccount.Click
        AddAccount()
    End Sub

    Private Sub Status(ByVal sMessages As String)
        tsslStatusMessage.Text = sMessages
        ' tmrStatus_Tick clears the text on its first tick, so each message lasts one timer
        ' interval.
        tmrStatus.Start()
    End Sub

    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick
        tmrStatus.Stop()
        tsslStatusMessage.Text = ""
    End Sub

    Private Sub lvEnvelopes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvEnvelopes.Click
        Dim lvItem As ListViewItem

        For Each lvItem In lvEnvelopes.Items
            ' Every icon is reset to 0, and ClickEnvelope then sets the clicked item to 1, so only
            ' one envelope shows as selected.
            lvItem.ImageIndex = 0
        Next
        lvItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))
        ClickEnvelope(lvItem)
        tcBottom.SelectedTab = tpEnvHistory
        cbEnvelopes.SelectedIndex = lvEnvelopes.SelectedIndices(0)
    End Sub

    Private Sub ClickEnvelope(ByVal lvItem As ListViewItem)
        lvItem.ImageIndex = 1
        Dim rEnv As DataAccessObject.Record = CType(lvItem.Tag, DataAccessObject.Record)
        lblEnvBalance.Text = rEnv.getFieldAsString("sName") & " Balance: " & FormatAmount(lvItem.SubItems(1).Text)
        lblBalance.Text = FormatAmount(lvItem.SubItems(1).Text)
        ' The envelope ident is found by the item's text in m_htEnv, which LoadEnvelopes filled
        ' from the same names.
        LoadEnvelopeHistory(m_htEnv(lvItem.Text))
        cbEnvelopes.SelectedItem = lvItem.Text

    End Sub

    Private Sub LoadEnvelopeHistory(ByVal iEnvIdent As Integer)
        Try
            ' A new BindingSource is made on each load, so the grid never keeps rows from the
            ' previously shown envelope.
            m_bsEnvHistoryBinding = New BindingSource()
            m_bsEnvHistoryBinding.DataSource = m_DAO.GetEnvelopeHistory(iEnvIdent)
            dgvEnvHistory.MultiSelect = False
            dgvEnvHistory.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvEnvHistory.ReadOnly = True
            dgvEnvHistory.DataSource = m_bsEnvHistoryBinding
            ' Looking up these columns by name throws if the query result lacks them. The catch
            ' below then logs the error and shows a status message.
            dgvEnvHistory.Columns("ident").Visible = False
            dgvEnvHistory.Columns("CheckNum").HeaderText = "Chk #"
            dgvEnvHistory.Columns("PayTo").HeaderText = "To"
            DoEnvHistoryBalance()
            ' Moving to the last row makes the newest entry current, since its Balance cell holds
            ' the final running total.
            m_bsEnvHistoryBinding.Position = dgvEnvHistory.RowCount - 1  'move to the end

        Catch ex As Exception
            logger.Error("Exception in LoadEnvelopeHistory: " & ex.Message)
            Status("Error: Unable to load envelope history")
        End Try
    End Sub

    Private Sub DoEnvHistoryBalance()

        Dim dBalance As Decimal = 0
        ' The total follows grid order. Amounts 100, -30 and 20 give balances 100, 70 and 90. An
        ' Amount value that cannot be converted throws, and LoadEnvelopeHistory's catch handles
        ' it.
        For Each aRow As DataGridViewRow In dgvEnvHistory.Rows
            dBalance += aRow.Cells("Amount").Value
            aRow.Cells("Balance").Value = FormatAmount("" & dBalance)
        Next


    End Sub

    Private Sub dgvTransactions_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        ' Repaints the whole grid rather than only the resized column.
        dgvTransactions.Invalidate()
    End Sub

    Private Sub dgvTransactions_RowHeightChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)
        ' Takes the content's preferred height without the current bottom padding, then turns the
        ' rest of the row's height into bottom padding. With a preferred height of 45 including 15
        ' of padding, the content needs 30, so a 60-pixel row gets padding 30.
        Dim iNewHeight As Integer = e.Row.GetPreferredHeight(e.Row.Index, DataGridViewAutoSizeRowMode.AllCellsExceptHeader, True) - e.Row.DefaultCellStyle.Padding.Bottom
        Dim aNewPad As Padding = e.Row.DefaultCellStyle.Padding
        aNewPad.Bottom = e.Row.Height - iNewHeight
        e.Row.DefaultCellStyle.Padding = aNewPad
    End Sub
End Class
