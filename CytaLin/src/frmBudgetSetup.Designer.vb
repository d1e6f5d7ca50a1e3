<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudgetSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBudgetSetup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optDelete = New System.Windows.Forms.RadioButton()
        Me.optCreate = New System.Windows.Forms.RadioButton()
        Me.optExisting = New System.Windows.Forms.RadioButton()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmbIncomeSources = New System.Windows.Forms.ComboBox()
        Me.txtIncomeSource = New System.Windows.Forms.TextBox()
        Me.grpEntryArea = New System.Windows.Forms.GroupBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdAmountLeft = New System.Windows.Forms.Button()
        Me.cmdCreateEnvelope = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lvAllocations = New System.Windows.Forms.ListView()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbEnvelopes = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAmountLeft = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtSourceTotalAmount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSourceName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.grpEntryArea.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optDelete)
        Me.GroupBox1.Controls.Add(Me.optCreate)
        Me.GroupBox1.Controls.Add(Me.optExisting)
        Me.GroupBox1.Controls.Add(Me.cmdContinue)
        Me.GroupBox1.Controls.Add(Me.cmbIncomeSources)
        Me.GroupBox1.Controls.Add(Me.txtIncomeSource)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 108)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Income Sources"
        '
        'optDelete
        '
        Me.optDelete.AutoSize = True
        Me.optDelete.Location = New System.Drawing.Point(411, 29)
        Me.optDelete.Name = "optDelete"
        Me.optDelete.Size = New System.Drawing.Size(153, 17)
        Me.optDelete.TabIndex = 8
        Me.optDelete.TabStop = True
        Me.optDelete.Text = "Delete Income Source"
        Me.optDelete.UseVisualStyleBackColor = True
        '
        'optCreate
        '
        Me.optCreate.AutoSize = True
        Me.optCreate.Location = New System.Drawing.Point(222, 29)
        Me.optCreate.Name = "optCreate"
        Me.optCreate.Size = New System.Drawing.Size(183, 17)
        Me.optCreate.TabIndex = 7
        Me.optCreate.TabStop = True
        Me.optCreate.Text = "Create New Income Source"
        Me.optCreate.UseVisualStyleBackColor = True
        '
        'optExisting
        '
        Me.optExisting.AutoSize = True
        Me.optExisting.Location = New System.Drawing.Point(9, 29)
        Me.optExisting.Name = "optExisting"
        Me.optExisting.Size = New System.Drawing.Size(207, 17)
        Me.optExisting.TabIndex = 6
        Me.optExisting.TabStop = True
        Me.optExisting.Text = "Choose Existing Income Source"
        Me.optExisting.UseVisualStyleBackColor = True
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(486, 79)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(75, 23)
        Me.cmdContinue.TabIndex = 5
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'cmbIncomeSources
        '
        Me.cmbIncomeSources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncomeSources.FormattingEnabled = True
        Me.cmbIncomeSources.Location = New System.Drawing.Point(6, 52)
        Me.cmbIncomeSources.Name = "cmbIncomeSources"
        Me.cmbIncomeSources.Size = New System.Drawing.Size(552, 21)
        Me.cmbIncomeSources.TabIndex = 4
        '
        'txtIncomeSource
        '
        Me.txtIncomeSource.Location = New System.Drawing.Point(6, 52)
        Me.txtIncomeSource.MaxLength = 50
        Me.txtIncomeSource.Name = "txtIncomeSource"
        Me.txtIncomeSource.Size = New System.Drawing.Size(552, 21)
        Me.txtIncomeSource.TabIndex = 3
        '
        'grpEntryArea
        '
        Me.grpEntryArea.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEntryArea.Controls.Add(Me.cmdLast)
        Me.grpEntryArea.Controls.Add(Me.cmdAmountLeft)
        Me.grpEntryArea.Controls.Add(Me.cmdCreateEnvelope)
        Me.grpEntryArea.Controls.Add(Me.Label2)
        Me.grpEntryArea.Controls.Add(Me.cmdCancel)
        Me.grpEntryArea.Controls.Add(Me.lvAllocations)
        Me.grpEntryArea.Controls.Add(Me.cmdAdd)
        Me.grpEntryArea.Controls.Add(Me.txtMemo)
        Me.grpEntryArea.Controls.Add(Me.Label7)
        Me.grpEntryArea.Controls.Add(Me.txtAmount)
        Me.grpEntryArea.Controls.Add(Me.Label6)
        Me.grpEntryArea.Controls.Add(Me.cmbEnvelopes)
        Me.grpEntryArea.Controls.Add(Me.GroupBox3)
        Me.grpEntryArea.Controls.Add(Me.Label5)
        Me.grpEntryArea.Controls.Add(Me.txtAmountLeft)
        Me.grpEntryArea.Controls.Add(Me.Label4)
        Me.grpEntryArea.Controls.Add(Me.cmdSave)
        Me.grpEntryArea.Controls.Add(Me.txtSourceTotalAmount)
        Me.grpEntryArea.Controls.Add(Me.Label3)
        Me.grpEntryArea.Controls.Add(Me.txtSourceName)
        Me.grpEntryArea.Controls.Add(Me.Label1)
        Me.grpEntryArea.Enabled = False
        Me.grpEntryArea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEntryArea.Location = New System.Drawing.Point(12, 120)
        Me.grpEntryArea.Name = "grpEntryArea"
        Me.grpEntryArea.Size = New System.Drawing.Size(574, 434)
        Me.grpEntryArea.TabIndex = 1
        Me.grpEntryArea.TabStop = False
        '
        'cmdLast
        '
        Me.cmdLast.Location = New System.Drawing.Point(417, 139)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(19, 23)
        Me.cmdLast.TabIndex = 10
        Me.cmdLast.Text = "L"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'cmdAmountLeft
        '
        Me.cmdAmountLeft.Image = CType(resources.GetObject("cmdAmountLeft.Image"), System.Drawing.Image)
        Me.cmdAmountLeft.Location = New System.Drawing.Point(222, 114)
        Me.cmdAmountLeft.Name = "cmdAmountLeft"
        Me.cmdAmountLeft.Size = New System.Drawing.Size(38, 21)
        Me.cmdAmountLeft.TabIndex = 8
        Me.cmdAmountLeft.UseVisualStyleBackColor = True
        '
        'cmdCreateEnvelope
        '
        Me.cmdCreateEnvelope.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCreateEnvelope.Location = New System.Drawing.Point(339, 88)
        Me.cmdCreateEnvelope.Name = "cmdCreateEnvelope"
        Me.cmdCreateEnvelope.Size = New System.Drawing.Size(132, 23)
        Me.cmdCreateEnvelope.TabIndex = 21
        Me.cmdCreateEnvelope.Text = "Create Folder"
        Me.cmdCreateEnvelope.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(294, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Or"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(410, 405)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lvAllocations
        '
        Me.lvAllocations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAllocations.FullRowSelect = True
        Me.lvAllocations.GridLines = True
        Me.lvAllocations.Location = New System.Drawing.Point(9, 170)
        Me.lvAllocations.Name = "lvAllocations"
        Me.lvAllocations.Size = New System.Drawing.Size(555, 229)
        Me.lvAllocations.TabIndex = 18
        Me.lvAllocations.UseCompatibleStateImageBehavior = False
        Me.lvAllocations.View = System.Windows.Forms.View.Details
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(458, 138)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(106, 23)
        Me.cmdAdd.TabIndex = 11
        Me.cmdAdd.Text = "Add / Update"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtMemo
        '
        Me.txtMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemo.Location = New System.Drawing.Point(120, 141)
        Me.txtMemo.MaxLength = 75
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(291, 21)
        Me.txtMemo.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(37, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Note/Memo:"
        '
        'txtAmount
        '
        Me.txtAmount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmount.Location = New System.Drawing.Point(120, 114)
        Me.txtAmount.MaxLength = 30
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(96, 21)
        Me.txtAmount.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(58, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Amount:"
        '
        'cmbEnvelopes
        '
        Me.cmbEnvelopes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnvelopes.FormattingEnabled = True
        Me.cmbEnvelopes.Location = New System.Drawing.Point(120, 88)
        Me.cmbEnvelopes.Name = "cmbEnvelopes"
        Me.cmbEnvelopes.Size = New System.Drawing.Size(151, 21)
        Me.cmbEnvelopes.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 68)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(563, 11)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Choose Folder:"
        '
        'txtAmountLeft
        '
        Me.txtAmountLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAmountLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAmountLeft.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountLeft.Location = New System.Drawing.Point(157, 407)
        Me.txtAmountLeft.Name = "txtAmountLeft"
        Me.txtAmountLeft.Size = New System.Drawing.Size(100, 21)
        Me.txtAmountLeft.TabIndex = 9
        Me.txtAmountLeft.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 405)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Amount Left to Allocate:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(491, 405)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 20
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtSourceTotalAmount
        '
        Me.txtSourceTotalAmount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSourceTotalAmount.Location = New System.Drawing.Point(106, 41)
        Me.txtSourceTotalAmount.MaxLength = 30
        Me.txtSourceTotalAmount.Name = "txtSourceTotalAmount"
        Me.txtSourceTotalAmount.Size = New System.Drawing.Size(110, 21)
        Me.txtSourceTotalAmount.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Total Amount:"
        '
        'txtSourceName
        '
        Me.txtSourceName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSourceName.Enabled = False
        Me.txtSourceName.Location = New System.Drawing.Point(106, 16)
        Me.txtSourceName.Name = "txtSourceName"
        Me.txtSourceName.Size = New System.Drawing.Size(460, 21)
        Me.txtSourceName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(511, 560)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Note"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'frmBudgetSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 587)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grpEntryArea)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBudgetSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Budget Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpEntryArea.ResumeLayout(False)
        Me.grpEntryArea.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmbIncomeSources As System.Windows.Forms.ComboBox
    Friend WithEvents txtIncomeSource As System.Windows.Forms.TextBox
    Friend WithEvents optDelete As System.Windows.Forms.RadioButton
    Friend WithEvents optCreate As System.Windows.Forms.RadioButton
    Friend WithEvents optExisting As System.Windows.Forms.RadioButton
    Friend WithEvents grpEntryArea As System.Windows.Forms.GroupBox
    Friend WithEvents txtSourceName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSourceTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtAmountLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbEnvelopes As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lvAllocations As System.Windows.Forms.ListView
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdCreateEnvelope As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdAmountLeft As Button
    Friend WithEvents cmdLast As Button
End Class
