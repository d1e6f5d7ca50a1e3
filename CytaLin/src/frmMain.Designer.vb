Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupDataFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeSourceSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositIncomeSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReconcileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintBalanceCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvelopeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddEnvelopeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteEnvelopeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuyNowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvelopesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeSourcesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReconcileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cMenuEnvelopes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddEnvelopeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteEnvelopeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ilFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddAccount = New System.Windows.Forms.ToolStripButton()
        Me.tsbEditAccount = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddEnvelope = New System.Windows.Forms.ToolStripButton()
        Me.tsbBalance = New System.Windows.Forms.ToolStripButton()
        Me.tslbDepositWizard = New System.Windows.Forms.ToolStripButton()
        Me.tsbDepositPaycheck = New System.Windows.Forms.ToolStripButton()
        Me.tsbFind = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintFolderCard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbView = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.tmrStartup = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslDataSource = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslStatusMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sfdSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.cmAllTransactions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblEnvBalance = New System.Windows.Forms.Label()
        Me.lblAcctBalance = New System.Windows.Forms.Label()
        Me.lvAccounts = New System.Windows.Forms.ListView()
        Me.cMenuAccounts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddAccountToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvEnvelopes = New System.Windows.Forms.ListView()
        Me.ilFoldersSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbEnvelopes = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPayTo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTransDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtChkNo = New System.Windows.Forms.TextBox()
        Me.cmdDeleteTransaction = New System.Windows.Forms.Button()
        Me.cmdAddTransaction = New System.Windows.Forms.Button()
        Me.tcBottom = New System.Windows.Forms.TabControl()
        Me.tpTransactions = New System.Windows.Forms.TabPage()
        Me.dgvTransactions = New System.Windows.Forms.DataGridView()
        Me.tpEnvHistory = New System.Windows.Forms.TabPage()
        Me.dgvEnvHistory = New System.Windows.Forms.DataGridView()
        Me.cmsFolderView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LargeIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmallIconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sfdBackupFile = New System.Windows.Forms.SaveFileDialog()
        Me.CytaLinDataSet1 = New CytaLinDataSet()
        Me.CalendarColumn1 = New CalendarColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteAccountToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.cMenuEnvelopes.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.cmAllTransactions.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.cMenuAccounts.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tcBottom.SuspendLayout()
        Me.tpTransactions.SuspendLayout()
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEnvHistory.SuspendLayout()
        CType(Me.dgvEnvHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFolderView.SuspendLayout()
        CType(Me.CytaLinDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.AccountsToolStripMenuItem1, Me.EnvelopeToolStripMenuItem, Me.ToolsToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(967, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.CloseFileToolStripMenuItem, Me.BackupDataFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Image = CType(resources.GetObject("OpenFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.OpenFileToolStripMenuItem.Text = "Open File"
        '
        'CloseFileToolStripMenuItem
        '
        Me.CloseFileToolStripMenuItem.Image = CType(resources.GetObject("CloseFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseFileToolStripMenuItem.Name = "CloseFileToolStripMenuItem"
        Me.CloseFileToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CloseFileToolStripMenuItem.Text = "Close File"
        '
        'BackupDataFileToolStripMenuItem
        '
        Me.BackupDataFileToolStripMenuItem.Image = CType(resources.GetObject("BackupDataFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackupDataFileToolStripMenuItem.Name = "BackupDataFileToolStripMenuItem"
        Me.BackupDataFileToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.BackupDataFileToolStripMenuItem.Text = "Backup Data File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'AccountsToolStripMenuItem1
        '
        Me.AccountsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAccountToolStripMenuItem, Me.EditAccountToolStripMenuItem, Me.DeleteAccountToolStripMenuItem, Me.IncomeSourceSetupToolStripMenuItem, Me.DepositIncomeSourceToolStripMenuItem, Me.ReconcileToolStripMenuItem1, Me.PrintBalanceCardToolStripMenuItem})
        Me.AccountsToolStripMenuItem1.Name = "AccountsToolStripMenuItem1"
        Me.AccountsToolStripMenuItem1.Size = New System.Drawing.Size(69, 20)
        Me.AccountsToolStripMenuItem1.Text = "Accounts"
        '
        'AddAccountToolStripMenuItem
        '
        Me.AddAccountToolStripMenuItem.Image = CType(resources.GetObject("AddAccountToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddAccountToolStripMenuItem.Name = "AddAccountToolStripMenuItem"
        Me.AddAccountToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AddAccountToolStripMenuItem.Text = "Add Account"
        '
        'EditAccountToolStripMenuItem
        '
        Me.EditAccountToolStripMenuItem.Image = CType(resources.GetObject("EditAccountToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditAccountToolStripMenuItem.Name = "EditAccountToolStripMenuItem"
        Me.EditAccountToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EditAccountToolStripMenuItem.Text = "Edit Account"
        '
        'DeleteAccountToolStripMenuItem
        '
        Me.DeleteAccountToolStripMenuItem.Image = CType(resources.GetObject("DeleteAccountToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteAccountToolStripMenuItem.Name = "DeleteAccountToolStripMenuItem"
        Me.DeleteAccountToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DeleteAccountToolStripMenuItem.Text = "Delete Account"
        '
        'IncomeSourceSetupToolStripMenuItem
        '
        Me.IncomeSourceSetupToolStripMenuItem.Image = CType(resources.GetObject("IncomeSourceSetupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IncomeSourceSetupToolStripMenuItem.Name = "IncomeSourceSetupToolStripMenuItem"
        Me.IncomeSourceSetupToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.IncomeSourceSetupToolStripMenuItem.Text = "Income Source Setup"
        '
        'DepositIncomeSourceToolStripMenuItem
        '
        Me.DepositIncomeSourceToolStripMenuItem.Image = CType(resources.GetObject("DepositIncomeSourceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DepositIncomeSourceToolStripMenuItem.Name = "DepositIncomeSourceToolStripMenuItem"
        Me.DepositIncomeSourceToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DepositIncomeSourceToolStripMenuItem.Text = "Deposit Income Source"
        '
        'ReconcileToolStripMenuItem1
        '
        Me.ReconcileToolStripMenuItem1.Image = CType(resources.GetObject("ReconcileToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ReconcileToolStripMenuItem1.Name = "ReconcileToolStripMenuItem1"
        Me.ReconcileToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.ReconcileToolStripMenuItem1.Text = "Reconcile"
        '
        'PrintBalanceCardToolStripMenuItem
        '
        Me.PrintBalanceCardToolStripMenuItem.Image = CType(resources.GetObject("PrintBalanceCardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintBalanceCardToolStripMenuItem.Name = "PrintBalanceCardToolStripMenuItem"
        Me.PrintBalanceCardToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PrintBalanceCardToolStripMenuItem.Text = "Print Balance Card"
        '
        'EnvelopeToolStripMenuItem
        '
        Me.EnvelopeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddEnvelopeToolStripMenuItem1, Me.DeleteEnvelopeToolStripMenuItem})
        Me.EnvelopeToolStripMenuItem.Name = "EnvelopeToolStripMenuItem"
        Me.EnvelopeToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.EnvelopeToolStripMenuItem.Text = "Folder"
        '
        'AddEnvelopeToolStripMenuItem1
        '
        Me.AddEnvelopeToolStripMenuItem1.Image = CType(resources.GetObject("AddEnvelopeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AddEnvelopeToolStripMenuItem1.Name = "AddEnvelopeToolStripMenuItem1"
        Me.AddEnvelopeToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.AddEnvelopeToolStripMenuItem1.Text = "Add Folder"
        '
        'DeleteEnvelopeToolStripMenuItem
        '
        Me.DeleteEnvelopeToolStripMenuItem.Image = CType(resources.GetObject("DeleteEnvelopeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteEnvelopeToolStripMenuItem.Name = "DeleteEnvelopeToolStripMenuItem"
        Me.DeleteEnvelopeToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.DeleteEnvelopeToolStripMenuItem.Text = "Delete Folder"
        '
        'ToolsToolStripMenuItem1
        '
        Me.ToolsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindToolStripMenuItem, Me.CalculatorToolStripMenuItem})
        Me.ToolsToolStripMenuItem1.Name = "ToolsToolStripMenuItem1"
        Me.ToolsToolStripMenuItem1.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem1.Text = "Tools"
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Image = CType(resources.GetObject("FindToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.FindToolStripMenuItem.Text = "Find"
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Image = CType(resources.GetObject("CalculatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CalculatorToolStripMenuItem.Text = "Calculator"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.BuyNowToolStripMenuItem1, Me.AboutToolStripMenuItem2, Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'BuyNowToolStripMenuItem1
        '
        Me.BuyNowToolStripMenuItem1.Image = CType(resources.GetObject("BuyNowToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.BuyNowToolStripMenuItem1.Name = "BuyNowToolStripMenuItem1"
        Me.BuyNowToolStripMenuItem1.Size = New System.Drawing.Size(314, 22)
        Me.BuyNowToolStripMenuItem1.Text = "Buy Now"
        '
        'AboutToolStripMenuItem2
        '
        Me.AboutToolStripMenuItem2.Image = CType(resources.GetObject("AboutToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem2.Name = "AboutToolStripMenuItem2"
        Me.AboutToolStripMenuItem2.Size = New System.Drawing.Size(314, 22)
        Me.AboutToolStripMenuItem2.Text = "About"
        '
        'CheckForUpdatesInternetAccessRequiredToolStripMenuItem
        '
        Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Image = CType(resources.GetObject("CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Name = "CheckForUpdatesInternetAccessRequiredToolStripMenuItem"
        Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.CheckForUpdatesInternetAccessRequiredToolStripMenuItem.Text = "Check For Updates (Internet Access Required)"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AccountsToolStripMenuItem
        '
        Me.AccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindTransactionToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.AccountsToolStripMenuItem.Text = "Edit"
        '
        'FindTransactionToolStripMenuItem
        '
        Me.FindTransactionToolStripMenuItem.Name = "FindTransactionToolStripMenuItem"
        Me.FindTransactionToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FindTransactionToolStripMenuItem.Text = "Find Transaction"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnvelopesToolStripMenuItem, Me.IncomeSourcesToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.SetupToolStripMenuItem.Text = "Setup"
        '
        'EnvelopesToolStripMenuItem
        '
        Me.EnvelopesToolStripMenuItem.Name = "EnvelopesToolStripMenuItem"
        Me.EnvelopesToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.EnvelopesToolStripMenuItem.Text = "Envelopes"
        '
        'IncomeSourcesToolStripMenuItem
        '
        Me.IncomeSourcesToolStripMenuItem.Name = "IncomeSourcesToolStripMenuItem"
        Me.IncomeSourcesToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.IncomeSourcesToolStripMenuItem.Text = "Income Sources"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepositToolStripMenuItem, Me.ReconcileToolStripMenuItem, Me.ReportsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'DepositToolStripMenuItem
        '
        Me.DepositToolStripMenuItem.Name = "DepositToolStripMenuItem"
        Me.DepositToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.DepositToolStripMenuItem.Text = "Deposit"
        '
        'ReconcileToolStripMenuItem
        '
        Me.ReconcileToolStripMenuItem.Name = "ReconcileToolStripMenuItem"
        Me.ReconcileToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ReconcileToolStripMenuItem.Text = "Reconcile"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ViewHelpToolStripMenuItem.Text = "View Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'cMenuEnvelopes
        '
        Me.cMenuEnvelopes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddEnvelopeToolStripMenuItem, Me.DeleteEnvelopeToolStripMenuItem1})
        Me.cMenuEnvelopes.Name = "cMenuEnvelopes"
        Me.cMenuEnvelopes.Size = New System.Drawing.Size(144, 48)
        '
        'AddEnvelopeToolStripMenuItem
        '
        Me.AddEnvelopeToolStripMenuItem.Image = CType(resources.GetObject("AddEnvelopeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddEnvelopeToolStripMenuItem.Name = "AddEnvelopeToolStripMenuItem"
        Me.AddEnvelopeToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AddEnvelopeToolStripMenuItem.Text = "Add Folder"
        '
        'DeleteEnvelopeToolStripMenuItem1
        '
        Me.DeleteEnvelopeToolStripMenuItem1.Image = CType(resources.GetObject("DeleteEnvelopeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DeleteEnvelopeToolStripMenuItem1.Name = "DeleteEnvelopeToolStripMenuItem1"
        Me.DeleteEnvelopeToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.DeleteEnvelopeToolStripMenuItem1.Text = "Delete Folder"
        '
        'ilFolders
        '
        Me.ilFolders.ImageStream = CType(resources.GetObject("ilFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilFolders.TransparentColor = System.Drawing.Color.Transparent
        Me.ilFolders.Images.SetKeyName(0, "Crystal_Clear_filesystem_folder_grey.png")
        Me.ilFolders.Images.SetKeyName(1, "Crystal_Clear_filesystem_folder_grey_open.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.tsbAddAccount, Me.tsbEditAccount, Me.ToolStripButton9, Me.tsbAddEnvelope, Me.tsbBalance, Me.tslbDepositWizard, Me.tsbDepositPaycheck, Me.tsbFind, Me.tsbPrintFolderCard, Me.ToolStripSeparator1, Me.tsbView})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(967, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "Configure"
        Me.ToolStripButton8.ToolTipText = "Configure"
        Me.ToolStripButton8.Visible = False
        '
        'tsbAddAccount
        '
        Me.tsbAddAccount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddAccount.Image = CType(resources.GetObject("tsbAddAccount.Image"), System.Drawing.Image)
        Me.tsbAddAccount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddAccount.Name = "tsbAddAccount"
        Me.tsbAddAccount.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddAccount.Text = "Add Account"
        '
        'tsbEditAccount
        '
        Me.tsbEditAccount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditAccount.Image = CType(resources.GetObject("tsbEditAccount.Image"), System.Drawing.Image)
        Me.tsbEditAccount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEditAccount.Name = "tsbEditAccount"
        Me.tsbEditAccount.Size = New System.Drawing.Size(23, 22)
        Me.tsbEditAccount.Text = "Edit Account"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "Reports"
        Me.ToolStripButton9.ToolTipText = "Reports"
        '
        'tsbAddEnvelope
        '
        Me.tsbAddEnvelope.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddEnvelope.Image = CType(resources.GetObject("tsbAddEnvelope.Image"), System.Drawing.Image)
        Me.tsbAddEnvelope.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddEnvelope.Name = "tsbAddEnvelope"
        Me.tsbAddEnvelope.Size = New System.Drawing.Size(23, 22)
        Me.tsbAddEnvelope.Text = "Add Envelope"
        '
        'tsbBalance
        '
        Me.tsbBalance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBalance.Image = CType(resources.GetObject("tsbBalance.Image"), System.Drawing.Image)
        Me.tsbBalance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBalance.Name = "tsbBalance"
        Me.tsbBalance.Size = New System.Drawing.Size(23, 22)
        Me.tsbBalance.Text = "Balance"
        '
        'tslbDepositWizard
        '
        Me.tslbDepositWizard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbDepositWizard.Image = CType(resources.GetObject("tslbDepositWizard.Image"), System.Drawing.Image)
        Me.tslbDepositWizard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbDepositWizard.Name = "tslbDepositWizard"
        Me.tslbDepositWizard.Size = New System.Drawing.Size(23, 22)
        Me.tslbDepositWizard.Text = "Income Source Setup"
        Me.tslbDepositWizard.ToolTipText = "Create / Edit your paycheck and other income sources."
        '
        'tsbDepositPaycheck
        '
        Me.tsbDepositPaycheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDepositPaycheck.Image = CType(resources.GetObject("tsbDepositPaycheck.Image"), System.Drawing.Image)
        Me.tsbDepositPaycheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDepositPaycheck.Name = "tsbDepositPaycheck"
        Me.tsbDepositPaycheck.Size = New System.Drawing.Size(23, 22)
        Me.tsbDepositPaycheck.Text = "Deposit"
        Me.tsbDepositPaycheck.ToolTipText = "Deposit one of your predefined income sources"
        '
        'tsbFind
        '
        Me.tsbFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFind.Image = CType(resources.GetObject("tsbFind.Image"), System.Drawing.Image)
        Me.tsbFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFind.Name = "tsbFind"
        Me.tsbFind.Size = New System.Drawing.Size(23, 22)
        Me.tsbFind.Text = "Find (Search)"
        '
        'tsbPrintFolderCard
        '
        Me.tsbPrintFolderCard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintFolderCard.Image = CType(resources.GetObject("tsbPrintFolderCard.Image"), System.Drawing.Image)
        Me.tsbPrintFolderCard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintFolderCard.Name = "tsbPrintFolderCard"
        Me.tsbPrintFolderCard.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintFolderCard.Text = "Print Balance Card"
        Me.tsbPrintFolderCard.ToolTipText = "Print Folder Balance Card for your wallet or purse"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbView
        '
        Me.tsbView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbView.Image = CType(resources.GetObject("tsbView.Image"), System.Drawing.Image)
        Me.tsbView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbView.Name = "tsbView"
        Me.tsbView.Size = New System.Drawing.Size(23, 22)
        Me.tsbView.Text = "Toggle View"
        Me.tsbView.ToolTipText = "Toggle Folder View"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'tmrStartup
        '
        Me.tmrStartup.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslDataSource, Me.tsslStatusMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(967, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslDataSource
        '
        Me.tsslDataSource.Name = "tsslDataSource"
        Me.tsslDataSource.Size = New System.Drawing.Size(0, 17)
        '
        'tsslStatusMessage
        '
        Me.tsslStatusMessage.Name = "tsslStatusMessage"
        Me.tsslStatusMessage.Size = New System.Drawing.Size(88, 17)
        Me.tsslStatusMessage.Text = "Status Message"
        '
        'tmrStatus
        '
        Me.tmrStatus.Interval = 10000
        '
        'cmAllTransactions
        '
        Me.cmAllTransactions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteTransactionToolStripMenuItem})
        Me.cmAllTransactions.Name = "cmAllTransactions"
        Me.cmAllTransactions.Size = New System.Drawing.Size(173, 26)
        '
        'DeleteTransactionToolStripMenuItem
        '
        Me.DeleteTransactionToolStripMenuItem.Image = CType(resources.GetObject("DeleteTransactionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteTransactionToolStripMenuItem.Name = "DeleteTransactionToolStripMenuItem"
        Me.DeleteTransactionToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DeleteTransactionToolStripMenuItem.Text = "Delete Transaction"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 52)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblEnvBalance)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAcctBalance)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvAccounts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvEnvelopes)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tcBottom)
        Me.SplitContainer1.Size = New System.Drawing.Size(967, 653)
        Me.SplitContainer1.SplitterDistance = 229
        Me.SplitContainer1.TabIndex = 10
        '
        'lblEnvBalance
        '
        Me.lblEnvBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEnvBalance.AutoSize = True
        Me.lblEnvBalance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvBalance.ForeColor = System.Drawing.Color.Green
        Me.lblEnvBalance.Location = New System.Drawing.Point(264, 209)
        Me.lblEnvBalance.Name = "lblEnvBalance"
        Me.lblEnvBalance.Size = New System.Drawing.Size(142, 16)
        Me.lblEnvBalance.TabIndex = 13
        Me.lblEnvBalance.Text = "Envelope Balance:"
        '
        'lblAcctBalance
        '
        Me.lblAcctBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAcctBalance.AutoSize = True
        Me.lblAcctBalance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcctBalance.ForeColor = System.Drawing.Color.Green
        Me.lblAcctBalance.Location = New System.Drawing.Point(10, 209)
        Me.lblAcctBalance.Name = "lblAcctBalance"
        Me.lblAcctBalance.Size = New System.Drawing.Size(107, 16)
        Me.lblAcctBalance.TabIndex = 12
        Me.lblAcctBalance.Text = "Acct Balance:"
        '
        'lvAccounts
        '
        Me.lvAccounts.AllowDrop = True
        Me.lvAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvAccounts.ContextMenuStrip = Me.cMenuAccounts
        Me.lvAccounts.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAccounts.FullRowSelect = True
        Me.lvAccounts.GridLines = True
        Me.lvAccounts.LargeImageList = Me.ilFolders
        Me.lvAccounts.Location = New System.Drawing.Point(12, 3)
        Me.lvAccounts.MultiSelect = False
        Me.lvAccounts.Name = "lvAccounts"
        Me.lvAccounts.Size = New System.Drawing.Size(252, 203)
        Me.lvAccounts.TabIndex = 11
        Me.lvAccounts.UseCompatibleStateImageBehavior = False
        '
        'cMenuAccounts
        '
        Me.cMenuAccounts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAccountToolStripMenuItem1, Me.DeleteAccountToolStripMenuItem1})
        Me.cMenuAccounts.Name = "cMenuAccounts"
        Me.cMenuAccounts.Size = New System.Drawing.Size(156, 70)
        '
        'AddAccountToolStripMenuItem1
        '
        Me.AddAccountToolStripMenuItem1.Name = "AddAccountToolStripMenuItem1"
        Me.AddAccountToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.AddAccountToolStripMenuItem1.Text = "Add Account"
        '
        'lvEnvelopes
        '
        Me.lvEnvelopes.AllowDrop = True
        Me.lvEnvelopes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvEnvelopes.BackColor = System.Drawing.SystemColors.Control
        Me.lvEnvelopes.ContextMenuStrip = Me.cMenuEnvelopes
        Me.lvEnvelopes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvEnvelopes.FullRowSelect = True
        Me.lvEnvelopes.LargeImageList = Me.ilFolders
        Me.lvEnvelopes.Location = New System.Drawing.Point(267, 3)
        Me.lvEnvelopes.Name = "lvEnvelopes"
        Me.lvEnvelopes.Size = New System.Drawing.Size(693, 203)
        Me.lvEnvelopes.SmallImageList = Me.ilFoldersSmall
        Me.lvEnvelopes.TabIndex = 10
        Me.lvEnvelopes.TileSize = New System.Drawing.Size(200, 80)
        Me.lvEnvelopes.UseCompatibleStateImageBehavior = False
        '
        'ilFoldersSmall
        '
        Me.ilFoldersSmall.ImageStream = CType(resources.GetObject("ilFoldersSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilFoldersSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilFoldersSmall.Images.SetKeyName(0, "Crystal_Clear_filesystem_folder_grey.png")
        Me.ilFoldersSmall.Images.SetKeyName(1, "Crystal_Clear_filesystem_folder_grey_open.png")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.lblBalance)
        Me.GroupBox1.Controls.Add(Me.cmbType)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAmount)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbEnvelopes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPayTo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpTransDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtChkNo)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteTransaction)
        Me.GroupBox1.Controls.Add(Me.cmdAddTransaction)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 313)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(939, 100)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transaction Entry"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(500, 75)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(248, 13)
        Me.LinkLabel2.TabIndex = 16
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = " Please purchase to continue using Money Folders!"
        Me.LinkLabel2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(500, 58)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(263, 13)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "You have met the 250 transaction limit for the free trial."
        Me.LinkLabel1.Visible = False
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(580, 16)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(98, 13)
        Me.lblBalance.TabIndex = 14
        Me.lblBalance.Text = "$0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"CREDIT", "DEBIT"})
        Me.cmbType.Location = New System.Drawing.Point(7, 33)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(85, 21)
        Me.cmbType.TabIndex = 13
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(272, 72)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(222, 20)
        Me.txtMemo.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(269, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Memo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(684, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(687, 32)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtAmount.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(497, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Folder"
        '
        'cbEnvelopes
        '
        Me.cbEnvelopes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnvelopes.FormattingEnabled = True
        Me.cbEnvelopes.Location = New System.Drawing.Point(500, 32)
        Me.cbEnvelopes.Name = "cbEnvelopes"
        Me.cbEnvelopes.Size = New System.Drawing.Size(181, 21)
        Me.cbEnvelopes.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(269, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "To"
        '
        'txtPayTo
        '
        Me.txtPayTo.Location = New System.Drawing.Point(272, 33)
        Me.txtPayTo.Name = "txtPayTo"
        Me.txtPayTo.Size = New System.Drawing.Size(222, 20)
        Me.txtPayTo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Date"
        '
        'dtpTransDate
        '
        Me.dtpTransDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTransDate.Location = New System.Drawing.Point(170, 33)
        Me.dtpTransDate.Name = "dtpTransDate"
        Me.dtpTransDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpTransDate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(98, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Check No"
        '
        'txtChkNo
        '
        Me.txtChkNo.Location = New System.Drawing.Point(98, 33)
        Me.txtChkNo.Name = "txtChkNo"
        Me.txtChkNo.Size = New System.Drawing.Size(66, 20)
        Me.txtChkNo.TabIndex = 2
        '
        'cmdDeleteTransaction
        '
        Me.cmdDeleteTransaction.Image = CType(resources.GetObject("cmdDeleteTransaction.Image"), System.Drawing.Image)
        Me.cmdDeleteTransaction.Location = New System.Drawing.Point(793, 53)
        Me.cmdDeleteTransaction.Name = "cmdDeleteTransaction"
        Me.cmdDeleteTransaction.Size = New System.Drawing.Size(44, 23)
        Me.cmdDeleteTransaction.TabIndex = 9
        Me.cmdDeleteTransaction.UseVisualStyleBackColor = True
        '
        'cmdAddTransaction
        '
        Me.cmdAddTransaction.Image = CType(resources.GetObject("cmdAddTransaction.Image"), System.Drawing.Image)
        Me.cmdAddTransaction.Location = New System.Drawing.Point(793, 28)
        Me.cmdAddTransaction.Name = "cmdAddTransaction"
        Me.cmdAddTransaction.Size = New System.Drawing.Size(44, 23)
        Me.cmdAddTransaction.TabIndex = 8
        Me.cmdAddTransaction.UseVisualStyleBackColor = True
        '
        'tcBottom
        '
        Me.tcBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcBottom.Controls.Add(Me.tpTransactions)
        Me.tcBottom.Controls.Add(Me.tpEnvHistory)
        Me.tcBottom.Location = New System.Drawing.Point(12, 5)
        Me.tcBottom.Name = "tcBottom"
        Me.tcBottom.SelectedIndex = 0
        Me.tcBottom.Size = New System.Drawing.Size(939, 302)
        Me.tcBottom.TabIndex = 8
        '
        'tpTransactions
        '
        Me.tpTransactions.Controls.Add(Me.dgvTransactions)
        Me.tpTransactions.Location = New System.Drawing.Point(4, 22)
        Me.tpTransactions.Name = "tpTransactions"
        Me.tpTransactions.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTransactions.Size = New System.Drawing.Size(931, 276)
        Me.tpTransactions.TabIndex = 0
        Me.tpTransactions.Text = "All Transactions"
        Me.tpTransactions.UseVisualStyleBackColor = True
        '
        'dgvTransactions
        '
        Me.dgvTransactions.AllowUserToAddRows = False
        Me.dgvTransactions.AllowUserToDeleteRows = False
        Me.dgvTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTransactions.ContextMenuStrip = Me.cmAllTransactions
        Me.dgvTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTransactions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTransactions.Location = New System.Drawing.Point(3, 3)
        Me.dgvTransactions.Name = "dgvTransactions"
        Me.dgvTransactions.Size = New System.Drawing.Size(925, 270)
        Me.dgvTransactions.TabIndex = 0
        '
        'tpEnvHistory
        '
        Me.tpEnvHistory.Controls.Add(Me.dgvEnvHistory)
        Me.tpEnvHistory.Location = New System.Drawing.Point(4, 22)
        Me.tpEnvHistory.Name = "tpEnvHistory"
        Me.tpEnvHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEnvHistory.Size = New System.Drawing.Size(931, 276)
        Me.tpEnvHistory.TabIndex = 1
        Me.tpEnvHistory.Text = "Envelope History"
        Me.tpEnvHistory.UseVisualStyleBackColor = True
        '
        'dgvEnvHistory
        '
        Me.dgvEnvHistory.AllowUserToAddRows = False
        Me.dgvEnvHistory.AllowUserToDeleteRows = False
        Me.dgvEnvHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEnvHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEnvHistory.Location = New System.Drawing.Point(3, 3)
        Me.dgvEnvHistory.Name = "dgvEnvHistory"
        Me.dgvEnvHistory.Size = New System.Drawing.Size(925, 270)
        Me.dgvEnvHistory.TabIndex = 1
        '
        'cmsFolderView
        '
        Me.cmsFolderView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LargeIconToolStripMenuItem, Me.SmallIconToolStripMenuItem, Me.DetailToolStripMenuItem, Me.ListToolStripMenuItem, Me.TileToolStripMenuItem})
        Me.cmsFolderView.Name = "cmsFolderView"
        Me.cmsFolderView.Size = New System.Drawing.Size(130, 114)
        '
        'LargeIconToolStripMenuItem
        '
        Me.LargeIconToolStripMenuItem.Image = CType(resources.GetObject("LargeIconToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LargeIconToolStripMenuItem.Name = "LargeIconToolStripMenuItem"
        Me.LargeIconToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.LargeIconToolStripMenuItem.Text = "Large Icon"
        '
        'SmallIconToolStripMenuItem
        '
        Me.SmallIconToolStripMenuItem.Image = CType(resources.GetObject("SmallIconToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SmallIconToolStripMenuItem.Name = "SmallIconToolStripMenuItem"
        Me.SmallIconToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.SmallIconToolStripMenuItem.Text = "Small Icon"
        '
        'DetailToolStripMenuItem
        '
        Me.DetailToolStripMenuItem.Image = CType(resources.GetObject("DetailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DetailToolStripMenuItem.Name = "DetailToolStripMenuItem"
        Me.DetailToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.DetailToolStripMenuItem.Text = "Detail"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Image = CType(resources.GetObject("ListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ListToolStripMenuItem.Text = "List"
        '
        'TileToolStripMenuItem
        '
        Me.TileToolStripMenuItem.Image = CType(resources.GetObject("TileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TileToolStripMenuItem.Name = "TileToolStripMenuItem"
        Me.TileToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.TileToolStripMenuItem.Text = "Tile"
        '
        'CytaLinDataSet1
        '
        Me.CytaLinDataSet1.DataSetName = "CytaLinDataSet1"
        Me.CytaLinDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CalendarColumn1
        '
        Me.CalendarColumn1.HeaderText = "Date"
        Me.CalendarColumn1.Name = "CalendarColumn1"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Check #"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Leave blank if electronic transaction"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Pay To"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Memo"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "CurrentBalance"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 19
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 85
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Envelope"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "CurrentBalance"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 19
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CheckNum"
        Me.DataGridViewTextBoxColumn8.HeaderText = "CheckNum"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Date"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "PayTo"
        Me.DataGridViewTextBoxColumn10.HeaderText = "PayTo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Memo"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Memo"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Envelope"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Envelope"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Amount"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Account"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Account"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Cleared"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Cleared"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DeleteAccountToolStripMenuItem1
        '
        Me.DeleteAccountToolStripMenuItem1.Name = "DeleteAccountToolStripMenuItem1"
        Me.DeleteAccountToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.DeleteAccountToolStripMenuItem1.Text = "Delete Account"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 730)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Money Folders - Personal Finance Software"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.cMenuEnvelopes.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cmAllTransactions.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.cMenuAccounts.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tcBottom.ResumeLayout(False)
        Me.tpTransactions.ResumeLayout(False)
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEnvHistory.ResumeLayout(False)
        CType(Me.dgvEnvHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFolderView.ResumeLayout(False)
        CType(Me.CytaLinDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
