''' <summary>
''' A start-up chooser that lets the user pick a data file in one of three ways: open an existing
''' file, name a new one to create, or reopen one of six recent files kept in settings. Each
''' successful path stores the chosen path and closes the form. The caller then reads SelectedFile,
''' CreateFile and bDontAsk. An empty SelectedFile means nothing was chosen.
''' </summary>
Public Class frmChooseFile


#Region "MEMBERS"
    Private m_sSelectedFile As String = String.Empty
    Private m_bCreateFile As Boolean = False
    Private m_bDontAsk As Boolean = False
#End Region


#Region "PROPERTIES"

    ''' <summary>
    ''' Reads the check box on every call, so the value reflects its state when the form closed.
    ''' </summary>
    Public ReadOnly Property bDontAsk() As Boolean
        Get
            Return Me.chkDontAsk.Checked
        End Get
    End Property
#End Region



    Private Sub cmdOpenExistingFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenExistingFile.Click
        ofdOpen.CheckFileExists = True
        ofdOpen.CheckPathExists = True
        ofdOpen.DefaultExt = ".mfdb"
        ofdOpen.Multiselect = False
        ofdOpen.RestoreDirectory = True
        ofdOpen.Title = "Choose Money Folders Data File"
        ofdOpen.InitialDirectory = Application.StartupPath

        ' On cancel nothing changes and the form stays open, so the user can try another option.
        If ofdOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_sSelectedFile = ofdOpen.FileName
            Me.Close()
        End If

    End Sub

    Public Function CreateFile() As Boolean
        Return m_bCreateFile
    End Function

    Public Function SelectedFile() As String
        Return m_sSelectedFile
    End Function

    Private Sub cmdCreateNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateNewFile.Click
        sfdSave.AddExtension = True
        sfdSave.AutoUpgradeEnabled = True
        sfdSave.DefaultExt = "mfdb"
        sfdSave.Filter = "Money Folders File (*.mfdb)|*.mfdb"
        If sfdSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            m_sSelectedFile = sfdSave.FileName
            ' Only this path sets the flag, telling the caller to create a new file at
            ' SelectedFile rather than open one.
            m_bCreateFile = True
        Else
            ' Cancelling clears both values, so the caller sees no selection and no pending
            ' create.
            m_sSelectedFile = ""
            m_bCreateFile = False
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub frmChooseFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRecentFiles()
    End Sub


    Private Sub loadRecentFiles()
        cmbRecentFiles.Items.Clear()

        ' All six slots are added, even empty ones, so list positions match the setting numbers.
        ' Replace strips the prefix: a stored "DATASOURCE=books.mfdb" shows as "books.mfdb".
        cmbRecentFiles.Items.Add(My.Settings.RecentFile1.Replace("DATASOURCE=", ""))
        cmbRecentFiles.Items.Add(My.Settings.RecentFile2.Replace("DATASOURCE=", ""))
        cmbRecentFiles.Items.Add(My.Settings.RecentFile3.Replace("DATASOURCE=", ""))
        cmbRecentFiles.Items.Add(My.Settings.RecentFile4.Replace("DATASOURCE=", ""))
        cmbRecentFiles.Items.Add(My.Settings.RecentFile5.Replace("DATASOURCE=", ""))
        cmbRecentFiles.Items.Add(My.Settings.RecentFile6.Replace("DATASOURCE=", ""))
    End Sub

    Private Sub cmdOpenRecent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenRecent.Click
        If cmbRecentFiles.SelectedIndex < 0 Then
            MessageBox.Show("Please select an entry from the recent list!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        m_sSelectedFile = cmbRecentFiles.Items(cmbRecentFiles.SelectedIndex).ToString

        ' Empty slots can still be selected. When one is rejected, m_sSelectedFile has already
        ' been overwritten with the empty string.
        If String.IsNullOrEmpty(m_sSelectedFile) Then
            MessageBox.Show("Please select an entry from the recent list!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Closing a dialog only hides it, so the form and its state stay readable through
        ' SelectedFile, CreateFile and bDontAsk.
        Me.Close()

    End Sub
End Class
