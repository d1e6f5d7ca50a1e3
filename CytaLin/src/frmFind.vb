''' <summary>
''' Lets the user search the transaction ledger by account, envelope, amount, check number, payee
''' and memo, then review or delete matching rows. Both combo boxes are filled from DataAccess, and
''' each Hashtable maps the displayed name back to its ident for the query. BuildQuery turns the
''' filled fields into one SQL string, and PopulateResults runs it and binds the grid. The query is
''' kept so that a delete can run it again. DAO must be set before LoadAccounts or any search.
''' bDeleted tells the caller whether a transaction was removed.
''' </summary>
Public Class frmFind

    Private m_oDAO As DataAccess = Nothing
    ''' <summary>
    ''' Maps each envelope name shown in cmbEnvelope to its ident, for the account picked last.
    ''' </summary>
    Private m_htCurrentEnvelopes As Hashtable
    Private m_htCurrentAcct As Hashtable
    Private m_bsSearchResultsBinding As BindingSource
    Private m_bDeleted As Boolean = False
    ''' <summary>
    ''' The full SQL of the last search, not only its WHERE part, so cmdDelete_Click can refresh
    ''' with the same results.
    ''' </summary>
    Private m_sLastSearch As String = ""

    Public Property bDeleted As Boolean
        Get
            Return m_bDeleted
        End Get
        Set(ByVal value As Boolean)
            m_bDeleted = value
        End Set
    End Property

    Public Property DAO() As DataAccess
        Get
            Return m_oDAO
        End Get
        Set(ByVal value As DataAccess)
            m_oDAO = value
        End Set
    End Property

    Public Sub LoadEnvelopes(ByVal iAccount As Integer)
        ' Clearing first keeps the combo box and the Hashtable in step. Hashtable.Add throws on a
        ' duplicate key, so two envelopes with the same sName fail the load.
        cmbEnvelope.Items.Clear()
        m_htCurrentEnvelopes = New Hashtable

        Dim lstEnvelopes As List(Of DataAccessObject.Record) = m_oDAO.GetEnvelopes(iAccount)
        Dim oEnvRec As DataAccessObject.Record
        For Each oEnvRec In lstEnvelopes
            cmbEnvelope.Items.Add(oEnvRec.getFieldAsString("sName"))
            m_htCurrentEnvelopes.Add(oEnvRec.getFieldAsString("sName"), oEnvRec.getFieldAsInt("ident"))
        Next
    End Sub

    Public Sub LoadAccounts()
        ' Account ShortDesc values are used as Hashtable keys, so they must be unique, just as
        ' envelope names are.
        Dim lst As List(Of DataAccessObject.Record) = m_oDAO.GetAccounts()
        m_htCurrentAcct = New Hashtable
        cmbAccount.Items.Clear()

        Dim oRec As DataAccessObject.Record
        For Each oRec In lst
            cmbAccount.Items.Add(oRec.getFieldAsString("ShortDesc"))
            m_htCurrentAcct.Add(oRec.getFieldAsString("ShortDesc"), oRec.getFieldAsInt("ident"))
        Next
    End Sub

    Private Sub cmbAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccount.SelectedIndexChanged
        Dim sAcct As String = cmbAccount.SelectedItem
        ' Envelopes depend on the account, so choosing an account reloads the envelope list from
        ' that account's ident.
        LoadEnvelopes(CInt(m_htCurrentAcct(sAcct)))
    End Sub

    Private Sub cmdClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearFields.Click
        clear()
    End Sub

    Private Sub clear()
        ' The envelope list is left empty until an account is chosen again, because LoadAccounts
        ' refills only accounts.
        cmbEnvelope.Items.Clear()
        cmbAccount.Items.Clear()
        txtAmount.Text = ""
        txtCheckNo.Text = ""
        txtMemo.Text = ""
        txtPayTo.Text = ""
        LoadAccounts()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        clear()
        ' Closing a dialog only hides it, so the same instance keeps its DAO and bDeleted flag for
        ' the next use.
        Me.Close()
    End Sub

    Private Sub PopulateResults(ByVal sSql As String)
        ' A new BindingSource is made on each search, so nothing from the previous result set
        ' stays bound.
        m_bsSearchResultsBinding = New BindingSource()
        m_bsSearchResultsBinding.DataSource = m_oDAO.DoSearch(sSql)
        dgvSearchResults.DataSource = Me.m_bsSearchResultsBinding

        ' These columns are hidden but kept, because cmdDelete_Click reads ident from the selected
        ' row.
        dgvSearchResults.Columns("ident").Visible = False
        dgvSearchResults.Columns("Envelope").Visible = False
        dgvSearchResults.Columns("Account").Visible = False
        dgvSearchResults.Columns("TransfRec").Visible = False
        dgvSearchResults.Columns("CheckNum").HeaderText = "Chk #"
        dgvSearchResults.Columns("PayTo").HeaderText = "To"
        dgvSearchResults.Columns("EnvName").HeaderText = "Envelope"
        dgvSearchResults.Columns("AccountName").HeaderText = "Account"

        dgvSearchResults.MultiSelect = False
        dgvSearchResults.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvSearchResults.ReadOnly = True

        ' Results are ordered by Date, so this selects the last and newest row.
        m_bsSearchResultsBinding.Position = dgvSearchResults.RowCount - 1
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        Dim sSqlWhere As String = BuildQuery()
        m_sLastSearch = sSqlWhere
        PopulateResults(sSqlWhere)

    End Sub

    Private Function BuildQuery() As String
        ' The joins add AccountName and EnvName for display. The WHERE keyword is appended now and
        ' cut off again later if no criteria follow.
        Dim sSql As String = "SELECT [Transaction].*, Accounts.ShortDesc AS AccountName, Envelopes.sName AS EnvName FROM [Transaction]"
        sSql = sSql & "LEFT OUTER JOIN Accounts ON [Transaction].Account = Accounts.ident LEFT OUTER JOIN Envelopes ON [Transaction].Envelope = Envelopes.ident WHERE "
        Dim bContinue As Boolean = False
        Dim bNeedOperator As Boolean = False

        ' Each filled field adds one clause, and bContinue puts "AND " before every clause except
        ' the first.
        If cmbAccount.SelectedIndex > -1 Then
            sSql += "Account=" & m_htCurrentAcct(cmbAccount.SelectedItem.ToString) & " "
            bContinue = True
            bNeedOperator = True
        End If
        If cmbEnvelope.SelectedIndex > -1 Then
            If bContinue Then
                sSql = sSql & "AND "
            End If
            sSql += "Envelope=" & m_htCurrentEnvelopes(cmbEnvelope.SelectedItem.ToString) & " "
            bContinue = True
            bNeedOperator = True
        End If
        If Not String.IsNullOrEmpty(txtAmount.Text) Then
            ' "$1,250.00" becomes "1250.00" and then "(Amount = 1250.00 OR Amount = -1250.00)".
            ' Math.Abs makes a search for -5 match both deposits and withdrawals of 5. Text that
            ' cannot be parsed becomes the NULL literal, and a comparison with NULL matches no
            ' row.
            Dim sAmount As String = CleanseAmount(txtAmount.Text)
            Dim dAmount As Decimal
            ' InvariantCulture keeps the decimal point as "." in the SQL, whatever the user's
            ' regional settings are.
            If Decimal.TryParse(sAmount, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, dAmount) Then
                sAmount = Math.Abs(dAmount).ToString(Globalization.CultureInfo.InvariantCulture)
            Else
                sAmount = "NULL"
            End If
            If bContinue Then
                sSql = sSql & "AND "
            End If
            sSql = sSql & "(Amount = " & sAmount & " OR Amount = -" & sAmount & ") "
            bContinue = True
            bNeedOperator = True
        End If
        If Not String.IsNullOrEmpty(txtCheckNo.Text) Then
            If bContinue Then
                sSql = sSql & "AND "
            End If
            ' Quotes are doubled so that text such as O'Brien stays inside the SQL string literal.
            sSql += "CheckNum='" & txtCheckNo.Text.Replace("'", "''") & "' "
            bContinue = True
            bNeedOperator = True
        End If
        If Not String.IsNullOrEmpty(txtPayTo.Text) Then
            If bContinue Then
                sSql = sSql & "AND "
            End If
            sSql += "PayTo Like '%" & txtPayTo.Text.Replace("'", "''") & "%' "
            bContinue = True
            bNeedOperator = True
        End If
        If Not String.IsNullOrEmpty(txtMemo.Text) Then
            If bContinue Then
                sSql = sSql & "AND "
            End If
            sSql += "Memo Like '%" & txtMemo.Text.Replace("'", "''") & "%' "
            bContinue = True
            bNeedOperator = True
        End If

        ' With no criteria, the string ends in "WHERE ", which is six characters. Cutting them
        ' leaves a query that returns all transactions.
        If bNeedOperator = False Then
            sSql = sSql.Substring(0, sSql.Length - 6)
        End If

        ' The string already ends in a space at this point, so "Order By" is never joined to the
        ' word before it.
        sSql += "Order By Date"

        Return sSql
    End Function

    Private Function CleanseAmount(ByVal sAmount As String) As String
        Return sAmount.Replace("$", "").Replace(",", "")
    End Function

    Private Sub dgvSearchResults_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvSearchResults.CellFormatting
        ' Columns are found by position, so this relies on the column order of [Transaction].*
        ' from the query. Index 2 is formatted as a date, 6 as an amount and 8 as the Cleared
        ' status code.
        If e.ColumnIndex = 2 Then
            e.FormattingApplied = True
            e.Value = frmMain.FormatDate(CStr(e.Value))
        End If
        If e.ColumnIndex = 6 AndAlso Not e.Value Is Nothing Then
            e.FormattingApplied = True
            ' Negative amounts are shown in red. Decimal.Parse throws if the cell text is not
            ' numeric.
            If Decimal.Parse(CStr(e.Value)) < 0D Then
                e.CellStyle.ForeColor = Color.Red
            Else
                e.CellStyle.ForeColor = Color.Black
            End If
            e.Value = FormatAmount(CStr(e.Value))

        End If
        If e.ColumnIndex = 8 AndAlso Not e.Value Is Nothing Then
            e.FormattingApplied = True
            ' Codes other than these four are shown unchanged.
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
    End Sub

    Private Function FormatAmount(ByVal sAmount As String) As String
        Try
            ' FormatCurrency uses the current culture. If the text cannot be formatted, the result
            ' is an empty string rather than an exception.
            Return FormatCurrency(sAmount)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If dgvSearchResults.SelectedRows.Count < 1 Then
            MessageBox.Show("You must first select an item to delete!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' MultiSelect is False, so SelectedRows(0) is the only selected row.
        Dim oidCell As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("ident")
        Dim oAmount As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("Amount")
        Dim oDt As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("Date")
        Dim oEnv As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("EnvName")
        Dim oPayTo As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("PayTo")
        Dim oCleared As DataGridViewTextBoxCell = dgvSearchResults.SelectedRows(0).Cells("Cleared")

        ' Rows with status X are folder transfers. They are refused here, before the user is asked
        ' to confirm.
        If oCleared.Value = "X" Then
            MessageBox.Show("The selected transaction is an internal transaction (Folder transfer) and cannot be deleted.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim sDisplay As String = "Amount: " & FormatAmount(CStr(oAmount.Value)) & vbCrLf & " Date: " & oDt.Value & vbCrLf & " Envelope: " & oEnv.Value & vbCrLf & " "
        sDisplay += "To: " & oPayTo.Value & vbCrLf

        If MessageBox.Show("Are you sure you want to delete: " & vbCrLf & sDisplay, "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If m_oDAO.DeleteTransaction(CInt(oidCell.Value)) Then
                dgvSearchResults.EndEdit()
                dgvSearchResults.Refresh()
                ' Tells the form that opened this one that the ledger changed, so it can refresh
                ' its own view.
                m_bDeleted = True
                'Search again so user can see update data from the search that was already run
                PopulateResults(m_sLastSearch)
            Else
                ' The grid is left unchanged when DeleteTransaction returns False.
                MessageBox.Show("Unable to delete transaction!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub
End Class
