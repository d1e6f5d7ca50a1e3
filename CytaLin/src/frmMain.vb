' Declares part of a partial Windows Forms form class: the menu items, split container, list
' views, tab pages, data grids, input fields, buttons, toolbar buttons, context menus and image
' list that the form's other parts create, arrange and handle. Every field is Friend WithEvents,
' so any code in the same assembly can reach it, and methods elsewhere in the class can attach to
' its events with Handles clauses.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field stays Nothing until it is assigned. Assigning a WithEvents field detaches the
    ''' Handles-bound methods from the old object and attaches them to the new one, so replacing a
    ''' control here also moves its event wiring.
    ''' </summary>
    Friend WithEvents DeleteTransactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblEnvBalance As System.Windows.Forms.Label
    Friend WithEvents lblAcctBalance As System.Windows.Forms.Label
    Friend WithEvents lvAccounts As System.Windows.Forms.ListView
    Friend WithEvents lvEnvelopes As System.Windows.Forms.ListView
    Friend WithEvents tcBottom As System.Windows.Forms.TabControl
    Friend WithEvents tpTransactions As System.Windows.Forms.TabPage
    Friend WithEvents dgvTransactions As System.Windows.Forms.DataGridView
    Friend WithEvents tpEnvHistory As System.Windows.Forms.TabPage
    Friend WithEvents dgvEnvHistory As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbEnvelopes As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPayTo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTransDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtChkNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdDeleteTransaction As System.Windows.Forms.Button
    Friend WithEvents cmdAddTransaction As System.Windows.Forms.Button
    Friend WithEvents tsbBalance As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnvelopeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddEnvelopeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEnvelopeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown from code. Declaring it here does not link it to any list view.
    ''' </summary>
    Friend WithEvents cMenuAccounts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddAccountToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslbDepositWizard As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDepositPaycheck As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbView As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmsFolderView As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LargeIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallIconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList is a component, not a control, so it never goes into a Controls collection. It
    ''' supplies images only to controls whose image list property is set to it.
    ''' </summary>
    Friend WithEvents ilFoldersSmall As System.Windows.Forms.ImageList
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
