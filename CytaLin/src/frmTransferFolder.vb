''' <summary>
''' A modal dialog that moves an amount between two folders of one account by writing a pair of
''' transactions. The caller sets DAO, Account, FromRecord and ToRecord, then calls showTransfer,
''' which fills the name and balance labels and blocks on ShowDialog. Transfer checks the typed
''' amount against the source balance, then inserts a negative row for the source and a positive row
''' for the destination in one database transaction. NeedRefresh is reset on each showing and set
''' once a transfer is attempted, so the caller can read it after the dialog returns to decide
''' whether to reload.
''' </summary>
Public Class frmTransferFolder
    Private m_oDAO As DataAccess
    Private m_roTo As DataAccessObject.Record
    Private m_roFrom As DataAccessObject.Record
    Private m_iAccount As Integer
    Private m_bNeedRefresh As Boolean
    Public Property NeedRefresh() As Boolean
        Get
            Return m_bNeedRefresh
        End Get
        Set(ByVal value As Boolean)
            m_bNeedRefresh = value
        End Set
    End Property

    Public Property Account() As Integer
        Get
            Return m_iAccount
        End Get
        Set(ByVal value As Integer)
            m_iAccount = value
        End Set
    End Property
    Public Property FromRecord() As DataAccessObject.Record
        Get
            Return m_roFrom
        End Get
        Set(ByVal value As DataAccessObject.Record)
            m_roFrom = value
        End Set
    End Property

    Public Property ToRecord() As DataAccessObject.Record
        Get
            Return m_roTo
        End Get
        Set(ByVal value As DataAccessObject.Record)
            m_roTo = value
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
    ''' <summary>
    ''' FromRecord and ToRecord must be set before this call, since both are read here without a
    ''' check.
    ''' </summary>
    Public Sub showTransfer()
        ' Reset so a True left from an earlier showing of the same form is not reported again.
        m_bNeedRefresh = False

        lblFolderOneBalance.Text = FormatAmount(m_roFrom.getFieldAsString("balance"))
        lblFolderTwoBalance.Text = FormatAmount(m_roTo.getFieldAsString("balance"))
        lblFolderOneName.Text = m_roFrom.getFieldAsString("sName")
        lblFolderTwoName.Text = m_roTo.getFieldAsString("sName")
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Any text FormatCurrency cannot convert, such as "abc", becomes "$0.00"; in a US culture
    ''' "1250" becomes "$1,250.00".
    ''' </summary>
    Private Function FormatAmount(ByVal sAmount As String) As String
        Try
            Return FormatCurrency(sAmount)
        Catch ex As Exception
            Return "$0.00"
        End Try
    End Function

    Private Sub txtTransfAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransfAmount.LostFocus
        ' Because the box is reformatted on leaving it, the amount later read by BalanceOk and
        ' DoTransfer usually carries "$" and commas, which both strip.
        txtTransfAmount.Text = FormatAmount(txtTransfAmount.Text)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ClearFields()
        ' Closing a dialog only hides it, so the form can be shown again.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties the amount and labels so a reused form shows no stale values before showTransfer
    ''' refills them.
    ''' </summary>
    Private Sub ClearFields()
        txtTransfAmount.Text = ""
        lblFolderOneBalance.Text = ""
        lblFolderOneName.Text = ""
        lblFolderTwoBalance.Text = ""
        lblFolderTwoName.Text = ""
    End Sub
    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        ' A parse failure in BalanceOk also returns False here, after its own message, and the
        ' form stays open for a new amount.
        If BalanceOk() Then
            DoTransfer()
            Me.Close()
        Else
            lblFolderOneBalance.ForeColor = Color.Red
            MessageBox.Show("Transfer amount exceeds available balance! Please adjust transfer amount!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Function DoTransfer() As Boolean
        m_bNeedRefresh = True
        Dim sFrom As String

        ' The note is appended straight after the folder name; "Transfer to " is 12 characters, so
        ' a 90-character name with a 10-character note gives 112, cut to 100.
        Dim sTo As String = "Transfer to " & m_roTo.getFieldAsString("sName") & txtNote.Text
        If sTo.Length > 100 Then sTo = sTo.Substring(0, 100)

        sFrom = "Transfer from " & m_roFrom.getFieldAsString("sName") & txtNote.Text
        If sFrom.Length > 100 Then sFrom = sFrom.Substring(0, 100)



        ' The withdrawal goes in first, as a negative amount against the source folder; the
        ' deposit is inserted only when that call returns True. "$1,250.00" is sent as "-1250.00".
        ' Both rows go in one database transaction: unless both are stored, neither is.
        Dim oTrans As Object = m_oDAO.startTransaction()
        ' AndAlso skips later steps after any False, so a failed insert or commit leads to the
        ' rollback; both rows share the date as yyyyMMdd, the account and "X".
        If Not (m_oDAO.InsertTransaction(0, Format(dtpTransferDate.Value, "yyyyMMdd"), m_roTo.getFieldAsString("sName"), _
                                    sTo, m_roFrom.getFieldAsInt("ident"), "-" & txtTransfAmount.Text.Replace("$", "").Replace(",", ""), m_iAccount, "X", "", oTrans) _
            AndAlso m_oDAO.InsertTransaction(0, Format(dtpTransferDate.Value, "yyyyMMdd"), "", _
                                    sFrom, m_roTo.getFieldAsInt("ident"), txtTransfAmount.Text.Replace("$", "").Replace(",", ""), m_iAccount, "X", "", oTrans) _
            AndAlso m_oDAO.commitTransaction(oTrans)) Then
            m_oDAO.rollbackTransaction(oTrans)
            MessageBox.Show("Unable to transfer funds!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' An amount equal to the balance passes; "$1,250.00" against a balance of "1000" gives 1250
    ''' &gt; 1000 and fails. After the error message the function returns Boolean's default, False.
    ''' </summary>
    Private Function BalanceOk() As Boolean
        Dim dAmount As Double
        Dim dFromBalance As Double
        Try
            dAmount = CDbl(txtTransfAmount.Text.Replace("$", ""))
            dFromBalance = CDbl(m_roFrom.getFieldAsString("balance"))
            If dAmount > dFromBalance Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to validate available balance for folder!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub frmTransferFolder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtTransfAmount.Focus()
    End Sub
End Class
