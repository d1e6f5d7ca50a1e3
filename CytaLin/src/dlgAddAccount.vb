Imports DataAccessObject
Public Class dlgAddAccount
    Private m_DAO As DataAccess
    ''' <summary>
    ''' Keys are the uppercased short names and values are the names as stored, so lookups by key
    ''' ignore case. Hashtable.Add throws if two stored names map to the same key.
    ''' </summary>
    Private m_htNames As New Hashtable 'Keep track of values in listbox for easy lookup
    Private m_sShortDesc As String
    Private m_sURL As String
    Private m_iType As Integer
    Private m_sUsername As String
    Private m_sPassword As String
    Private m_bEditMode As Boolean = False
    ''' <summary>
    ''' This is the record being edited. LoadAccountData and the edit-mode check in OK_Button_Click
    ''' both read it, so it must be set before either runs in edit mode.
    ''' </summary>
    Private m_roCurrentRec As Record
    Public Property AccountRecord() As Record
        Get
            Return m_roCurrentRec
        End Get
        Set(ByVal value As Record)
            m_roCurrentRec = value
        End Set
    End Property
    Public Property EditMode() As Boolean
        Get
            Return m_bEditMode
        End Get
        Set(ByVal value As Boolean)
            m_bEditMode = value
        End Set
    End Property
    ''' <summary>
    ''' These read-only values are filled only when OK succeeds, so a caller reads them after the
    ''' dialog returns DialogResult.OK.
    ''' </summary>
    Public ReadOnly Property sUsername() As String
        Get
            Return m_sUsername
        End Get
    End Property
    Public ReadOnly Property sPassword() As String
        Get
            Return m_sPassword
        End Get
    End Property
    Public ReadOnly Property iType() As Integer
        Get
            Return m_iType
        End Get
    End Property
    Public ReadOnly Property sURL() As String
        Get
            Return m_sURL
        End Get
    End Property
    Public ReadOnly Property sShortDesc() As String
        Get
            Return m_sShortDesc
        End Get
    End Property
    ''' <summary>
    ''' Keeps the data access object that LoadCurrentAccounts queries. Checking is selected by
    ''' default so that one account type is chosen for a new account.
    ''' </summary>
    Public Sub New(ByVal DAO As DataAccess)
        m_DAO = DAO
        ' This call is required by the designer.
        InitializeComponent()
        optChecking.Checked = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub New()
        InitializeComponent()
        optChecking.Checked = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Copies the record into the controls. Set EditMode first for the button to read Update. An
    ''' AcctType matching none of the three cases leaves the option buttons as they were.
    ''' </summary>
    Public Sub LoadAccountData()
        txtShortDesc.Text = m_roCurrentRec.getFieldAsString("ShortDesc")
        txtURL.Text = m_roCurrentRec.getFieldAsString("Url")
        txtUsername.Text = m_roCurrentRec.getFieldAsString("Username")
        txtPassword.Text = m_roCurrentRec.getFieldAsString("Password")

        Select Case m_roCurrentRec.getFieldAsInt("AcctType")
            Case AccountTypes.CHECKING
                optChecking.Checked = True
                optCredit.Checked = False
                optSavings.Checked = False
            Case AccountTypes.CREDIT_CARD
                optCredit.Checked = True
                optChecking.Checked = False
                optSavings.Checked = False
            Case AccountTypes.SAVINGS
                optSavings.Checked = True
                optCredit.Checked = False
                optChecking.Checked = False
        End Select
        If m_bEditMode Then
            OK_Button.Text = "Update"
        End If
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' In edit mode the record's own name does not count as taken.
        If Not m_bEditMode OrElse txtShortDesc.Text.Trim.ToUpper <> m_roCurrentRec.getFieldAsString("ShortDesc").ToUpper Then
            If Taken(txtShortDesc.Text.Trim) Then
                MessageBox.Show("Please select another short name!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Return
            End If
        End If
        ' Runs after the duplicate check, so a blank name is rejected here only when no stored
        ' name is blank.
        If String.IsNullOrEmpty(txtShortDesc.Text.Trim) Then
            MessageBox.Show("Please enter a name for this account!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        End If
        m_sShortDesc = txtShortDesc.Text.Trim
        m_sURL = txtURL.Text.Trim
        ' Savings is the fallback when neither of the other options is checked.
        If optChecking.Checked Then
            m_iType = AccountTypes.CHECKING
        ElseIf optCredit.Checked Then
            m_iType = AccountTypes.CREDIT_CARD
        Else
            m_iType = AccountTypes.SAVINGS
        End If
        ' Username and password are kept untrimmed, unlike the name and URL.
        m_sUsername = txtUsername.Text
        m_sPassword = txtPassword.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds both the list box and the lookup table from the stored accounts, so it must run
    ''' before Taken can find any names.
    ''' </summary>
    Public Sub LoadCurrentAccounts()
        Dim oAccounts As List(Of Record) = m_DAO.GetAccounts

        lbCurrentAccounts.Items.Clear()
        m_htNames.Clear()

        Dim roTemp As Record
        For Each roTemp In oAccounts
            lbCurrentAccounts.Items.Add(roTemp.getFieldAsString("ShortDesc"))
            m_htNames.Add(roTemp.getFieldAsString("ShortDesc").ToUpper, roTemp.getFieldAsString("ShortDesc"))
        Next
    End Sub
    ''' <summary>
    ''' Looks up the text box's current trimmed, uppercased text among the table keys, which gives a
    ''' case-insensitive match.
    ''' </summary>
    Private Function Taken(ByVal sName As String) As Boolean
        If m_htNames.ContainsKey(txtShortDesc.Text.Trim.ToUpper) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Gives live feedback on each key release. OK_Button_Click still repeats the check before
    ''' accepting the name.
    ''' </summary>
    Private Sub txtShortDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtShortDesc.KeyUp
        If Taken(txtShortDesc.Text.Trim.ToUpper) Then
            lblError.Text = txtShortDesc.Text.Trim + " is already in use!"
            lblError.Visible = True
        Else
            lblError.Visible = False
        End If
    End Sub
End Class
