' Reconciles one account against a bank statement in a dialog that also shows the account's web
' page. ShowReconcileWindow fills two checkbox lists, one of payments and one of deposits, from
' the unbalanced transactions that DataAccess returns. It sums the unticked items as uncleared
' totals and shows how far the account balance is from the statement balance after those totals
' are allowed for. The difference decides the label of cmdBalance, and clicking it writes a
' clearing status back for every listed transaction. DAO, AccountRecord and AccountBalance should
' be set before ShowReconcileWindow is called, because loading and the difference read them.
Imports DataAccessObject

Public Class frmReconcile
    ''' <summary>
    ''' Account being reconciled; its "ident" field picks the transactions and its "Url" field is
    ''' the browser's home page.
    ''' </summary>
    Private m_roAccount As Record
    Private m_oDAO As DataAccess
    ''' <summary>
    ''' Flags passed to getUnBalancedTransactions to choose payments or deposits.
    ''' </summary>
    Private Const DEBIT As Boolean = True
    Private Const CREDIT As Boolean = False
    Private dAccountBal As Decimal
    ''' <summary>
    ''' Sums of unticked deposits and payments, always added as positive amounts;
    ''' GetUnclearedBalance rebuilds them and CalculateDifference reads them.
    ''' </summary>
    Private dUnclearedChecks As Decimal = 0.0
    Private dUnclearedDeposits As Decimal = 0.0
    ''' <summary>
    ''' Set after the first navigation so later showings leave the browser where it is.
    ''' </summary>
    Private m_bWebLoaded As Boolean = False

    Public Property AccountBalance() As Decimal
        Get
            Return dAccountBal
        End Get
        Set(ByVal value As Decimal)
            dAccountBal = value
            ' The Decimal is first turned into plain text, then reformatted as currency, so the
            ' box shows currency while dAccountBal keeps the exact value.
            txtAccountBalance.Text = dAccountBal
            txtAccountBalance.Text = FormatAmount(txtAccountBalance.Text)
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

    Public Property AccountRecord() As Record
        Get
            Return m_roAccount
        End Get
        Set(ByVal value As Record)
            m_roAccount = value
        End Set
    End Property

    ''' <summary>
    ''' Closing the dialog only hides it, so one instance is reused; the page loads only on the
    ''' first showing so that later showings keep the page the user browsed to.
    ''' </summary>
    Public Sub ShowReconcileWindow()
        ' Only Nothing is tested, so an empty Url is still passed to Navigate.
        If m_roAccount.getFieldAsString("Url") IsNot Nothing Then
            If m_bWebLoaded = False Then
                WebBrowser1.Navigate(m_roAccount.getFieldAsString("Url"), False)
                txtURL.Text = m_roAccount.getFieldAsString("Url")
                m_bWebLoaded = True
            End If
        End If

        ' The totals are rebuilt from the loaded lists on each showing, and again by
        ' GetUnclearedBalance when an item is ticked or unticked.
        LoadDebits()
        LoadCredits()
        GetUnclearedBalance()
        Me.ShowDialog()
    End Sub

    Private Sub LoadCredits()
        Dim oTranList As List(Of Record)
        Dim rTransaction As Record
        Dim bChecked As Boolean
        Dim lvi As ListViewItem

        oTranList = m_oDAO.getUnBalancedTransactions(m_roAccount.getFieldAsInt("ident"), CREDIT)
        lvCredits.Items.Clear()
        ' Columns are cleared along with items so repeated showings don't stack duplicate headers.
        lvCredits.Columns.Clear()
        ' The blank first column holds the item's own empty text beside its checkbox; the
        ' sub-items fill the later columns.
        lvCredits.Columns.Add("")
        lvCredits.Columns.Add("Amount")
        lvCredits.Columns.Add("Date")
        lvCredits.Columns.Add("Deposit")
        lvCredits.Columns.Add("Memo")
        lvCredits.Columns.Add("Envelope")

        bChecked = False

        For Each rTransaction In oTranList
            ' Only status "C" starts ticked; any other status shows unticked.
            If rTransaction.getFieldAsString("Cleared") = "C" Then
                bChecked = True
            Else
                bChecked = False
            End If
            lvi = New ListViewItem
            lvi.SubItems.Add(FormatAmount(rTransaction.getFieldAsString("Amount")))
            lvi.SubItems.Add(FormatDate(rTransaction.getFieldAsString("Date")))
            ' The "Deposit" column shows the PayTo field.
            lvi.SubItems.Add(rTransaction.getFieldAsString("PayTo"))
            lvi.SubItems.Add(rTransaction.getFieldAsString("Memo"))
            lvi.SubItems.Add(rTransaction.getFieldAsString("sName"))
            If bChecked Then lvi.Checked = True
            ' The record rides in Tag so GetUnclearedBalance and cmdBalance_Click can read the raw
            ' amount and ident instead of the formatted columns.
            lvi.Tag = rTransaction
            lvCredits.Items.Add(lvi)
        Next
    End Sub

    Private Sub LoadDebits()
        Dim oTranList As List(Of Record)
        Dim rTransaction As Record
        Dim bChecked As Boolean
        Dim lvi As ListViewItem

        ' DEBIT selects payments here; LoadCredits passes CREDIT to get deposits.
        oTranList = m_oDAO.getUnBalancedTransactions(m_roAccount.getFieldAsInt("ident"), DEBIT)
        lvDebits.Items.Clear()
        lvDebits.Columns.Clear()
        lvDebits.Columns.Add("")
        ' The extra "Chk" column puts each debit column one place right of its matching credit
        ' column.
        lvDebits.Columns.Add("Chk")
        lvDebits.Columns.Add("Amount")
        lvDebits.Columns.Add("Date")
        lvDebits.Columns.Add("Pay To")
        lvDebits.Columns.Add("Memo")
        lvDebits.Columns.Add("Envelope")

        bChecked = False

        For Each rTransaction In oTranList
            If rTransaction.getFieldAsString("Cleared") = "C" Then
                bChecked = True
            Else
                bChecked = False
            End If
            lvi = New ListViewItem
            lvi.SubItems.Add(rTransaction.getFieldAsString("CheckNum"))
            lvi.SubItems.Add(FormatAmount(rTransaction.getFieldAsString("Amount")))
            lvi.SubItems.Add(FormatDate(rTransaction.getFieldAsString("Date")))
            lvi.SubItems.Add(rTransaction.getFieldAsString("PayTo"))
            lvi.SubItems.Add(rTransaction.getFieldAsString("Memo"))
            lvi.SubItems.Add(rTransaction.getFieldAsString("sName"))
            If bChecked Then lvi.Checked = True
            lvi.Tag = rTransaction
            lvDebits.Items.Add(lvi)
        Next
    End Sub

    Private Sub cmdHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHome.Click
        If m_roAccount.getFieldAsString("Url") IsNot Nothing Then
            WebBrowser1.Navigate(m_roAccount.getFieldAsString("Url"), False)
            txtURL.Text = m_roAccount.getFieldAsString("Url")
        Else
            MessageBox.Show("No home URL defined for this account!  Use account properties dialog to set URL for this account!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        ' Goes to whatever text is typed, with no check of the address.
        WebBrowser1.Navigate(txtURL.Text)
    End Sub

    Private Sub txtStatementBalance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStatementBalance.LostFocus
        txtStatementBalance.Text = FormatAmount(txtStatementBalance.Text)
        CalculateDifference()
    End Sub

    Private Sub CalculateDifference()
        Dim decSB As Decimal
        Dim decDif As Decimal

        ' With no statement balance, the difference and the outstanding boxes are not updated.
        If String.IsNullOrEmpty(txtStatementBalance.Text) Then
            Exit Sub
        End If
        ' The box holds text already formatted as currency, so it is read in the Currency style,
        ' which takes the "$", the "," and the parentheses around a negative balance.
        decSB = Decimal.Parse(txtStatementBalance.Text, Globalization.NumberStyles.Currency)

        ' For example, balance 1000, statement 1100, uncleared checks 150 and uncleared deposits
        ' 50 give 1000 - ((1100 - 150) + 50) = 0, which makes cmdBalance read "Balance".
        decDif = dAccountBal - ((decSB - dUnclearedChecks) + dUnclearedDeposits)

        txtDifference.Text = FormatAmount(decDif)
        txtOutstandingCredits.Text = dUnclearedDeposits
        txtOutstandingDebits.Text = dUnclearedChecks
    End Sub

    Private Function FormatAmount(ByVal sAmount As String) As String
        Dim sReturnAmt As String

        Try
            ' FormatCurrency follows the current culture; text that is not a number lands in the
            ' catch and becomes an empty string, which blanks the box.
            sReturnAmt = FormatCurrency(sAmount)
        Catch ex As Exception
            sReturnAmt = ""
        End Try

        Return sReturnAmt
    End Function

    ''' <summary>
    ''' Sums the amounts of unticked items in both lists; ticked items are skipped by the empty Then
    ''' branch.
    ''' </summary>
    Private Sub GetUnclearedBalance()
        Dim lvi As ListViewItem
        Dim rTransaction As Record
        Dim dAmount As Decimal

        dUnclearedChecks = 0.0
        dUnclearedDeposits = 0.0

        For Each lvi In lvCredits.Items
            If lvi Is Nothing Then Continue For
            rTransaction = lvi.Tag
            If lvi.Checked = True Then
            Else
                ' Math.Abs makes each total positive whatever sign the stored amount carries, so
                ' the difference formula treats checks and deposits by their list, not by their
                ' sign.
                dAmount = Decimal.Parse(rTransaction.getFieldAsString("Amount"))
                dUnclearedDeposits += Math.Abs(dAmount)
            End If
        Next

        For Each lvi In lvDebits.Items
            If lvi Is Nothing Then Continue For
            rTransaction = lvi.Tag
            If lvi.Checked = True Then
            Else
                dAmount = Decimal.Parse(rTransaction.getFieldAsString("Amount"))
                dUnclearedChecks += Math.Abs(dAmount)
            End If
        Next
    End Sub

    Private Sub lvCredits_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvCredits.ItemChecked
        ' Totals are rebuilt before the difference so it uses the current ticks.
        GetUnclearedBalance()
        CalculateDifference()
    End Sub

    Private Sub lvDebits_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvDebits.ItemChecked
        GetUnclearedBalance()
        CalculateDifference()
    End Sub

    Private Sub txtDifference_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDifference.TextChanged
        ' The label is chosen by exact match with the formatted zero, and cmdBalance_Click later
        ' reads this label to pick the status it writes.
        If txtDifference.Text = "$0.00" Then
            cmdBalance.Text = "Balance"
        Else
            cmdBalance.Text = "Save"
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBalance.Click
        ' Collect the ident of each transaction, split by whether it is ticked.
        Dim slTranChecked As New List(Of String)
        Dim slTranUnChecked As New List(Of String)
        Dim lvi As ListViewItem
        Dim rTransaction As Record
        Dim sCleared As String

        For Each lvi In lvCredits.Items
            rTransaction = lvi.Tag
            If lvi.Checked Then
                slTranChecked.Add(rTransaction.getFieldAsString("ident"))
            Else
                slTranUnChecked.Add(rTransaction.getFieldAsString("ident"))
            End If
        Next
        For Each lvi In lvDebits.Items
            rTransaction = lvi.Tag
            If lvi.Checked Then
                slTranChecked.Add(rTransaction.getFieldAsString("ident"))
            Else
                slTranUnChecked.Add(rTransaction.getFieldAsString("ident"))
            End If
        Next

        ' A nonzero difference ("Save") marks ticked items "C"; a zero difference ("Balance")
        ' marks them "R".
        If cmdBalance.Text = "Save" Then
            sCleared = "C"
        Else
            sCleared = "R"
        End If
        m_oDAO.UpdateTransaction(slTranChecked, sCleared)
        ' Unticked items are set to "N" whichever label is shown.
        m_oDAO.UpdateTransaction(slTranUnChecked, "N")

        Me.Close()
    End Sub

    Public Function FormatDate(ByVal sYYYYMMDD As String) As String
        Dim sDate As String
        Dim sYear As String
        Dim sDay As String
        Dim sMonth As String


        If String.IsNullOrEmpty(sYYYYMMDD) Then
            Return ""
        End If
        ' The input must hold at least eight characters, year in positions 0 to 3, month in 4 and
        ' 5 and day in 6 and 7, or Substring throws; the parts are rebuilt as MM/DD/YYYY.
        sYear = sYYYYMMDD.Substring(0, 4)
        sMonth = sYYYYMMDD.Substring(4, 2)
        sDay = sYYYYMMDD.Substring(6, 2)

        sDate = sMonth & "/" & sDay & "/" & sYear

        Return sDate
    End Function
End Class
