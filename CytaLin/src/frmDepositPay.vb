Imports DataAccessObject
Public Class frmDepositPay
    Private m_oDAO As DataAccess
    Private m_sAccountName As String
    Private m_sAccountBalance As String
    Private m_iAccount As Integer
    Private m_htEnvelopeNames As Hashtable
    Private m_lEnvelopes As List(Of Record)

    Public Property htEnvelopeNames() As Hashtable
        Get
            Return Me.m_htEnvelopeNames
        End Get
        Set(ByVal value As Hashtable)
            Me.m_htEnvelopeNames = value
        End Set
    End Property

    Public Property Envelopes() As List(Of Record)
        Get
            Return Me.m_lEnvelopes
        End Get
        Set(ByVal value As List(Of Record))
            Me.m_lEnvelopes = value
        End Set
    End Property


    Public Property AccountIdent() As Integer
        Get
            Return Me.m_iAccount
        End Get
        Set(ByVal value As Integer)
            Me.m_iAccount = value
        End Set
    End Property
    ''' <summary>
    ''' So the user can see which account they are depositing to
    ''' </summary>
    ''' <value>Account Name</value>
    ''' <returns>Account Name</returns>
    ''' <remarks>Automatically set's Deposit Account in Text Box</remarks>
    Public Property AccountName() As String
        Get
            Return Me.m_sAccountName
        End Get
        Set(ByVal value As String)
            Me.m_sAccountName = value
            txtDepAccount.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Show the user the current balance of this account
    ''' </summary>
    ''' <value>Account Balance</value>
    ''' <returns>Account Balance</returns>
    ''' <remarks>Automatically sets Balance in Text Box</remarks>
    Public Property AccountBalance() As String
        Get
            Return Me.m_sAccountBalance
        End Get
        Set(ByVal Value As String)
            Me.m_sAccountBalance = Value
            ' The property keeps the raw string, and only the text box shows the formatted amount.
            txtAccountBalance.Text = FormatAmount(Value)
        End Set
    End Property
    Public Property DAO() As DataAccess
        Get
            Return Me.m_oDAO
        End Get
        Set(ByVal value As DataAccess)
            Me.m_oDAO = value
        End Set
    End Property

    Private Sub frmDepositPay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIncomeSources()
        PopulateColumnHeadings()
    End Sub
    ''' <summary>
    ''' Populates all the column headings
    ''' </summary>
    Private Sub PopulateColumnHeadings()
        lvPreview.Columns.Clear()
        ' Integer division splits the width evenly. A 521 pixel list gives three 173 pixel
        ' columns.
        lvPreview.Columns.Add("Envelope", lvPreview.Width \ 3)
        lvPreview.Columns.Add("Amount", lvPreview.Width \ 3)
        lvPreview.Columns.Add("Note/Memo", lvPreview.Width \ 3)
    End Sub
    ''' <summary>
    ''' Get a list of income sources and puts it in the ListView
    ''' </summary>
    Private Sub LoadIncomeSources()
        Dim losources As List(Of Record)
        Dim lvi As ListViewItem
        Dim roSource As Record

        ' get a list of income sources
        losources = m_oDAO.getIncomeSources(m_iAccount)
        ' clear the lists
        lvIncomeSource.Items.Clear()
        lvIncomeSource.Columns.Clear()
        ' add the columns
        lvIncomeSource.Columns.Add("Name", lvIncomeSource.Width \ 2)
        lvIncomeSource.Columns.Add("Deposit Amount", lvIncomeSource.Width \ 2)

        ' load them into the lvIncomeSource listview
        For Each roSource In losources
            lvi = New ListViewItem(roSource.getFieldAsString("SourceName"))
            lvi.SubItems.Add(FormatAmount(roSource.getFieldAsString("Amount")))
            lvi.Tag = roSource
            lvIncomeSource.Items.Add(lvi)
        Next
    End Sub
    ''' <summary>
    ''' Loads the allocations for the income select
    ''' </summary>
    ''' <remarks>Triggerd by selection (onclick) of income source</remarks>
    Private Sub lvIncomeSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvIncomeSource.SelectedIndexChanged
        Try
            Dim roSource As Record

            ' only continue if something is selected
            If lvIncomeSource.SelectedItems.Count < 1 Then
                Exit Sub
            End If

            roSource = CType(lvIncomeSource.SelectedItems(0).Tag, Record)
            LoadAllocations(roSource)
        Catch ex As Exception
            MessageBox.Show("Unable to get selected income source!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Add's all the allocations to the preview listview
    ''' </summary>
    ''' <param name="roSourceRec">The Income Source from which to get allocations for</param>
    Private Sub LoadAllocations(ByVal roSourceRec As Record)
        Dim loEnvs As List(Of Record)
        Dim roEnv As Record
        Dim lvi As ListViewItem
        Dim validFolders As Boolean

        loEnvs = m_oDAO.getIncomeAllocations(m_iAccount, roSourceRec.getFieldAsString("SourceName"))
        validFolders = True ' assume everything is fine until discovered differently

        lvPreview.Items.Clear()

        For Each roEnv In loEnvs
            lvi = New ListViewItem(roEnv.getFieldAsString("EnvName"))
            lvi.SubItems.Add(FormatAmount(roEnv.getFieldAsString("Amount")))
            lvi.SubItems.Add(roEnv.getFieldAsString("Note"))

            ' check to see if folder has been deleted
            If Not isValidFolder(CInt(roEnv.getFieldAsString("Envelope"))) Then
                validFolders = False ' something is off
                lvi.BackColor = Color.Red
            End If

            lvi.Tag = roEnv
            lvPreview.Items.Add(lvi)
        Next

        ' Deposit is enabled only when every allocation's folder still exists. An empty allocation
        ' list enables it.
        If Not validFolders Then
            cmdDeposit.Enabled = False
            lblAlert.Visible = True
        Else
            cmdDeposit.Enabled = True
            lblAlert.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Checks to see if a folder is still valid
    ''' </summary>
    ''' <param name="iEnv">ident of the envelope</param>
    ''' <returns>True if still exists, false if it's been deleted</returns>
    Private Function isValidFolder(ByVal iEnv As Integer) As Boolean
        Try
            For Each rec As Record In m_lEnvelopes
                If rec.getFieldAsInt("ident") = iEnv Then
                    Return True
                End If
            Next

            ' Any exception, including an unset Envelopes list, counts as a deleted folder. That
            ' keeps Deposit disabled.
            Return False ' no folder by that name
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Formats amount into proper format
    ''' </summary>
    ''' <param name="sAmount">The amount to be formatted</param>
    ''' <returns>Amount formatted string</returns>
    Private Function FormatAmount(ByVal sAmount As String) As String
        Try
            ' FormatCurrency follows the current culture. A value that is not numeric shows as an
            ' empty string instead of throwing.
            FormatAmount = FormatCurrency(sAmount)
        Catch ex As Exception
            FormatAmount = ""
        End Try
    End Function
    ''' <summary>
    ''' User hit's cancel, hide the window
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closing a dialog only hides it, so its instance and properties stay usable.
        Me.Close()
    End Sub
    ''' <summary>
    ''' User want's to edit the income source's allocations
    ''' </summary>
    Private Sub cmdAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdjust.Click
        Dim roSource As Record

        ' check to see that a source is selected
        If lvIncomeSource.SelectedItems.Count < 1 Then
            MessageBox.Show("Please select an income source to edit!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        roSource = CType(lvIncomeSource.SelectedItems(0).Tag, Record)

        ' fill the setup and let user edit income source allocations
        My.Forms.frmBudgetSetup.Envelopes = Me.m_lEnvelopes
        My.Forms.frmBudgetSetup.AccountName = Me.m_sAccountName
        My.Forms.frmBudgetSetup.htEnvelopeNames = Me.m_htEnvelopeNames
        My.Forms.frmBudgetSetup.DAO = m_oDAO
        My.Forms.frmBudgetSetup.Account = Me.m_iAccount
        My.Forms.frmBudgetSetup.SourceFromDeposit = roSource.getFieldAsString("SourceName")
        My.Forms.frmBudgetSetup.ShowDialog() ' start the budget setup

        ' re-display and update to user
        LoadIncomeSources()
        PopulateColumnHeadings()
        LoadAllocations(roSource)
    End Sub
    ''' <summary>
    ''' User wants to deposit the transaction, proceed and close the window
    ''' </summary>
    Private Sub cmdDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeposit.Click
        Dim sDepDate As String
        Dim roSource As Record
        Dim loAllocations As List(Of Record)
        Dim roEnvRecord As Record
        Dim bSuccess As Boolean
        Dim szUID As String

        ' The date is stored as an eight digit year, month, day string.
        sDepDate = Format(dtpDepositDate.Value, "yyyyMMdd")

        If lvIncomeSource.SelectedItems.Count < 1 Then
            MessageBox.Show("You must choose an income source!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' One GUID is made for each press of Deposit.
        szUID = Guid.NewGuid.ToString

        ' pay in this amount to the box
        roSource = CType(lvIncomeSource.SelectedItems(0).Tag, Record)
        ' The deposit row and every folder transfer below carry the same szUID, so one deposit can
        ' be matched to its transfers. The deposit goes in with flag "N" and the transfers with
        ' flag "X". All of them go in one database transaction.
        Dim oTrans As Object = m_oDAO.startTransaction()
        If m_oDAO.InsertTransaction(0, sDepDate, roSource.getFieldAsString("SourceName"), "", Integer.MaxValue, roSource.getFieldAsString("Amount"), m_iAccount, "N", szUID, oTrans) Then
            ' take the money out of the pay in box and put it into the right envelopes
            loAllocations = m_oDAO.getIncomeAllocations(m_iAccount, roSource.getFieldAsString("SourceName"))
            lvPreview.Items.Clear()

            bSuccess = True

            ' The loop goes on after a failed insert, so every transfer is tried. Success means
            ' all of them went in.
            For Each roEnvRecord In loAllocations
                ' see if one of these folders needs to transfer the money to another account
                If Not m_oDAO.InsertTransaction(0, sDepDate, roSource.getFieldAsString("SourceName"), roEnvRecord.getFieldAsString("Note"), roEnvRecord.getFieldAsInt("Envelope"), roEnvRecord.getFieldAsString("Amount"), m_iAccount, "X", szUID, oTrans) Then
                    bSuccess = False ' something didn't work here
                End If

            Next

            ' On failure the deposit row and its transfers are rolled back and the form stays open.
            ' Pressing Deposit again inserts a new deposit under a new GUID.
            If Not (bSuccess AndAlso m_oDAO.commitTransaction(oTrans)) Then
                m_oDAO.rollbackTransaction(oTrans)
                MessageBox.Show("Unable to insert one or more folder transfers!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Me.Close()
            End If

        Else
            m_oDAO.rollbackTransaction(oTrans)
            MessageBox.Show("Unable to insert deposit transaction!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub


End Class
