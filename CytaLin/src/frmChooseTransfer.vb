''' <summary>
''' Shows a folder that is being deleted, with its name and formatted balance, and lets the user
''' pick another folder to receive the transfer. The caller must set EnvToDelete and
''' CurrentEnvelopes before calling Init, because Init and LoadEnvelopes read both. After the dialog
''' closes, Response reads "CANCEL" or "GOOD". ToTransfer carries the chosen record only after
''' "GOOD".
''' </summary>
Public Class frmChooseTransfer

    Private m_DAO As CytaLin.DataAccess
    Private m_roDelEnv As DataAccessObject.Record
    Private m_alEnvelopes As List(Of DataAccessObject.Record)
    ''' <summary>
    ''' Stays empty if the form is closed without either button, such as from the title bar, so
    ''' callers then see neither "CANCEL" nor "GOOD".
    ''' </summary>
    Private m_sRet As String = ""
    Private m_roTransferTo As DataAccessObject.Record

#Region " Public Properties "

    Public ReadOnly Property ToTransfer() As DataAccessObject.Record
        Get
            Return m_roTransferTo
        End Get
    End Property
    Public ReadOnly Property Response() As String
        Get
            Return m_sRet
        End Get
    End Property
    Public Property CurrentEnvelopes() As List(Of DataAccessObject.Record)
        Get
            Return m_alEnvelopes
        End Get
        Set(ByVal value As List(Of DataAccessObject.Record))
            m_alEnvelopes = value
        End Set
    End Property

    Public Property EnvToDelete() As DataAccessObject.Record
        Get
            Return m_roDelEnv
        End Get
        Set(ByVal value As DataAccessObject.Record)
            m_roDelEnv = value
        End Set
    End Property

    Public Property DAO() As DataAccess
        Get
            Return m_DAO
        End Get
        Set(ByVal value As DataAccess)
            m_DAO = value
        End Set
    End Property
#End Region

    Public Sub Init()

        lblDeleteFolder.Text = m_roDelEnv.getFieldAsString("sName")
        ' An unparseable balance displays as an empty label rather than raising.
        lblDeleteBalance.Text = FormatAmount(m_roDelEnv.getFieldAsString("balance"))

        LoadEnvelopes(m_roDelEnv.getFieldAsInt("ident"))
    End Sub

    Private Sub LoadEnvelopes(ByVal iDontLoadMe As Integer)
        Dim li As ListViewItem
        lvEnvToTransfer.View = View.Details
        lvEnvToTransfer.Columns.Clear()
        lvEnvToTransfer.Items.Clear()

        ' One column as wide as the control holds just the folder name.
        lvEnvToTransfer.Columns.Add("Folder", lvEnvToTransfer.Width)

        For Each ro As DataAccessObject.Record In m_alEnvelopes
            ' Skips the record whose ident matches the deleted folder, so a folder with ident 5
            ' being deleted never appears as its own target.
            If ro.getFieldAsInt("ident") <> iDontLoadMe Then
                li = New ListViewItem(ro.getFieldAsString("sName"))
                ' The record rides in Tag so cmdTransfer_Click can recover it from the selection.
                li.Tag = ro
                lvEnvToTransfer.Items.Add(li)
            End If
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_sRet = "CANCEL"
        Me.Close()
    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        If lvEnvToTransfer.SelectedItems.Count < 1 Then
            MessageBox.Show("You must select a folder!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the first selected item counts if several are selected.
        m_roTransferTo = CType(lvEnvToTransfer.SelectedItems(0).Tag, DataAccessObject.Record)

        m_sRet = "GOOD"
        ' Closing a dialog only hides it, so the caller can still read Response and ToTransfer.
        Me.Close()
    End Sub

#Region " Private Helper Functions "

    Private Function FormatAmount(ByVal sAmount As String) As String
        Try
            ' FormatCurrency throws on non-numeric text; the catch turns that into "".
            Return FormatCurrency(sAmount)
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

End Class
