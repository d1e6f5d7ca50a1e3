<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseTransfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChooseTransfer))
        Me.lblFolder1 = New System.Windows.Forms.Label
        Me.lblDeleteBalance = New System.Windows.Forms.Label
        Me.lblDeleteFolder = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvEnvToTransfer = New System.Windows.Forms.ListView
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblFolder1
        '
        Me.lblFolder1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolder1.Image = CType(resources.GetObject("lblFolder1.Image"), System.Drawing.Image)
        Me.lblFolder1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFolder1.Location = New System.Drawing.Point(12, 67)
        Me.lblFolder1.Name = "lblFolder1"
        Me.lblFolder1.Size = New System.Drawing.Size(150, 136)
        Me.lblFolder1.TabIndex = 1
        Me.lblFolder1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDeleteBalance
        '
        Me.lblDeleteBalance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteBalance.Location = New System.Drawing.Point(12, 265)
        Me.lblDeleteBalance.Name = "lblDeleteBalance"
        Me.lblDeleteBalance.Size = New System.Drawing.Size(150, 23)
        Me.lblDeleteBalance.TabIndex = 4
        Me.lblDeleteBalance.Text = "$95.65"
        Me.lblDeleteBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeleteFolder
        '
        Me.lblDeleteFolder.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleteFolder.Location = New System.Drawing.Point(12, 226)
        Me.lblDeleteFolder.Name = "lblDeleteFolder"
        Me.lblDeleteFolder.Size = New System.Drawing.Size(150, 23)
        Me.lblDeleteFolder.TabIndex = 3
        Me.lblDeleteFolder.Text = "Folder One"
        Me.lblDeleteFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(457, 39)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "The folder selected for deletion still has a balance.  Please use the form below " & _
            "to select the folder to transfer the balance to before we delete the folder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(190, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 37)
        Me.Label1.TabIndex = 6
        '
        'lvEnvToTransfer
        '
        Me.lvEnvToTransfer.FullRowSelect = True
        Me.lvEnvToTransfer.Location = New System.Drawing.Point(270, 70)
        Me.lvEnvToTransfer.MultiSelect = False
        Me.lvEnvToTransfer.Name = "lvEnvToTransfer"
        Me.lvEnvToTransfer.Size = New System.Drawing.Size(199, 218)
        Me.lvEnvToTransfer.TabIndex = 7
        Me.lvEnvToTransfer.UseCompatibleStateImageBehavior = False
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(394, 295)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(75, 23)
        Me.cmdTransfer.TabIndex = 8
        Me.cmdTransfer.Text = "Transfer"
        Me.cmdTransfer.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(15, 295)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Folder"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 249)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Balance"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmChooseTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 328)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdTransfer)
        Me.Controls.Add(Me.lvEnvToTransfer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDeleteBalance)
        Me.Controls.Add(Me.lblDeleteFolder)
        Me.Controls.Add(Me.lblFolder1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChooseTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose Transfer Folder"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFolder1 As System.Windows.Forms.Label
    Friend WithEvents lblDeleteBalance As System.Windows.Forms.Label
    Friend WithEvents lblDeleteFolder As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvEnvToTransfer As System.Windows.Forms.ListView
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
