' Handles the main window's menu, toolbar and grid events. It formats cells in the envelope
' history grid, switches the envelope list view and saves the chosen style, and routes menu
' commands to dialogs and to the shared data access object m_DAO. Envelope and account deletions
' confirm with the user, call m_DAO, then reload the lists; deleting an envelope that still has a
' balance first moves that balance to another envelope as a pair of transfer rows. Backup closes
' the open data file, copies it, then reopens and reloads it, clearing the UI in between. Handlers
' read Record objects back from ListViewItem.Tag.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Funcs/Subs"

    'Format a given YYYYMMDD date to MM/DD/YYYY
    Public Function FormatDate(ByVal sYYYYMMDD As String) As String

        ' Slices fixed positions from an eight-character YYYYMMDD string, e.g. "20080809" gives
        ' "08/09/2008"; no date check is done, and Substring throws on input shorter than eight
        ' characters.
        Dim sRet As String      'The return value

        ' Null or empty input returns an empty string, so blank date cells display as blank.
        If String.IsNullOrEmpty(sYYYYMMDD) Then
            Return ""
        End If

        'Get form YYYY
        Dim sY As String
        Dim sM As String
        Dim sD As String
        sY = sYYYYMMDD.Substring(0, 4)
        sM = sYYYYMMDD.Substring(4, 2)
        sD = sYYYYMMDD.Substring(6, 2)

        'Put together new
        sRet = sM + "/" + sD + "/" + sY

        Return sRet

    End Function

#End Region

#Region "Datagridview events"

    'Handle cell formatting on the dgvEnvHistory datagrid
    Private Sub dgvEnvHistory_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvEnvHistory.CellFormatting

        'Column Index
        '5 = sAmount
        '6 = sCleared
        '2 = sDate

        If e.ColumnIndex = 5 Then
            ' Column 5 holds the amount as text; Decimal.Parse picks the colour (negative red,
            ' otherwise black) before FormatAmount replaces the value, and FormattingApplied tells
            ' the grid not to format the result further.
            e.FormattingApplied = True
            If Decimal.Parse(e.Value) < 0 Then
                e.CellStyle.ForeColor = System.Drawing.Color.Red
            Else
                e.CellStyle.ForeColor = System.Drawing.Color.Black
            End If
            e.Value = FormatAmount(e.Value)
        End If
        If e.ColumnIndex = 6 Then
            e.FormattingApplied = True
            ' Column 6 status codes become labels: R Reconciled, C Cleared, N blank, and X Folder
            ' Transfer (the code TransferFolderToFolder writes); any other code is shown as
            ' stored.
            If e.Value = "R" Then
                e.Value = "Reconciled"
            ElseIf e.Value = "C" Then
                e.Value = "Cleared"
            ElseIf e.Value = "N" Then
                e.Value = " "
            ElseIf e.Value = "X" Then
                e.Value = "Folder Transfer"
            End If
        End If
        If e.ColumnIndex = 2 Then
            e.FormattingApplied = True
            ' Column 2 dates are stored as YYYYMMDD and displayed through FormatDate.
            e.Value = FormatDate(e.Value)
        End If

    End Sub

#End Region

#Region "Menu and toolstrip item handlers"

#Region "Handlers"

    'This handler is just for kicking off various development test items
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        ' Test data generator: fetches the envelopes for account -2100000000, inserts one
        ' transaction per loop pass into a randomly chosen envelope, and counts the inserts that
        ' report success.
        Dim lEnvs As List(Of DataAccessObject.Record)
        Dim iIdent As Integer
        Dim bNeg As Boolean
        Dim iCount As Int16
        Dim iIndex As Int16
        Dim iTransCount As Integer

        Dim rand As New Random    'Use a random number generator

        lEnvs = m_DAO.GetEnvelopes(-2100000000)

        iIndex = lEnvs.Count
        iTransCount = 0
        iCount = 0
        bNeg = False
        ' 0 To 10000 runs 10001 passes; amounts alternate sign, e.g. pass 0 is "0.00", pass 1 is
        ' "-1.00" and pass 2 is "2.00".
        For iCount = 0 To 10000
            Dim iRand As Integer
            ' Next(0, iIndex) returns an index from 0 to Count - 1.
            iRand = rand.Next(0, iIndex)
            Dim envRec As DataAccessObject.Record = lEnvs.Item(iRand)
            iIdent = envRec.getFieldAsInt("ident")
            Dim sAmt As String
            If bNeg = True Then
                sAmt = "-"
                bNeg = False
            Else
                sAmt = ""
                bNeg = True
            End If
            sAmt = sAmt & CStr(iCount) & ".00"
            ' Every row gets date 20080809, status N and the same account id used for the envelope
            ' lookup.
            If m_DAO.InsertTransaction(0, "20080809", "Test " & CStr(iCount), "Test " & CStr(iCount), iIdent, sAmt, -2100000000, "N", "") Then
                iTransCount = iTransCount + 1
            End If
        Next

        MessageBox.Show("Inserted " & iTransCount & " transactions")

    End Sub

    Private Sub dgvTransactions_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvTransactions.RowsAdded

    End Sub

#End Region

#Region "View Code"
    'Change the view of the listview which displays the various envelopes
    Private Enum lvStyle
        ''' <summary>
        ''' These numbers are what SaveLVStyle writes to My.Settings.LVStyle and what SetLVStyle
        ''' reads back, so changing them changes how a saved setting is interpreted.
        ''' </summary>
        LargeIcon = 1
        SmallIcon = 2
        Detail = 3
        List = 4
        Tile = 5
    End Enum

    'Handlers
    Private Sub tsbView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbView.Click
        ' Opens the view-choice context menu at the cursor's screen position.
        cmsFolderView.Show(System.Windows.Forms.Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub DetailToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem.Click

        'Setup columns
        lvEnvelopes.Columns.Clear()
        ' Details view needs columns, and clearing them first stops repeated picks from stacking
        ' extra ones; each column gets half the control width by integer division, e.g. 301 pixels
        ' gives two 150-pixel columns.
        lvEnvelopes.Columns.Add("Folder", lvEnvelopes.Width \ 2)
        lvEnvelopes.Columns.Add("Balance", lvEnvelopes.Width \ 2)

        lvEnvelopes.View = View.Details
        ' Each view handler saves its choice so the style can later be restored through
        ' SetLVStyle.
        SaveLVStyle(frmMain.lvStyle.Detail)

    End Sub

    Private Sub SmallIconToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmallIconToolStripMenuItem.Click
        lvEnvelopes.View = View.SmallIcon
        SaveLVStyle(frmMain.lvStyle.SmallIcon)
    End Sub

    Private Sub LargeIconToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LargeIconToolStripMenuItem.Click
        lvEnvelopes.View = View.LargeIcon
        SaveLVStyle(frmMain.lvStyle.LargeIcon)
    End Sub

    Private Sub ListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListToolStripMenuItem.Click
        lvEnvelopes.View = View.List
        SaveLVStyle(frmMain.lvStyle.List)
    End Sub

    Private Sub TileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileToolStripMenuItem.Click
        lvEnvelopes.View = View.Tile
        SaveLVStyle(frmMain.lvStyle.Tile)
    End Sub

    'Save LV Style
    Private Sub SaveLVStyle(ByVal iStyle As Int16)
        ' Save writes the setting at once rather than waiting for the application to close.
        My.Settings.LVStyle = iStyle
        My.Settings.Save()
    End Sub

    'Set LV Style
    Private Sub SetLVStyle(ByVal iStyle As Int16)
        ' Maps a stored lvStyle number back to a View; values outside 1 to 5 match no case and
        ' leave the current view unchanged. Unlike DetailToolStripMenuItem_Click, the Detail case
        ' adds no columns.
        Select Case iStyle
            Case frmMain.lvStyle.Detail
                lvEnvelopes.View = View.Details

            Case frmMain.lvStyle.LargeIcon
                lvEnvelopes.View = View.LargeIcon

            Case frmMain.lvStyle.List
                lvEnvelopes.View = View.List

            Case frmMain.lvStyle.SmallIcon
                lvEnvelopes.View = View.SmallIcon

            Case frmMain.lvStyle.Tile
                lvEnvelopes.View = View.Tile
        End Select
    End Sub

#End Region

#Region "Balance Card"
    'Handlers
    Private Sub tsbPrintFolderCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintFolderCard.Click
        DoBalanceCard()
    End Sub

    Private Sub PrintBalanceCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintBalanceCardToolStripMenuItem.Click
        DoBalanceCard()
    End Sub

    ''' <summary>
    ''' Collects the Record from each item's Tag in lvEnvelopes, in item order, and passes them with
    ''' m_DAO to the default frmBalancePrint instance; the inputs are set and Generate is called
    ''' before ShowDialog, so the dialog opens with its content already built.
    ''' </summary>
    Private Sub DoBalanceCard()
        'Process a balance card - must first determine what envelopes we have to deal with

        Dim lEnvs As New List(Of DataAccessObject.Record)

        'OK so get a list of the current envelopes in the current view
        For Each lvi As ListViewItem In lvEnvelopes.Items
            lEnvs.Add(CType(lvi.Tag, DataAccessObject.Record))
        Next

        frmBalancePrint.DAO = m_DAO
        frmBalancePrint.Records = lEnvs
        frmBalancePrint.Generate()
        frmBalancePrint.ShowDialog()

    End Sub
#End Region

#Region "Envelope Combobox"
    ''' <summary>
    ''' Uses the combo box text as an item key in lvEnvelopes, so envelope items must be keyed by
    ''' the same text the combo box shows; the found item goes to ClickEnvelope.
    ''' </summary>
    Private Sub cbEnvelopes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnvelopes.SelectedIndexChanged
        'Get the ListView item that we need
        Dim lvi As ListViewItem = lvEnvelopes.Items(cbEnvelopes.Text)
        ClickEnvelope(lvi)
    End Sub
#End Region

#Region "Help Menu Handlers"

    'Show additional info about the software
    Private Sub AboutToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem2.Click
        ' Registration state and name are copied onto the default frmAbout instance before it is
        ' shown modally.
        frmAbout.Registered = m_bIsReg
        frmAbout.sRegWho = m_bRegToWho
        frmAbout.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.homefinance.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://www.homefinance.example")
    End Sub

    'Launch webpage
    Private Sub BuyNowToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("http://www.homefinance.example")
    End Sub

#End Region

    'Backup the current MFDB file by copying it to another location
    Private Sub BackupDataFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupDataFileToolStripMenuItem.Click
        ' An entered name without an extension gets .mfdb appended, and the filter limits the
        ' listing to data files.
        sfdBackupFile.CheckPathExists = True
        sfdBackupFile.DefaultExt = "mfdb"
        sfdBackupFile.AddExtension = True
        sfdBackupFile.Title = "Money Folders - Backup Data File"
        sfdBackupFile.Filter = "Money Folders Data (*.mfdb)|*.mfdb"
        Dim dr As DialogResult = Me.sfdBackupFile.ShowDialog()

        ' Cancel leaves the open file untouched.
        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        'Now that we have the file name to back up to let's close this file, make the backup, and then reload
        'the data file

        'Close DB
        Me.m_DAO.CloseFile()

        'Clear out all the UI elements that caused use to use this database
        Me.lvAccounts.Clear()
        ' Lists and grids are emptied because their contents came from the file that was just
        ' closed.
        Me.lvEnvelopes.Clear()
        Me.dgvEnvHistory.DataSource = Nothing
        Me.dgvTransactions.DataSource = Nothing
        Me.tsslDataSource.Text = "No currently opened file."

        Dim sSrc As String
        sSrc = m_sOpenConnection
        ' The copy source is the connection string with "DataSource=" removed, e.g.
        ' "DataSource=data.mfdb" becomes "data.mfdb".
        sSrc = sSrc.Replace("DataSource=", "")

        Try
            ' Overwrite is True so the copy can replace an existing file at the chosen path.
            File.Copy(sSrc, sfdBackupFile.FileName, True)
        Catch saveException As Exception
            ' A failed copy is logged and reported, but execution continues, so the data file is
            ' reopened and reloaded either way.
            logger.Error("Exception during file copy (backup)!")
            MessageBox.Show("Unable to backup data file!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Re-open current database
        OpenFile(m_sOpenConnection)

        'Re-load with old DB
        LoadInitialInfo()

        ' Menu state is reset to match a file being open again.
        OpenFileToolStripMenuItem.Enabled = False
        CloseFileToolStripMenuItem.Enabled = True

    End Sub

    Private Sub FindToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        FindClick()
    End Sub

    Private Sub DepositIncomeSourceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DepositIncomeSourceToolStripMenuItem.Click
        DepositPaycheckClick()
    End Sub

    Private Sub IncomeSourceSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncomeSourceSetupToolStripMenuItem.Click
        DepositWizardClick()
    End Sub

    Private Sub DeleteEnvelopeToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEnvelopeToolStripMenuItem1.Click
        DeleteEnvelope()
    End Sub

    ''' <summary>
    ''' Deletes the first selected envelope after confirmation. An empty or zero balance is deleted
    ''' directly. Otherwise frmChooseTransfer picks a target envelope, TransferFolderToFolder moves
    ''' the balance, and the envelope is deleted only if that transfer succeeds.
    ''' </summary>
    Private Overloads Sub DeleteEnvelope()

        Try

            'Verify we have an envelope to delete
            If lvEnvelopes.SelectedIndices.Count < 1 Then
                MessageBox.Show("Please select an envelope to delete!")
                Exit Sub
            End If

            'Get the correct listviewitem
            Dim lvi As ListViewItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))

            'Get Record
            Dim envToDel As DataAccessObject.Record = CType(lvi.Tag, DataAccessObject.Record)

            ' Only an explicit Yes continues.
            If MessageBox.Show("Are you sure you wish to delete folder: " + envToDel.getFieldAsString("sName") + "?  This is permanent!", "Are You Sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            'Now let's decide if we need to transfer the balance to another envelope
            If String.IsNullOrEmpty(envToDel.getFieldAsString("balance")) OrElse Decimal.Parse(envToDel.getFieldAsString("balance")) = 0 Then
                'No balance so just delete
                If Not m_DAO.DeleteEnvelope(envToDel.getFieldAsInt("ident")) Then
                    MessageBox.Show("Unable to delete folder!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                'We have a balance so handle
                frmChooseTransfer.DAO = m_DAO
                frmChooseTransfer.EnvToDelete = envToDel
                frmChooseTransfer.CurrentEnvelopes = m_lEnv
                frmChooseTransfer.Init()
                frmChooseTransfer.ShowDialog()
                ' CANCEL returns without reloading; GOOD moves the funds; any other response skips
                ' both and falls through to LoadEnvelopes.
                If frmChooseTransfer.Response = "CANCEL" Then
                    Exit Sub
                ElseIf frmChooseTransfer.Response = "GOOD" Then
                    'So transfer to another folder
                    Dim recTo As DataAccessObject.Record
                    recTo = frmChooseTransfer.ToTransfer
                    'Put together the transactions
                    If TransferFolderToFolder(envToDel, recTo) Then
                        If Not m_DAO.DeleteEnvelope(envToDel.getFieldAsInt("ident")) Then
                            MessageBox.Show("Unable to delete envelope!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        MessageBox.Show("Unable to transfer funds!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If

            ' Reloads the envelope list on every path that gets this far, whether the delete
            ' succeeded or not.
            LoadEnvelopes()

        Catch ex As Exception
            ' Any exception, such as a balance that Decimal.Parse cannot read, ends up here and is
            ' logged and reported.
            logger.Error("Exception in DeleteEnvelope: " + ex.Message)
            MessageBox.Show("Unable to delete envelope!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds two rows for the whole source balance, both carrying the source envelope's account
    ''' and status X: an outgoing row on the source envelope and an incoming row on the target. For
    ''' a balance of 25.50, the source gets -25.50 and the target gets 25.50.
    ''' </summary>
    Private Function TransferFolderToFolder(ByVal roFrom As DataAccessObject.Record, ByVal roTo As DataAccessObject.Record)
        Dim sTrns As String     'The transaction string
        Dim sTrnsIn As String   'The in transaction string

        sTrns = "Transfer to " & roTo.getFieldAsString("sName") & " via folder delete"
        ' Descriptions are cut to their first 100 characters, so a very long envelope name is
        ' truncated inside the text.
        If sTrns.Length > 100 Then
            sTrns = sTrns.Substring(0, 100)
        End If

        sTrnsIn = "Transfer from " & roFrom.getFieldAsString("sName") & " via folder delete"
        If sTrnsIn.Length > 100 Then
            sTrnsIn = sTrnsIn.Substring(0, 100)
        End If

        ' Both rows go in one database transaction: unless both are stored, neither is.
        Dim oTrans As Object = m_DAO.startTransaction()
        ' AndAlso stops at the first failure, so a failed first insert skips both the second
        ' insert and the commit and goes to rollback; dates use today's yyyyMMdd, the format
        ' FormatDate reads.
        If Not (m_DAO.InsertTransaction(0, Format(Now, "yyyyMMdd"), roTo.getFieldAsString("sName"), sTrns, roFrom.getFieldAsInt("ident"), CStr(-Decimal.Parse(roFrom.getFieldAsString("balance"))), roFrom.getFieldAsInt("iAccountIdent"), "X", "", oTrans) _
            AndAlso m_DAO.InsertTransaction(0, Format(Now, "yyyyMMdd"), "", sTrnsIn, roTo.getFieldAsInt("ident"), roFrom.getFieldAsString("balance"), roFrom.getFieldAsInt("iAccountIdent"), "X", "", oTrans) _
            AndAlso m_DAO.commitTransaction(oTrans)) Then
            m_DAO.rollbackTransaction(oTrans)
            MessageBox.Show("Unable to transfer funds!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    Private Sub DeleteEnvelopeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEnvelopeToolStripMenuItem.Click
        DeleteEnvelope()
    End Sub

    'Let's edit an existing account
    Private Sub EditAccountToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditAccountToolStripMenuItem.Click
        'First we need to determine if we actually have anything to edit
        If lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("You must first select an account!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the first selected account is edited, and its Record comes from the item's Tag.
        Dim lvi As ListViewItem = lvAccounts.SelectedItems(0)
        Dim accountToEdit As DataAccessObject.Record = CType(lvi.Tag, DataAccessObject.Record)
        EditAccount(accountToEdit)

    End Sub

    'Launch a calculator
    Private Sub CalculatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculatorToolStripMenuItem.Click
        'Attempt to launch calc.exe
        Try
            ' A failed process start is caught and reported instead of escaping the handler.
            System.Diagnostics.Process.Start("calc.exe")
        Catch ex As Exception
            MessageBox.Show("Unable to find Calculator!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Handles the actual account deletion process
    Private Sub DeleteAccount()

        'Verify a selection
        Try

            If lvAccounts.SelectedItems.Count < 1 Then
                'Nothing selected, warn.
                MessageBox.Show("You must select an account to delete!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Get the selected listitem and then the tagged dataobject
            Dim lvi As ListViewItem = lvAccounts.SelectedItems(0)
            ' The Tag may be Nothing, and the next check treats that as no selection.
            Dim ro As DataAccessObject.Record = CType(lvi.Tag, DataAccessObject.Record)

            If ro Is Nothing Then
                'Again, nothing selected
                MessageBox.Show("You must select at least one account to delete!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Checks complete - confirm
            If MessageBox.Show("Are you sure you want to delete account: " + ro.getFieldAsString("ShortDesc") + "?  This is permanent!", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If

            'One more before we kick off the deletion
            If Not m_DAO.DeleteAccount(ro.getFieldAsInt("ident")) Then
                MessageBox.Show("Unable to perform account deletion!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Both lists reload after the attempt, even when the delete reported failure.
            LoadAccounts()
            LoadEnvelopes()

        Catch ex As Exception
            logger.Error("Exception in DeleteAccount: " + ex.Message)
            MessageBox.Show("Unable to delete account! Error: 42", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub DeleteAccountToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAccountToolStripMenuItem.Click
        DeleteAccount()
    End Sub

    Private Sub AddEnvelopeToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddEnvelopeToolStripMenuItem1.Click
        AddEnvelope()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        Try
            ' The help file is looked for in the application's base directory; a failed start
            ' shows a message.
            System.Diagnostics.Process.Start(AppDomain.CurrentDomain.BaseDirectory & "\moneyfolders.chm")

        Catch ex As Exception
            MessageBox.Show("Unable to launch help file!", "ERROR", MessageBoxButtons.OK)

        End Try
    End Sub

    'Launch update checker
    Private Sub CheckForUpdatesInternetAccessRequiredToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Click
        ' UpdateCheck's default instance is shown as a modal dialog.
        UpdateCheck.ShowDialog()
    End Sub

    Private Sub DeleteAccountToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAccountToolStripMenuItem1.Click
        DeleteAccount()
    End Sub

#End Region


End Class
