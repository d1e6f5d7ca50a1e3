<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNagScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNagScreen))
        Me.lblNag = New System.Windows.Forms.Label
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.cmdBuyNow = New System.Windows.Forms.Button
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblNag
        '
        Me.lblNag.Location = New System.Drawing.Point(164, 9)
        Me.lblNag.Name = "lblNag"
        Me.lblNag.Size = New System.Drawing.Size(265, 135)
        Me.lblNag.TabIndex = 0
        Me.lblNag.Text = "We hope you are enjoying"
        '
        'cmdContinue
        '
        Me.cmdContinue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.Location = New System.Drawing.Point(354, 166)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(75, 23)
        Me.cmdContinue.TabIndex = 1
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'cmdBuyNow
        '
        Me.cmdBuyNow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuyNow.Location = New System.Drawing.Point(12, 166)
        Me.cmdBuyNow.Name = "cmdBuyNow"
        Me.cmdBuyNow.Size = New System.Drawing.Size(75, 23)
        Me.cmdBuyNow.TabIndex = 2
        Me.cmdBuyNow.Text = "Buy Now"
        Me.cmdBuyNow.UseVisualStyleBackColor = True
        '
        'cmdRegister
        '
        Me.cmdRegister.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.Location = New System.Drawing.Point(93, 166)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(255, 23)
        Me.cmdRegister.TabIndex = 3
        Me.cmdRegister.Text = "Enter Registration Key"
        Me.cmdRegister.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 135)
        Me.Label1.TabIndex = 4
        '
        'frmNagScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.cmdBuyNow)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.lblNag)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNagScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buy Now"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNag As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdBuyNow As System.Windows.Forms.Button
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
