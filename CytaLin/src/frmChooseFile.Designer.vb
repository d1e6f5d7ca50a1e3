<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChooseFile))
        Me.cmdOpenExistingFile = New System.Windows.Forms.Button
        Me.cmdCreateNewFile = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ofdOpen = New System.Windows.Forms.OpenFileDialog
        Me.sfdSave = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdOpenRecent = New System.Windows.Forms.Button
        Me.cmbRecentFiles = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkDontAsk = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOpenExistingFile
        '
        Me.cmdOpenExistingFile.Location = New System.Drawing.Point(183, 139)
        Me.cmdOpenExistingFile.Name = "cmdOpenExistingFile"
        Me.cmdOpenExistingFile.Size = New System.Drawing.Size(267, 37)
        Me.cmdOpenExistingFile.TabIndex = 1
        Me.cmdOpenExistingFile.Text = "Open Existing File"
        Me.cmdOpenExistingFile.UseVisualStyleBackColor = True
        '
        'cmdCreateNewFile
        '
        Me.cmdCreateNewFile.Location = New System.Drawing.Point(183, 182)
        Me.cmdCreateNewFile.Name = "cmdCreateNewFile"
        Me.cmdCreateNewFile.Size = New System.Drawing.Size(267, 37)
        Me.cmdCreateNewFile.TabIndex = 2
        Me.cmdCreateNewFile.Text = "Create New File"
        Me.cmdCreateNewFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(9, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 143)
        Me.Label1.TabIndex = 3
        '
        'ofdOpen
        '
        Me.ofdOpen.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdOpenRecent)
        Me.GroupBox1.Controls.Add(Me.cmbRecentFiles)
        Me.GroupBox1.Location = New System.Drawing.Point(167, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 97)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'cmdOpenRecent
        '
        Me.cmdOpenRecent.Location = New System.Drawing.Point(16, 46)
        Me.cmdOpenRecent.Name = "cmdOpenRecent"
        Me.cmdOpenRecent.Size = New System.Drawing.Size(267, 37)
        Me.cmdOpenRecent.TabIndex = 7
        Me.cmdOpenRecent.Text = "Open Recent File"
        Me.cmdOpenRecent.UseVisualStyleBackColor = True
        '
        'cmbRecentFiles
        '
        Me.cmbRecentFiles.FormattingEnabled = True
        Me.cmbRecentFiles.Location = New System.Drawing.Point(16, 19)
        Me.cmbRecentFiles.Name = "cmbRecentFiles"
        Me.cmbRecentFiles.Size = New System.Drawing.Size(267, 21)
        Me.cmbRecentFiles.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(294, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Or..."
        '
        'chkDontAsk
        '
        Me.chkDontAsk.AutoSize = True
        Me.chkDontAsk.Location = New System.Drawing.Point(12, 235)
        Me.chkDontAsk.Name = "chkDontAsk"
        Me.chkDontAsk.Size = New System.Drawing.Size(117, 17)
        Me.chkDontAsk.TabIndex = 8
        Me.chkDontAsk.Text = "Don't ask me again"
        Me.chkDontAsk.UseVisualStyleBackColor = True
        '
        'frmChooseFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkDontAsk)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCreateNewFile)
        Me.Controls.Add(Me.cmdOpenExistingFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChooseFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open File"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOpenExistingFile As System.Windows.Forms.Button
    Friend WithEvents cmdCreateNewFile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ofdOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOpenRecent As System.Windows.Forms.Button
    Friend WithEvents cmbRecentFiles As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkDontAsk As System.Windows.Forms.CheckBox
End Class
