<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferFolder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferFolder))
        Me.lblFolder1 = New System.Windows.Forms.Label
        Me.lblFolderOneName = New System.Windows.Forms.Label
        Me.lblFolderOneBalance = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblFolderTwoName = New System.Windows.Forms.Label
        Me.lblFolderTwoBalance = New System.Windows.Forms.Label
        Me.txtTransfAmount = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpTransferDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblFolder1
        '
        Me.lblFolder1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolder1.Image = CType(resources.GetObject("lblFolder1.Image"), System.Drawing.Image)
        Me.lblFolder1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFolder1.Location = New System.Drawing.Point(12, 27)
        Me.lblFolder1.Name = "lblFolder1"
        Me.lblFolder1.Size = New System.Drawing.Size(150, 136)
        Me.lblFolder1.TabIndex = 0
        Me.lblFolder1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblFolderOneName
        '
        Me.lblFolderOneName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderOneName.Location = New System.Drawing.Point(12, 163)
        Me.lblFolderOneName.Name = "lblFolderOneName"
        Me.lblFolderOneName.Size = New System.Drawing.Size(150, 23)
        Me.lblFolderOneName.TabIndex = 1
        Me.lblFolderOneName.Text = "Folder One"
        Me.lblFolderOneName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFolderOneBalance
        '
        Me.lblFolderOneBalance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderOneBalance.Location = New System.Drawing.Point(12, 186)
        Me.lblFolderOneBalance.Name = "lblFolderOneBalance"
        Me.lblFolderOneBalance.Size = New System.Drawing.Size(150, 23)
        Me.lblFolderOneBalance.TabIndex = 2
        Me.lblFolderOneBalance.Text = "$95.65"
        Me.lblFolderOneBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Location = New System.Drawing.Point(211, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 136)
        Me.Label1.TabIndex = 3
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblFolderTwoName
        '
        Me.lblFolderTwoName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderTwoName.Location = New System.Drawing.Point(211, 163)
        Me.lblFolderTwoName.Name = "lblFolderTwoName"
        Me.lblFolderTwoName.Size = New System.Drawing.Size(150, 23)
        Me.lblFolderTwoName.TabIndex = 4
        Me.lblFolderTwoName.Text = "Folder Two"
        Me.lblFolderTwoName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFolderTwoBalance
        '
        Me.lblFolderTwoBalance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderTwoBalance.Location = New System.Drawing.Point(211, 186)
        Me.lblFolderTwoBalance.Name = "lblFolderTwoBalance"
        Me.lblFolderTwoBalance.Size = New System.Drawing.Size(150, 23)
        Me.lblFolderTwoBalance.TabIndex = 5
        Me.lblFolderTwoBalance.Text = "$95.65"
        Me.lblFolderTwoBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTransfAmount
        '
        Me.txtTransfAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransfAmount.Location = New System.Drawing.Point(89, 224)
        Me.txtTransfAmount.MaxLength = 30
        Me.txtTransfAmount.Name = "txtTransfAmount"
        Me.txtTransfAmount.Size = New System.Drawing.Size(102, 21)
        Me.txtTransfAmount.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 14)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Amount:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(197, 226)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Date:"
        '
        'dtpTransferDate
        '
        Me.dtpTransferDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTransferDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTransferDate.Location = New System.Drawing.Point(245, 224)
        Me.dtpTransferDate.Name = "dtpTransferDate"
        Me.dtpTransferDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpTransferDate.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(41, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(89, 259)
        Me.txtNote.MaxLength = 75
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(276, 21)
        Me.txtNote.TabIndex = 11
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransfer.Location = New System.Drawing.Point(290, 285)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(75, 23)
        Me.cmdTransfer.TabIndex = 12
        Me.cmdTransfer.Text = "Transfer"
        Me.cmdTransfer.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(15, 285)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(74, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "From"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(270, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "To"
        '
        'frmTransferFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 326)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpTransferDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTransfAmount)
        Me.Controls.Add(Me.lblFolderTwoBalance)
        Me.Controls.Add(Me.lblFolderTwoName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFolderOneBalance)
        Me.Controls.Add(Me.lblFolderOneName)
        Me.Controls.Add(Me.lblFolder1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransferFolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transfer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFolder1 As System.Windows.Forms.Label
    Friend WithEvents lblFolderOneName As System.Windows.Forms.Label
    Friend WithEvents lblFolderOneBalance As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFolderTwoName As System.Windows.Forms.Label
    Friend WithEvents lblFolderTwoBalance As System.Windows.Forms.Label
    Friend WithEvents txtTransfAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTransferDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
