''' <summary>
''' Dialog for one account's income sources. Set DAO, Account, Envelopes and htEnvelopeNames before
''' the form is shown: Load walks Envelopes and Save looks up envelope names in htEnvelopeNames.
''' </summary>
Public Class frmBudgetSetup

#Region "Properties And Member Variables"
    Private m_lEnvelopes As List(Of DataAccessObject.Record)
    Private m_iAccount As Integer
    Private m_sAccountShortDesc As String
    Private m_htEnvelopeNames As Hashtable
    Private m_htIncomeSources As New Hashtable
    Private m_oDAO As DataAccess
    Private m_sLastDesc As String
    Private m_sSourceFromDeposit As String = String.Empty

    Public Property SourceFromDeposit() As String
        Get
            Return m_sSourceFromDeposit
        End Get
        Set(ByVal value As String)
            m_sSourceFromDeposit = value
        End Set
    End Property

    Public Property AccountName() As String
        Get
            Return m_sAccountShortDesc
        End Get
        Set(ByVal value As String)
            m_sAccountShortDesc = value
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
    Public Property Account() As Integer
        Get
            Return m_iAccount
        End Get
        Set(ByVal value As Integer)
            m_iAccount = value
        End Set
    End Property
    Public Property htEnvelopeNames() As Hashtable
        Get
            Return m_htEnvelopeNames
        End Get
        Set(ByVal value As Hashtable)
            m_htEnvelopeNames = value
        End Set
    End Property
    Public Property Envelopes() As List(Of DataAccessObject.Record)
        Get
            Return m_lEnvelopes
        End Get
        Set(ByVal value As List(Of DataAccessObject.Record))
            m_lEnvelopes = value
        End Set
    End Property
#End Region

#Region "Form Levels Procedures and Functions"

    Private Sub frmBudgetSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'set the environmental data for this transaction
        cmbEnvelopes.Items.Clear()

        Dim oRecord As DataAccessObject.Record
        For Each oRecord In m_lEnvelopes
            cmbEnvelopes.Items.Add(oRecord.getFieldAsString("sName"))
        Next

        'setup the listview
        lvAllocations.Columns.Clear()
        lvAllocations.Items.Clear()
        ' Each column gets a third of the width by integer division; a width of 555 gives 185
        ' each.
        lvAllocations.Columns.Add("Envelope", lvAllocations.Width \ 3)
        lvAllocations.Columns.Add("Amount", lvAllocations.Width \ 3)
        lvAllocations.Columns.Add("Note/Memo", lvAllocations.Width \ 3)

        'Load any existing income sources
        LoadIncomeSources()
        'Are we coming from the deposit entry
        If Not String.IsNullOrEmpty(m_sSourceFromDeposit) Then
            LoadExistingData(m_sSourceFromDeposit)
            ' The source Deposit asked for serves this opening only.
            m_sSourceFromDeposit = String.Empty
            ' Set after loading so Save takes the replace path, and the CheckedChanged event
            ' brings the source combo box forward.
            optExisting.Checked = True
        Else
            ' Any other opening starts at the source choice, whatever an earlier opening left.
            Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Only optCreate's event is handled. Checking either other option unchecks optCreate and
    ''' raises this event, so all three cases arrive here.
    ''' </summary>
    Private Sub optCreate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCreate.CheckedChanged
        'toggle the display of the text box and combo box on the screen
        If optCreate.Checked Then
            ' The text box and combo box share one location, so z-order decides which one the user
            ' sees.
            txtIncomeSource.BringToFront()
            cmbIncomeSources.SendToBack()

        End If
        If optDelete.Checked = True Or optExisting.Checked = True Then
            txtIncomeSource.SendToBack()
            cmbIncomeSources.BringToFront()
        End If
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        'did the user want to create a new source?
        If optCreate.Checked = True Then
            'validate the name 
            If ValidName(txtIncomeSource.Text) = False Then
                MessageBox.Show("An income source with the given name already exists! Please choose a unique name!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                txtSourceName.Text = txtIncomeSource.Text
                grpEntryArea.Enabled = True
                GroupBox1.Enabled = False
                Exit Sub
            End If
        End If

        If String.IsNullOrEmpty(cmbIncomeSources.Text) Then
            MessageBox.Show("Please select an income source from the list or choose the Create radio button!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            'they want to edit or delete this item
            If optExisting.Checked Then
                'disable this group box, enable the income allocation group box
                'load the existing data
                LoadExistingData(cmbIncomeSources.Text)
            End If
            If optDelete.Checked Then
                If (MessageBox.Show("Are you sure you wish to delete " + cmbIncomeSources.Text + "?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                    If Not m_oDAO.deleteIncomeSource(m_iAccount, cmbIncomeSources.Text) Then
                        MessageBox.Show("Unable to delete income source!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    LoadIncomeSources()
                End If
            End If
        End If
    End Sub

    Private Sub LoadExistingData(ByVal sSourceName As String)

        Dim lstAllocations As List(Of DataAccessObject.Record) = m_oDAO.getIncomeAllocations(m_iAccount, sSourceName)
        ' The source choice is locked while an entry is being edited; Cancel unlocks it.
        GroupBox1.Enabled = False
        grpEntryArea.Enabled = True

        Dim oLVItem As ListViewItem
        Dim oRecord As DataAccessObject.Record
        For Each oRecord In lstAllocations
            txtSourceTotalAmount.Text = FormatAmount(oRecord.getFieldAsString(""))
            oLVItem = New ListViewItem(oRecord.getFieldAsString("EnvName"))
            oLVItem.SubItems.Add(FormatAmount(oRecord.getFieldAsString("Amount")))
            oLVItem.SubItems.Add(oRecord.getFieldAsString("Note"))
            lvAllocations.Items.Add(oLVItem)
            'if an income source has already been allocated to an envelope, then that envelope should 
            'not appear in the combobox for choosing another envelope
            'remove the item from the combobox
            cmbEnvelopes.Items.Remove(oRecord.getFieldAsString("EnvName"))
        Next

        ' The total comes from the amounts cached by LoadIncomeSources, not from the allocation
        ' rows.
        txtSourceTotalAmount.Text = FormatAmount(CType(m_htIncomeSources(sSourceName), String))
        txtSourceName.Text = sSourceName
        CalculateDifference()
    End Sub

    Private Function ValidName(ByVal sName As String) As Boolean
        ' A name is refused when empty or already used by a source of this account.
        If String.IsNullOrEmpty(sName) OrElse m_htIncomeSources.ContainsKey(sName) Then
            Return False
        Else

            Return True
        End If
    End Function

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Recalculate first so txtAmountLeft reflects the rows currently in the list before it is
        ' compared.
        CalculateDifference()
        'make sure that we aren't trying to add to the list once we've hit zero
        If txtAmountLeft.Text = "$0.00" Then
            MessageBox.Show("No more funds left to allocate!  Click an item in the list below to adjust the amount!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalculateDifference()
            Exit Sub
        End If

        'check that the user isn't trying to enter a value larger than what is available
        Dim dAmount As Decimal
        Dim dAmountLeft As Decimal
        ' If either text fails to parse, this check is skipped and FieldsAreValid decides.
        ' Example: total $100.00 with $60.00 allocated leaves $40.00, so an entry of $50.00 is
        ' rejected here.
        If Decimal.TryParse(txtAmount.Text.Replace("$", "").Replace(",", ""), dAmount) AndAlso Decimal.TryParse(txtAmountLeft.Text.Replace("$", "").Replace(",", ""), dAmountLeft) AndAlso dAmount > dAmountLeft Then
            MessageBox.Show("You cannot allocate a greater amount than is left in the source! Adjust the amounts allocated to the folders listed below and try again!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CalculateDifference()
            Exit Sub
        End If

        If Not FieldsAreValid() Then
            Exit Sub
        Else
            ' Recorded only after validation, so the L button recalls the last memo that passed
            ' validation.
            m_sLastDesc = txtMemo.Text
            'fields are valid
            'add to the list
            Dim oLVItem As ListViewItem
            ' Safe to index only because FieldsAreValid has already required SelectedIndex >= 0;
            ' keep this after that check.
            Dim sName As String = CType(cmbEnvelopes.Items(cmbEnvelopes.SelectedIndex), String)

            oLVItem = New ListViewItem(sName)
            oLVItem.SubItems.Add(txtAmount.Text)
            oLVItem.SubItems.Add(txtMemo.Text)
            lvAllocations.Items.Add(oLVItem)
            ' Each envelope is either in the combo box or in the list, never both;
            ' lvAllocations_Click puts it back.
            cmbEnvelopes.Items.Remove(sName)
            ClearFields()
            CalculateDifference()
            cmbEnvelopes.Focus()
        End If


    End Sub

    Private Sub ClearFields()
        txtAmount.Text = ""
        txtMemo.Text = ""
        Try
            ' Setting index 0 throws when the combo box is empty, e.g. once every envelope is
            ' allocated; that case is ignored.
            cmbEnvelopes.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Function FieldsAreValid() As Boolean
        Dim bValid As Boolean = True
        Dim sError As String = ""

        If String.IsNullOrEmpty(txtSourceTotalAmount.Text) Then
            sError &= "You must enter a total amount for this Income Source!" & vbCrLf
            txtSourceTotalAmount.BackColor = Color.Crimson
            bValid = False
        End If

        If String.IsNullOrEmpty(txtAmount.Text) Then
            sError &= "You must enter an amount allocation!" & vbCrLf
            txtAmount.BackColor = Color.Crimson
            bValid = False
        End If
        If String.IsNullOrEmpty(txtSourceName.Text) Then
            sError &= "You must enter a name for this Income Source!"
            txtSourceName.BackColor = Color.Crimson
            bValid = False
        End If
        If cmbEnvelopes.SelectedIndex < 0 Then
            sError &= "You must choose an envelope to receive the deposit!" & vbCrLf
            bValid = False
        End If

        If Not bValid Then
            MessageBox.Show(sError, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return bValid
    End Function

    Private Sub txtSourceTotalAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSourceTotalAmount.LostFocus
        txtSourceTotalAmount.Text = FormatAmount(txtSourceTotalAmount.Text)
    End Sub

    Private Sub CalculateDifference()
        'get the total
        If String.IsNullOrEmpty(txtSourceTotalAmount.Text) Then
            Exit Sub
        Else
            ' Empty text exits above. FormatAmount turns unparseable input into "", so after
            ' LostFocus this Parse sees only formatted currency or nothing. The Currency style
            ' reads the culture's symbol and separators, and parentheses around a negative amount.
            Dim dTotalAmount As Decimal = Decimal.Parse(txtSourceTotalAmount.Text, Globalization.NumberStyles.Currency)

            'convert the current
            Dim oLVItem As ListViewItem
            Dim dEnteredTotal As Decimal = 0
            For Each oLVItem In lvAllocations.Items
                ' List amounts are stored formatted, e.g. "$1,250.00", which reads as 1250.00.
                dEnteredTotal += Decimal.Parse(oLVItem.SubItems(1).Text, Globalization.NumberStyles.Currency)
            Next
            txtAmountLeft.Text = FormatAmount(CStr(dTotalAmount - dEnteredTotal))

            ' Save is enabled only when nothing is left. A negative remainder (over-allocation)
            ' keeps it disabled.
            If dTotalAmount - dEnteredTotal = 0 Then
                cmdSave.Enabled = True
            Else
                cmdSave.Enabled = False
            End If

        End If
    End Sub

    Private Function FormatAmount(ByVal sAmount As String) As String
        Try
            ' FormatCurrency uses the current culture; in en-US, "1250" becomes "$1,250.00". Input
            ' that is not numeric throws and yields "".
            FormatAmount = FormatCurrency(sAmount)
        Catch ex As Exception
            FormatAmount = ""
        End Try
    End Function

    Private Sub txtSourceName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceName.TextChanged
        txtSourceName.BackColor = Color.White
    End Sub

    Private Sub txtSourceTotalAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceTotalAmount.TextChanged
        txtSourceTotalAmount.BackColor = Color.White
    End Sub

    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.LostFocus
        txtAmount.Text = FormatAmount(txtAmount.Text)
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        txtAmount.BackColor = Color.White
    End Sub

    Private Sub txtIncomeSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIncomeSource.TextChanged
        txtIncomeSource.BackColor = Color.White
    End Sub

    Private Sub lvAllocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvAllocations.Click
        'get the selected item being clicked on
        Dim oLVItem As ListViewItem = lvAllocations.SelectedItems(0)
        txtAmount.Text = oLVItem.SubItems(1).Text
        txtMemo.Text = oLVItem.SubItems(2).Text
        lvAllocations.Items.Remove(oLVItem)
        ' Return the envelope to the combo box so it can be reselected for the row being edited.
        cmbEnvelopes.Items.Add(oLVItem.Text)
        cmbEnvelopes.SelectedItem = oLVItem.Text
        Exit Sub
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' An edit replaces the source: the old record is deleted here and reinserted below, in one
        ' database transaction, so a failed insert leaves the old record in place.
        Dim oTrans As Object = m_oDAO.startTransaction()
        If optExisting.Checked = True Then
            If Not m_oDAO.deleteIncomeSource(m_iAccount, txtSourceName.Text, oTrans) Then
                m_oDAO.rollbackTransaction(oTrans)
                MessageBox.Show("Unable to delete existing source record!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        'Populate the record
        Dim oSourceRecord As New DataAccessObject.Record
        oSourceRecord.setFieldValue("Name", txtSourceName.Text)
        ' Amounts are stored without "$" or "," so they parse as plain numbers.
        oSourceRecord.setFieldValue("TotalAmount", txtSourceTotalAmount.Text.Replace(",", "").Replace("$", ""))
        oSourceRecord.setFieldValue("AccountIdent", "" & m_iAccount)
        'Now populate the allocations
        Dim lAllocations As New List(Of DataAccessObject.Record)
        Dim oLVItem As ListViewItem
        Dim oAllocationRecord As DataAccessObject.Record
        For Each oLVItem In lvAllocations.Items
            oAllocationRecord = New DataAccessObject.Record
            ' htEnvelopeNames must hold every envelope name the list can show; the value stored is
            ' whatever it maps that name to.
            oAllocationRecord.setFieldValue("Envelope", m_htEnvelopeNames(oLVItem.Text))
            oAllocationRecord.setFieldValue("Amount", oLVItem.SubItems(1).Text.Replace("$", "").Replace(",", ""))
            oAllocationRecord.setFieldValue("Memo", oLVItem.SubItems(2).Text)
            lAllocations.Add(oAllocationRecord)
        Next

        If Not (m_oDAO.InsertIncomeSource(oSourceRecord, lAllocations, oTrans) AndAlso m_oDAO.commitTransaction(oTrans)) Then
            m_oDAO.rollbackTransaction(oTrans)
            MessageBox.Show("Unable to create income source!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        MessageBox.Show("Income Source Add/Update Succeeded", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        LoadIncomeSources()
        Cancel()

    End Sub

    Private Sub LoadIncomeSources()
        Try
            Dim lSources As List(Of DataAccessObject.Record) = m_oDAO.getIncomeSources(m_iAccount)
            cmbIncomeSources.Items.Clear()
            ' Cleared before refilling because Save calls this again, and Hashtable.Add throws on
            ' a duplicate key.
            m_htIncomeSources.Clear()
            For Each oSource As DataAccessObject.Record In lSources
                cmbIncomeSources.Items.Add(oSource.getFieldAsString("SourceName"))
                ' A duplicate source name throws here and ends up in the catch below, leaving the
                ' lists partly filled.
                m_htIncomeSources.Add(oSource.getFieldAsString("SourceName"), oSource.getFieldAsString("Amount"))
            Next
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Unable to load income sources!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub Cancel()
        'cancels editing/creating an income source
        ' Listed folders go back to the combo box, so every folder can be chosen again.
        For Each oLVItem As ListViewItem In lvAllocations.Items
            cmbEnvelopes.Items.Add(oLVItem.Text)
        Next
        lvAllocations.Items.Clear()
        txtAmountLeft.Text = ""
        txtMemo.Text = ""
        txtAmount.Text = ""
        txtSourceTotalAmount.Text = ""
        txtSourceName.Text = ""
        grpEntryArea.Enabled = False
        GroupBox1.Enabled = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cancel()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        'did the user want to edit/create an income source?
        If grpEntryArea.Enabled = True Then
            'they are in edit mode, check with them that it's ok to close
            If MessageBox.Show("Are you sure you wish to quit without saving your changes?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ClearFields()
                ' Closing a dialog only hides it: this instance and its control state are kept.
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdCreateEnvelope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateEnvelope.Click
        'allow the user to create a new envelope folder
        Dim oDlg As New dlgAddEnvelope

        'generate a new record list since the one passed in is read-only
        Dim lEnvelopesNew As List(Of DataAccessObject.Record) = m_oDAO.GetEnvelopes(m_iAccount)

        oDlg.alEnvelopes = lEnvelopesNew
        oDlg.sAccountName = m_sAccountShortDesc
        If oDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If m_oDAO.AddEnvelope(oDlg.sNewEnvelopeName, m_iAccount) Then
            'add to the combo box of available envelopes, tell the main form to add the envelope
            frmMain.LoadEnvelopes()
            cmbEnvelopes.Items.Add(oDlg.sNewEnvelopeName)
        Else
            MessageBox.Show("Unable to add envelope!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub cmdAmountLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAmountLeft.Click
        ' Copies the formatted remainder, which equals what is left, so the greater-than check in
        ' cmdAdd passes.
        txtAmount.Text = txtAmountLeft.Text
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        txtMemo.Text = m_sLastDesc
    End Sub

#End Region

End Class
