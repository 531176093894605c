<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splash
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProductLabel = New System.Windows.Forms.Label
        Me.DaysLeftLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LicenseNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Email = New System.Windows.Forms.TextBox
        Me.TryButton = New System.Windows.Forms.Button
        Me.ActivateButton = New System.Windows.Forms.Button
        Me.ManualButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.ManualGroup = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ActivationKey = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComputerKey = New System.Windows.Forms.TextBox
        Me.KeysButton = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ManualGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.LicenseManager.My.Resources.Resources.biglogo
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 300)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ProductLabel
        '
        Me.ProductLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ProductLabel.Location = New System.Drawing.Point(151, 12)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(256, 24)
        Me.ProductLabel.TabIndex = 1
        '
        'DaysLeftLabel
        '
        Me.DaysLeftLabel.Location = New System.Drawing.Point(151, 40)
        Me.DaysLeftLabel.Name = "DaysLeftLabel"
        Me.DaysLeftLabel.Size = New System.Drawing.Size(256, 17)
        Me.DaysLeftLabel.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(151, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "License number"
        '
        'LicenseNumber
        '
        Me.LicenseNumber.Location = New System.Drawing.Point(247, 63)
        Me.LicenseNumber.Name = "LicenseNumber"
        Me.LicenseNumber.Size = New System.Drawing.Size(160, 20)
        Me.LicenseNumber.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(151, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "E-mail"
        '
        'Email
        '
        Me.Email.Location = New System.Drawing.Point(247, 89)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(160, 20)
        Me.Email.TabIndex = 6
        '
        'TryButton
        '
        Me.TryButton.Location = New System.Drawing.Point(151, 120)
        Me.TryButton.Name = "TryButton"
        Me.TryButton.Size = New System.Drawing.Size(60, 23)
        Me.TryButton.TabIndex = 7
        Me.TryButton.Text = "Try"
        Me.TryButton.UseVisualStyleBackColor = True
        '
        'ActivateButton
        '
        Me.ActivateButton.Location = New System.Drawing.Point(217, 120)
        Me.ActivateButton.Name = "ActivateButton"
        Me.ActivateButton.Size = New System.Drawing.Size(60, 23)
        Me.ActivateButton.TabIndex = 8
        Me.ActivateButton.Text = "Activate"
        Me.ActivateButton.UseVisualStyleBackColor = True
        '
        'ManualButton
        '
        Me.ManualButton.Location = New System.Drawing.Point(283, 120)
        Me.ManualButton.Name = "ManualButton"
        Me.ManualButton.Size = New System.Drawing.Size(124, 23)
        Me.ManualButton.TabIndex = 9
        Me.ManualButton.Text = "Manual activation"
        Me.ManualButton.UseVisualStyleBackColor = True
        '
        'ManualGroup
        '
        Me.ManualGroup.Controls.Add(Me.Label3)
        Me.ManualGroup.Controls.Add(Me.ActivationKey)
        Me.ManualGroup.Controls.Add(Me.Label4)
        Me.ManualGroup.Controls.Add(Me.ComputerKey)
        Me.ManualGroup.Controls.Add(Me.KeysButton)
        Me.ManualGroup.Location = New System.Drawing.Point(151, 152)
        Me.ManualGroup.Name = "ManualGroup"
        Me.ManualGroup.Size = New System.Drawing.Size(256, 105)
        Me.ManualGroup.TabIndex = 10
        Me.ManualGroup.TabStop = False
        Me.ManualGroup.Text = "Keys sent by support"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Activation key"
        '
        'ActivationKey
        '
        Me.ActivationKey.Location = New System.Drawing.Point(96, 19)
        Me.ActivationKey.Name = "ActivationKey"
        Me.ActivationKey.Size = New System.Drawing.Size(150, 20)
        Me.ActivationKey.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Computer key"
        '
        'ComputerKey
        '
        Me.ComputerKey.Location = New System.Drawing.Point(96, 45)
        Me.ComputerKey.Name = "ComputerKey"
        Me.ComputerKey.Size = New System.Drawing.Size(150, 20)
        Me.ComputerKey.TabIndex = 3
        '
        'KeysButton
        '
        Me.KeysButton.Location = New System.Drawing.Point(146, 72)
        Me.KeysButton.Name = "KeysButton"
        Me.KeysButton.Size = New System.Drawing.Size(100, 23)
        Me.KeysButton.TabIndex = 4
        Me.KeysButton.Text = "Validate keys"
        Me.KeysButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(340, 280)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(67, 23)
        Me.CloseButton.TabIndex = 11
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.DaysLeftLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LicenseNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Email)
        Me.Controls.Add(Me.TryButton)
        Me.Controls.Add(Me.ActivateButton)
        Me.Controls.Add(Me.ManualButton)
        Me.Controls.Add(Me.ManualGroup)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Splash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManualGroup.ResumeLayout(False)
        Me.ManualGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents DaysLeftLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LicenseNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents TryButton As System.Windows.Forms.Button
    Friend WithEvents ActivateButton As System.Windows.Forms.Button
    Friend WithEvents ManualButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ManualGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ActivationKey As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComputerKey As System.Windows.Forms.TextBox
    Friend WithEvents KeysButton As System.Windows.Forms.Button
End Class
