' Collects a new envelope name for one account in a modal dialog. Before showing it, the caller
' sets the account name, account number and existing envelope records, then reads sNewEnvelopeName
' once DialogResult is OK. On load, the existing names are listed for reference, and OK stays
' disabled until the name box passes validation.
Imports DataAccessObject
Public Class dlgAddEnvelope

    Private m_iAccount As Integer
    ''' <summary>
    ''' Must be assigned before the form loads, because LoadEnvelopes enumerates it. Each record
    ''' supplies its display text from the "sName" field.
    ''' </summary>
    Private m_alEnvelopes As List(Of DataAccessObject.Record)
    Private m_sCurrentAccountName As String

    Public ReadOnly Property sNewEnvelopeName()
        Get
            Return (txtNewEnvelopeName.Text)
        End Get
    End Property

    Public Property sAccountName()
        Get
            Return (m_sCurrentAccountName)
        End Get
        Set(value)
            m_sCurrentAccountName = value
            txtCurAccount.Text = value
        End Set
    End Property

    Public Property iAccount()
        Get
            Return (m_iAccount)
        End Get
        Set(value)
            m_iAccount = value
        End Set
    End Property

    Public Property alEnvelopes()
        Get
            Return (m_alEnvelopes)
        End Get
        Set(value)
            m_alEnvelopes = value
        End Set
    End Property


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgAddEnvelope_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtNewEnvelopeName.Focus()
    End Sub

    Private Sub dlgAddEnvelope_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadEnvelopes()
        ' Only the Validating handler re-enables OK, so an untouched name box cannot be confirmed.
        OK_Button.Enabled = False
        txtNewEnvelopeName.Focus()
    End Sub

    Private Sub LoadEnvelopes()
        Dim rec As DataAccessObject.Record
        Dim itm As ListViewItem
        For Each rec In m_alEnvelopes
            itm = New ListViewItem(rec.getFieldAsString("sName"))
            lvEnvelopes.Items.Add(itm)
        Next

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the name box, so OK turns on only after the user moves off it. A name
    ''' of spaces, such as "  ", is not equal to "" and so counts as entered.
    ''' </summary>
    Private Sub txtNewEnvelopeName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewEnvelopeName.Validating
        If txtNewEnvelopeName.Text = "" Then
            ErrorProvider1.SetError(txtNewEnvelopeName, "Please enter envelope name")
            OK_Button.Enabled = False
        Else
            ErrorProvider1.SetError(txtNewEnvelopeName, "")
            OK_Button.Enabled = True
            OK_Button.Focus()
        End If
    End Sub
End Class
