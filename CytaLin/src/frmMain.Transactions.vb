' Manages the transaction and folder parts of the main form. It enters, deletes and lists
' transactions for the selected account. It also adds folders, transfers between folders by drag
' and drop, reconciles, edits accounts, opens and closes the data file, and launches the deposit
' and search dialogs. Every data change goes through the shared m_DAO, after which the handlers
' rebuild the account and folder lists and reselect the previously selected folder so balances
' stay current. The selected lvAccounts item is the working context: its Tag holds a Record whose
' "ident" field keys most queries, so most handlers first check that an account is selected.
Imports System.IO
Imports log4net
Imports DataAccessObject
Imports System.Data.SqlServerCe
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data access object behind every read and write in these handlers; tsbFind_Click checks it
    ''' for Nothing before opening the search dialog.
    ''' </summary>
    Private m_DAO As DataAccess
    ''' <summary>
    ''' Sits between the transaction query result and dgvTransactions; LoadTransactions replaces it
    ''' with a new instance on every call.
    ''' </summary>
    Private m_bsTransHistoryBinding As BindingSource
    ''' <summary>
    ''' Folder records handed as-is to the budget setup and paycheck deposit dialogs.
    ''' </summary>
    Private m_lEnv As List(Of DataAccessObject.Record)


#Region "Transactions Tab"

    ''' <summary>
    ''' Draws one focus rectangle across the whole current row, replacing the per-cell focus that
    ''' RowPrePaint removes from the paint parts.
    ''' </summary>
    Private Sub dgvTransactions_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        'This code supports drawing the dotted focus rectangle in clients not using the Aero desktop composition.
        Dim rowBounds As Rectangle = New Rectangle(dgvTransactions.RowHeadersWidth, _
                                                    e.RowBounds.Top, _
                                                    dgvTransactions.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - _
                                                    dgvTransactions.HorizontalScrollingOffset + 1, _
                                                    e.RowBounds.Height)

        Using backColorBrush As Brush = If((e.State And DataGridViewElementStates.Selected) = _
            DataGridViewElementStates.Selected, _
            New SolidBrush(e.InheritedRowStyle.SelectionForeColor), _
            New SolidBrush(e.InheritedRowStyle.ForeColor))

            ' Only the row holding the current cell gets the rectangle, even if another row is
            ' painted as selected.
            If dgvTransactions.CurrentCellAddress.Y = e.RowIndex Then
                e.DrawFocus(rowBounds, True)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs before the cells paint, so the gradient laid down here sits under the cell contents of
    ''' a selected row.
    ''' </summary>
    Private Sub dgvTransactions_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs)
        'This code replaces the painting of the selected row with a linear gradient so rows have a different background color than when selected.
        e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus

        Dim rowBounds As Rectangle = New Rectangle(dgvTransactions.RowHeadersWidth, e.RowBounds.Top, _
                                                    dgvTransactions.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - _
                                                    dgvTransactions.HorizontalScrollingOffset + 1, _
                                                    e.RowBounds.Height)

        ' Only selected rows get the horizontal gradient, from the grid's selection back color to
        ' the row's fore color. Unselected rows keep their default background.
        If (e.State And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected Then
            Using gradientBrush As Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rowBounds, dgvTransactions.DefaultCellStyle.SelectionBackColor, e.InheritedRowStyle.ForeColor, Drawing2D.LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(gradientBrush, rowBounds)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: required fields first, which may also prefix a debit sign onto the
    ''' amount, then that folders exist, then that an account is selected. Any failure leaves the
    ''' typed values in place.
    ''' </summary>
    Private Sub cmdAddTransaction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddTransaction.Click
        If FieldsAreFilledIn() = False Then
            Exit Sub
        End If

        If cbEnvelopes.Items.Count < 1 Then
            MessageBox.Show("You must define a folder before entering transactions!", "ERROR", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If lvAccounts.Items.Count < 1 OrElse lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("You must first define and select an account!", "ERROR", _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The date goes in as an eight-digit year-month-day string. The folder ident is looked up
        ' in m_htEnv by the text of the combo's selected item. Status "N" is the code that
        ' CellFormatting shows as blank.
        If m_DAO.InsertTransaction(CInt(txtChkNo.Text), Format(dtpTransDate.Value, "yyyyMMdd"), txtPayTo.Text, _
                                    txtMemo.Text, CInt(m_htEnv(cbEnvelopes.Items(cbEnvelopes.SelectedIndex).ToString)), _
                                    CleanseAmount(txtAmount.Text), GetSelectedAccount, "N", "") Then
            'commit changes
            dgvTransactions.EndEdit()
            ' Refreshing both grids before the reload lets the views pick up the committed edit
            ' state.
            dgvTransactions.Refresh()
            dgvEnvHistory.EndEdit()
            dgvEnvHistory.Refresh()


            'reload envelopes with env balances
            Dim iItem As Integer = 0
            ' The folder position is remembered before LoadEnvelopes rebuilds the list; with
            ' nothing selected it falls back to the first folder.
            If lvEnvelopes.SelectedItems.Count > 0 Then
                iItem = lvEnvelopes.SelectedIndices.Item(0)
            End If
            LoadAccounts()
            LoadEnvelopes()

            ' Reselecting the same position and calling ClickEnvelope reloads that folder's
            ' history, and the tab switch below puts the new entry in view.
            lvEnvelopes.Items(iItem).Selected = True
            Dim lviItem As ListViewItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))

            ClickEnvelope(lviItem)

            tcBottom.SelectedTab = tpEnvHistory

            ' Fields are cleared only on success, so a failed insert keeps the input for another
            ' try.
            ClearTransactionFields()
        Else
            MessageBox.Show("Error recording transaction! ", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Accounts are reloaded before folders, the same order every other refresh in this file uses.
    ''' </summary>
    Private Sub ReloadEverything()
        LoadAccounts()
        LoadEnvelopes()
    End Sub

    Private Sub ClearTransactionFields()
        ' The check number resets to "0", the same default FieldsAreFilledIn gives a blank one, so
        ' CInt in the insert gets a number.
        txtChkNo.Text = "0"
        txtAmount.Text = ""
        txtMemo.Text = ""
        txtPayTo.Text = ""
    End Sub

    ''' <summary>
    ''' Strips only the dollar sign and thousands separators, so "-$1,234.50" becomes "-1234.50";
    ''' any other symbol is passed through unchanged.
    ''' </summary>
    Private Function CleanseAmount(ByVal sAmount As String) As String
        Return sAmount.Replace("$", "").Replace(",", "")
    End Function

    ''' <summary>
    ''' Reads the first selected account item, so callers must have checked that an account is
    ''' selected; with none selected, the index throws.
    ''' </summary>
    Private Function GetSelectedAccount() As Integer
        Dim oAcct As DataAccessObject.Record = lvAccounts.SelectedItems(0).Tag

        Return oAcct.getFieldAsInt("ident")
    End Function

    ''' <summary>
    ''' Marks each missing required field yellow and resets filled ones to white, so earlier
    ''' highlights clear on the next try. Focus goes to the first missing field only.
    ''' </summary>
    Private Function FieldsAreFilledIn() As Boolean
        Dim bReturnValue As Boolean = True
        ' A blank check number is not an error; it is quietly set to "0".
        If String.IsNullOrEmpty(txtChkNo.Text) Then txtChkNo.Text = "0"

        If String.IsNullOrEmpty(txtPayTo.Text) Then
            txtPayTo.Focus()
            txtPayTo.BackColor = Color.Yellow
            bReturnValue = False
        Else
            txtPayTo.BackColor = Color.White
        End If

        If String.IsNullOrEmpty(txtAmount.Text) Then
            ' bReturnValue is still True here only if the pay-to field passed, so focus stays on
            ' the first missing field.
            If bReturnValue = True Then 'only set focus once
                txtAmount.Focus()
            End If
            txtAmount.BackColor = Color.Yellow
            bReturnValue = False
        Else
            txtAmount.BackColor = Color.White
        End If

        ' A missing folder is reported in the balance label rather than by highlighting the combo.
        If cbEnvelopes.SelectedIndex = -1 Then
            lblBalance.Text = "SELECT FOLDER"
            bReturnValue = False
        End If

        ' The sign is applied by rewriting the text box itself, so a debit of "$12.50" becomes
        ' "-$12.50" and CleanseAmount later passes "-12.50" to the insert. A refused entry keeps
        ' the text as typed, so the retry is signed once.
        If bReturnValue AndAlso cmbType.Text = "DEBIT" Then
            txtAmount.Text = "-" & txtAmount.Text
        End If

        Return bReturnValue
    End Function

    ''' <summary>
    ''' Reformats whatever was typed as currency when the box loses focus; text that cannot be
    ''' formatted becomes empty, which FieldsAreFilledIn then flags as missing.
    ''' </summary>
    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.LostFocus
        txtAmount.Text = FormatAmount(txtAmount.Text)
    End Sub

    ''' <summary>
    ''' FormatCurrency uses the current culture; under en-US "1234.5" becomes "$1,234.50". Any
    ''' exception gives an empty string instead of an error.
    ''' </summary>
    Private Function FormatAmount(ByVal sAmount As String) As String
        Dim sReturnValue As String
        Try
            sReturnValue = FormatCurrency(sAmount)
        Catch ex As Exception
            'string could not be formatted for some reason
            sReturnValue = ""
        End Try
        Return sReturnValue
    End Function

#End Region

#Region "Form Loading"

    ''' <summary>
    ''' Every account icon is reset to image 0, then only the selected item gets image 1. The event
    ''' also fires when the selection is cleared; SelectedIndices(0) then throws and the empty Catch
    ''' ends the handler with nothing reloaded.
    ''' </summary>
    Private Sub lvAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAccounts.SelectedIndexChanged
        Try
            Dim lviItem As ListViewItem
            For Each lviItem In lvAccounts.Items
                lviItem.ImageIndex = 0
            Next
            lviItem = lvAccounts.Items(lvAccounts.SelectedIndices(0))
            lviItem.ImageIndex = 1
            ' Sub-item 1 of an account item holds its balance, reformatted here as currency.
            lblAcctBalance.Text = "Balance: " & FormatAmount(lviItem.SubItems(1).Text)

            ' Folders load before the transaction grid, then the transactions tab is brought
            ' forward.
            LoadEnvelopes()
            LoadTransactions()

            tcBottom.SelectedTab = tpTransactions
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebinds dgvTransactions to the selected account's transactions through a fresh
    ''' BindingSource, then renames and hides columns by name. The column names "ident", "CheckNum"
    ''' and "PayTo" must match the query result.
    ''' </summary>
    Private Function LoadTransactions() As Boolean
        Try
            Dim lviItem As ListViewItem = lvAccounts.Items(lvAccounts.SelectedIndices(0))
            Dim oAcct As DataAccessObject.Record = lviItem.Tag

            m_bsTransHistoryBinding = New BindingSource
            m_bsTransHistoryBinding.DataSource = m_DAO.GetTransactionsForAcct(oAcct.getFieldAsInt("ident"))
            dgvTransactions.DataSource = m_bsTransHistoryBinding

            dgvTransactions.Columns("ident").Visible = False
            dgvTransactions.Columns("CheckNum").HeaderText = "Chk #"
            dgvTransactions.Columns("PayTo").HeaderText = "To"
            dgvTransactions.MultiSelect = False
            dgvTransactions.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvTransactions.ReadOnly = True
            ' Moving the position to the last row makes the bottom row current.
            m_bsTransHistoryBinding.Position = dgvTransactions.RowCount - 1

            ' Balances are computed only after binding, because DoTransactionBalance reads the
            ' grid rows, not the data source.
            DoTransactionBalance()

        Catch ex As Exception
            ' Any failure here, including having no account selected, ends in this message rather
            ' than propagating.
            MessageBox.Show("Unable to load transactions for selected account! " & ex.Message, "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes a running total into the Balance column in the grid's row order. Amounts of 100, -30
    ''' and -20 give $100.00, $70.00 and $50.00. The grid must have both "Amount" and "Balance"
    ''' columns.
    ''' </summary>
    Private Sub DoTransactionBalance()
        Dim dBalance As New Decimal(0)

        For Each row As DataGridViewRow In dgvTransactions.Rows
            dBalance += row.Cells("Amount").Value
            row.Cells("Balance").Value = FormatAmount("" & dBalance)
        Next

    End Sub

    Private Sub AddToDGV(ByVal roRec As DataAccessObject.Record)
        Dim oNewRow As New DataGridViewRow
    End Sub

    Private Sub tsbAddEnvelope_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAddEnvelope.Click
        AddEnvelope()
    End Sub

    Private Sub AddEnvelopeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddEnvelopeToolStripMenuItem.Click
        AddEnvelope()
    End Sub

    ''' <summary>
    ''' Lists the account's existing folders and its name in the add dialog; Cancel returns with
    ''' nothing changed.
    ''' </summary>
    Private Sub AddEnvelope()
        Try
            ' With no account selected this index throws, which leads to the Catch below and its
            ' message.
            Dim oLVItem As ListViewItem = lvAccounts.Items(lvAccounts.SelectedIndices(0))
            Dim oAcct As DataAccessObject.Record = oLVItem.Tag
            Dim frmAdd As New dlgAddEnvelope
            Dim alEnv As List(Of DataAccessObject.Record) = m_DAO.GetEnvelopes(oAcct.getFieldAsInt("ident"))
            frmAdd.alEnvelopes = alEnv
            frmAdd.sAccountName = oAcct.getFieldAsString("ShortDesc")
            If frmAdd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Only the list of folders is rebuilt on success; the transaction grid is left as it
            ' was.
            If m_DAO.AddEnvelope(frmAdd.sNewEnvelopeName, oAcct.getFieldAsInt("ident")) Then
                LoadEnvelopes()
            Else
                MessageBox.Show("Unable to add envelope!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' The Catch treats any exception as a selection problem and picks the message by
            ' whether any accounts exist at all.
            If lvAccounts.Items.Count > 0 Then
                MessageBox.Show("You must select an account before selecting a folder!", "ERROR", _
                 MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("You must first create an account before you can define the folders!", "ERROR", _
                  MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Serves both the menu item and the delete button. It reads the selected row's cells by column
    ''' name to build the confirmation text, so those names must exist in the grid.
    ''' </summary>
    Private Sub DeleteTransactionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteTransactionToolStripMenuItem.Click, cmdDeleteTransaction.Click
        If dgvTransactions.SelectedRows.Count < 1 Then
            MessageBox.Show("Please select a transaction to delete!", "ERROR", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'show dialog asking if they are sure
        Dim oIdent As DataGridViewTextBoxCell = dgvTransactions.SelectedRows(0).Cells("ident")

        Dim oAmt As DataGridViewTextBoxCell = dgvTransactions.SelectedRows(0).Cells("Amount")
        Dim oDate As DataGridViewTextBoxCell = dgvTransactions.SelectedRows(0).Cells("Date")
        Dim oEnv As DataGridViewTextBoxCell = dgvTransactions.SelectedRows(0).Cells("Envelope")
        Dim oPayTo As DataGridViewTextBoxCell = dgvTransactions.SelectedRows(0).Cells("PayTo")

        Dim sTrans As String = "Amount: " & oAmt.Value & ControlChars.NewLine & _
                               " Date: " & FormatDate(oDate.Value) & ControlChars.NewLine & _
                               " Envelope: " & oEnv.Value & ControlChars.NewLine & _
                               " "
        sTrans += "To: " & oPayTo.Value & ControlChars.NewLine

        If MessageBox.Show("Are you sure you want to delete: " & ControlChars.NewLine & sTrans, _
                           "Are you sure?", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The hidden "ident" cell identifies the row to delete; nothing changes unless the
            ' user answers Yes.
            If m_DAO.DeleteTransaction(oIdent.Value) Then
                'commit changes
                dgvTransactions.EndEdit()
                dgvTransactions.Refresh()
                dgvEnvHistory.EndEdit()
                dgvEnvHistory.Refresh()

                ' As after an insert, the folder position is saved before the lists are rebuilt so
                ' the same folder can be reselected.
                Dim iItem As Integer = 0
                If lvEnvelopes.SelectedItems.Count > 0 Then
                    iItem = lvEnvelopes.SelectedIndices.Item(0)
                End If

                LoadAccounts()
                LoadEnvelopes()

                ' An account with no folders has none to reselect.
                If lvEnvelopes.Items.Count > 0 Then
                    lvEnvelopes.Items(iItem).Selected = True
                    Dim lviItem As ListViewItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))

                    ClickEnvelope(lviItem)
                End If
            Else
                MessageBox.Show("Unable to delete transaction!", "ERROR", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Dropping one folder onto another opens the transfer dialog, moving from the dragged folder
    ''' to the one under the cursor.
    ''' </summary>
    Private Sub lvEnvelopes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvEnvelopes.DragDrop
        Try
            ' Only a folder dragged from this list starts a transfer; an account drags an Integer.
            If Not e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False) Then Exit Sub
            ' The dragged folder's index is kept so it can be reselected after a refresh.
            Dim iMoveEnvIdx As Integer = lvEnvelopes.SelectedIndices(0)

            If lvEnvelopes.SelectedItems.Count = 0 Then Exit Sub
            Dim dropIdx As Integer
            ' Point where the drag and drop happened
            Dim p As Point = lvEnvelopes.PointToClient(New Point(e.X, e.Y))
            ' Get the item at this location
            Dim droppedItem As ListViewItem = lvEnvelopes.GetItemAt(p.X, p.Y)

            ' Dropping onto empty space in the list does nothing.
            If droppedItem Is Nothing Then
                Exit Sub
            End If
            ' get the index
            dropIdx = droppedItem.Index

            ' build the array of dragged items
            Dim dragItems(lvEnvelopes.SelectedItems.Count) As ListViewItem
            For i As Integer = 0 To lvEnvelopes.SelectedItems.Count - 1
                dragItems(i) = lvEnvelopes.SelectedItems(i)
            Next

            ' Each selected folder gets its own transfer dialog, all aimed at the same drop
            ' target.
            For i As Integer = 0 To lvEnvelopes.SelectedItems.Count - 1
                ' get the next item
                Dim ilvItem As ListViewItem

                ilvItem = dragItems(i)

                ' Do not move if dropping on itself
                Dim itemIdx As Integer = dropIdx
                ' Dropping a folder on itself ends the whole handler, not just this iteration.
                If (itemIdx = ilvItem.Index) Then
                    Exit Sub
                End If

                If (ilvItem.Index < itemIdx) Then
                    itemIdx = itemIdx + 1
                Else
                    itemIdx = dropIdx + i
                End If

                Dim oFromEnv As DataAccessObject.Record = ilvItem.Tag
                Dim oToEnv As DataAccessObject.Record = droppedItem.Tag

                ' The dialog is the default instance, so each of these properties is set afresh
                ' before each showing. The account comes from the target folder's "iAccountIdent"
                ' field.
                With frmTransferFolder
                    .DAO = m_DAO
                    .ToRecord = oToEnv
                    .FromRecord = oFromEnv
                    .Account = oToEnv.getFieldAsInt("iAccountIdent")
                    .showTransfer()


                    ' The dialog sets NeedRefresh when a transfer happened; the lists are then
                    ' rebuilt and the dragged folder is clicked and reselected.
                    If .NeedRefresh Then
                        ReloadEverything()
                        ClickEnvelope(ilvItem)
                        lvEnvelopes.Items(iMoveEnvIdx).Selected = True
                    End If
                End With
            Next
        Catch ex As Exception
            ' Any exception in the drop, including an empty selection, is shown as a plain
            ' message.
            MessageBox.Show("Exception " & ex.Message)
        End Try
    End Sub

    Private Sub lvEnvelopes_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvEnvelopes.DragEnter
        ' Every drag entering the folder list is accepted as a move; the type of the dragged data
        ' is checked only on drop.
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Drags the ListViewItem object itself, the type that both drop handlers test for.
    ''' </summary>
    Private Sub lvEnvelopes_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvEnvelopes.ItemDrag
        Dim lviItem As ListViewItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))
        DoDragDrop(lviItem, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' An account drag carries only its Integer index, so the folder list's drop handler ignores
    ''' it.
    ''' </summary>
    Private Sub lvAccounts_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvAccounts.ItemDrag
        Dim iItem As Integer = lvAccounts.SelectedIndices(0)
        DoDragDrop(iItem, DragDropEffects.Move)
    End Sub

    Private Sub lvAccounts_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvAccounts.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Reacts only to a folder item dropped onto the accounts list, and just names it; no data
    ''' changes.
    ''' </summary>
    Private Sub lvAccounts_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvAccounts.DragDrop
        Dim currentItem As ListViewItem

        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False) Then
            currentItem = e.Data.GetData("System.Windows.Forms.ListViewItem")

            MessageBox.Show("Dropping: " & currentItem.Text)
        End If

    End Sub

    Private Sub lvAccounts_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvAccounts.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Serves both the toolbar button and the reconcile menu item.
    ''' </summary>
    Private Sub tsbBalance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbBalance.Click, ReconcileToolStripMenuItem1.Click
        'reconcile
        If lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("No account selected!", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'find and load the current balance
        With frmReconcile
            .AccountRecord = lvAccounts.SelectedItems(0).Tag()
            .DAO = m_DAO

            ' An account with no transactions has a blank current balance, and reconciling is
            ' refused.
            If String.IsNullOrEmpty(.AccountRecord.getFieldAsString("CurrentBalance")) Then
                MessageBox.Show("No current account balance! You cannot reconcile until at least one transaction is present!", "ERROR", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The balance string is parsed under the current culture before the reconcile window
            ' opens.
            .AccountBalance = Decimal.Parse(.AccountRecord.getFieldAsString("CurrentBalance"))
            .ShowReconcileWindow()
        End With

    End Sub

    Private Sub tsbEditAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEditAccount.Click
        If lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("You must first select an account!", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim oAcctLVItem As ListViewItem = lvAccounts.SelectedItems(0)
        Dim oAcct As DataAccessObject.Record = oAcctLVItem.Tag
        EditAccount(oAcct)
    End Sub

    ''' <summary>
    ''' The dialog gets the DAO at construction; the account data loads before the current account
    ''' list. On OK, the values read back from the dialog update the account, and the list reloads
    ''' so the change shows.
    ''' </summary>
    Public Sub EditAccount(ByVal roAcct As DataAccessObject.Record)
        Dim oDlg As New dlgAddAccount(m_DAO)
        oDlg.AccountRecord = roAcct
        oDlg.EditMode = True
        oDlg.LoadAccountData()

        oDlg.LoadCurrentAccounts()

        If oDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If m_DAO.UpdateAccount(roAcct.getFieldAsInt("ident"), oDlg.sShortDesc, oDlg.iType, oDlg.sURL, oDlg.sUsername, _
                                   oDlg.sPassword) Then
                LoadAccounts()
            Else
                MessageBox.Show("Unable to update account information!", "ERROR", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Failure is reported both in a message box and in the status bar; a cancel only
                ' reaches the status bar.
                Status("Unable to update account!")
            End If
        Else
            Status("Account update cancelled!")
        End If

    End Sub

    ''' <summary>
    ''' Closes the file, empties both lists and grids, then at once asks for another file. If none
    ''' is chosen, the menus are left with Open enabled and Close disabled.
    ''' </summary>
    Private Sub CloseFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseFileToolStripMenuItem.Click
        m_DAO.CloseFile()
        lvAccounts.Clear()
        lvEnvelopes.Clear()
        dgvEnvHistory.DataSource = Nothing
        dgvTransactions.DataSource = Nothing

        tsslDataSource.Text = "No currently opened file."
        CloseFileToolStripMenuItem.Enabled = False
        OpenFileToolStripMenuItem.Enabled = True

        frmChooseFile.ShowDialog()
        If String.IsNullOrEmpty(frmChooseFile.SelectedFile) Then
            Exit Sub
        End If

        ' The chosen path is prefixed with "DataSource=" to form the connection string, which
        ' OpenFile receives.
        Dim sConnString As String = "DataSource=" & frmChooseFile.SelectedFile
        OpenFile(sConnString)

        ' Initial loading happens only after the new file is open.
        LoadInitialInfo()

        CloseFileToolStripMenuItem.Enabled = True
        OpenFileToolStripMenuItem.Enabled = False
    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        ' Same open sequence as after a close; choosing no file leaves the menus unchanged.
        frmChooseFile.ShowDialog()
        If String.IsNullOrEmpty(frmChooseFile.SelectedFile) Then
            Exit Sub
        End If
        Dim source As String = "DataSource=" & frmChooseFile.SelectedFile

        OpenFile(source)

        LoadInitialInfo()

        OpenFileToolStripMenuItem.Enabled = False
        CloseFileToolStripMenuItem.Enabled = True
    End Sub

    Private Sub AddAccountToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddAccountToolStripMenuItem1.Click
        AddAccount()
    End Sub

#End Region

#Region "Wizard"

    ''' <summary>
    ''' Hands the budget setup dialog the shared folder list, the folder name table, the DAO and the
    ''' selected account. Unlike the paycheck deposit, nothing is reloaded after it closes.
    ''' </summary>
    Private Sub DepositWizardClick()
        If lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("No account selected!", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim oLVItem As ListViewItem = lvAccounts.Items(lvAccounts.SelectedIndices(0))
        Dim oAcct As DataAccessObject.Record = oLVItem.Tag
        With frmBudgetSetup
            .Envelopes = m_lEnv
            .AccountName = oAcct.getFieldAsString("ShortDesc")
            .htEnvelopeNames = m_htEnv
            .DAO = m_DAO
            .Account = GetSelectedAccount()
            .ShowDialog()
        End With
    End Sub

    Private Sub tslbDepositWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tslbDepositWizard.Click
        DepositWizardClick()
    End Sub

    ''' <summary>
    ''' Passes the account's balance as its raw string, along with its ident and name, and the
    ''' shared folder data. The lists are reloaded after the dialog closes whatever its result.
    ''' </summary>
    Private Sub DepositPaycheckClick()
        If lvAccounts.SelectedItems.Count < 1 Then
            MessageBox.Show("No account selected!", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmDepositPay
            .DAO = m_DAO
            Dim oLVItem As ListViewItem = lvAccounts.Items(lvAccounts.SelectedIndices(0))
            Dim oAcct As DataAccessObject.Record = oLVItem.Tag
            .AccountBalance = oAcct.getFieldAsString("CurrentBalance")
            .AccountIdent = oAcct.getFieldAsInt("ident")
            .AccountName = oAcct.getFieldAsString("ShortDesc")
            .Envelopes = m_lEnv
            .htEnvelopeNames = m_htEnv


            .ShowDialog()

            ' The folder position is saved before the reload, as in the insert and delete
            ' handlers.
            Dim iItem As Integer = 0
            If lvEnvelopes.SelectedItems.Count > 0 Then
                iItem = lvEnvelopes.SelectedIndices.Item(0)
            End If
            LoadAccounts()
            LoadEnvelopes()

            ' An account with no folders has none to reselect.
            If lvEnvelopes.Items.Count > 0 Then
                lvEnvelopes.Items(iItem).Selected = True
                Dim lviItem As ListViewItem = lvEnvelopes.Items(lvEnvelopes.SelectedIndices(0))
                ClickEnvelope(lviItem)
            End If

            ' Ends on the folder history tab so the deposit's effect on the reselected folder is
            ' visible.
            tcBottom.SelectedTab = tpEnvHistory

        End With
    End Sub

    Private Sub tsbDepositPaycheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDepositPaycheck.Click
        DepositPaycheckClick()
    End Sub

    Private Sub tsbFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFind.Click
        ' Nothing is set in m_DAO until a file has been opened, so searching is refused before
        ' then.
        If m_DAO Is Nothing Then
            MessageBox.Show("Please open a data file before searching!", "ERROR", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        FindClick()
    End Sub
    ''' <summary>
    ''' The search dialog is the default instance and keeps bDeleted between showings. The flag is
    ''' reset after the reload so a later search that deletes nothing does not reload again.
    ''' </summary>
    Private Sub FindClick()
        With frmFind
            .DAO = m_DAO
            .LoadAccounts()
            .ShowDialog()
            If .bDeleted Then
                LoadAccounts()
                LoadEnvelopes()
                .bDeleted = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Columns are picked by position, not name, so these indexes depend on the column order
    ''' returned by GetTransactionsForAcct: 2 is the date, 6 the amount and 7 the status code.
    ''' </summary>
    Private Sub dgvTransactions_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTransactions.CellFormatting
        ' Negative amounts show in red and others in black, then the value is reformatted as
        ' currency. FormattingApplied tells the grid to use the value as given.
        If e.ColumnIndex = 6 Then
            e.FormattingApplied = True
            If Decimal.Parse(e.Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
            Else
                e.CellStyle.ForeColor = Color.Black
            End If
            e.Value = FormatAmount(e.Value)
        End If
        ' Status codes become words, "N" becomes a single space, and any other code is shown as
        ' stored.
        If e.ColumnIndex = 7 Then
            e.FormattingApplied = True
            If e.Value = "R" Then
                e.Value = "Reconciled"
            ElseIf e.Value = "C" Then
                e.Value = "Cleared"
            ElseIf e.Value = "N" Then
                e.Value = " "
            ElseIf e.Value = "X" Then
                e.Value = "Internal"
            End If
        End If
        If e.ColumnIndex = 2 Then
            e.FormattingApplied = True
            ' FormattingApplied is set before FormatDate so the grid shows the returned text
            ' without further conversion.
            e.Value = FormatDate(e.Value)
        End If
    End Sub

#End Region

End Class
