<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActivate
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
        Me.Button_Activate = New System.Windows.Forms.Button()
        Me.Panel_Activate = New System.Windows.Forms.Panel()
        Me.Label_Thankyou = New System.Windows.Forms.Label()
        Me.Label_ActivationCompleted = New System.Windows.Forms.Label()
        Me.Button_BuyNow = New System.Windows.Forms.Button()
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        Me.TextBox_Code = New System.Windows.Forms.TextBox()
        Me.Label_Activate = New System.Windows.Forms.Label()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Panel_Activate.SuspendLayout()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Activate
        '
        Me.Button_Activate.Location = New System.Drawing.Point(341, 85)
        Me.Button_Activate.Name = "Button_Activate"
        Me.Button_Activate.Size = New System.Drawing.Size(116, 31)
        Me.Button_Activate.TabIndex = 2
        Me.Button_Activate.Text = "Activate"
        Me.Button_Activate.UseVisualStyleBackColor = True
        '
        'Panel_Activate
        '
        Me.Panel_Activate.Controls.Add(Me.Label_Thankyou)
        Me.Panel_Activate.Controls.Add(Me.Label_ActivationCompleted)
        Me.Panel_Activate.Controls.Add(Me.Button_BuyNow)
        Me.Panel_Activate.Controls.Add(Me.PictureBox_Logo)
        Me.Panel_Activate.Controls.Add(Me.TextBox_Code)
        Me.Panel_Activate.Controls.Add(Me.Label_Activate)
        Me.Panel_Activate.Controls.Add(Me.Button_Activate)
        Me.Panel_Activate.Controls.Add(Me.Button_Cancel)
        Me.Panel_Activate.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Activate.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Activate.Name = "Panel_Activate"
        Me.Panel_Activate.Size = New System.Drawing.Size(594, 127)
        Me.Panel_Activate.TabIndex = 13
        '
        'Label_Thankyou
        '
        Me.Label_Thankyou.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label_Thankyou.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_Thankyou.Location = New System.Drawing.Point(121, 49)
        Me.Label_Thankyou.Name = "Label_Thankyou"
        Me.Label_Thankyou.Size = New System.Drawing.Size(459, 21)
        Me.Label_Thankyou.TabIndex = 19
        Me.Label_Thankyou.Text = "Thank you for choosing a program 4PC application"
        Me.Label_Thankyou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Thankyou.UseCompatibleTextRendering = True
        Me.Label_Thankyou.Visible = False
        '
        'Label_ActivationCompleted
        '
        Me.Label_ActivationCompleted.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.Label_ActivationCompleted.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_ActivationCompleted.Location = New System.Drawing.Point(120, 19)
        Me.Label_ActivationCompleted.Name = "Label_ActivationCompleted"
        Me.Label_ActivationCompleted.Size = New System.Drawing.Size(459, 30)
        Me.Label_ActivationCompleted.TabIndex = 5
        Me.Label_ActivationCompleted.Text = "Activation completed successfully!"
        Me.Label_ActivationCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_ActivationCompleted.UseCompatibleTextRendering = True
        Me.Label_ActivationCompleted.Visible = False
        '
        'Button_BuyNow
        '
        Me.Button_BuyNow.Location = New System.Drawing.Point(121, 85)
        Me.Button_BuyNow.Name = "Button_BuyNow"
        Me.Button_BuyNow.Size = New System.Drawing.Size(116, 31)
        Me.Button_BuyNow.TabIndex = 18
        Me.Button_BuyNow.Text = "Buy Now"
        Me.Button_BuyNow.UseVisualStyleBackColor = True
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox_Logo.Image = My.Resources.Resources.AppIcon
        Me.PictureBox_Logo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox_Logo.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.PictureBox_Logo.Size = New System.Drawing.Size(112, 127)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Logo.TabIndex = 17
        Me.PictureBox_Logo.TabStop = False
        '
        'TextBox_Code
        '
        Me.TextBox_Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_Code.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox_Code.Location = New System.Drawing.Point(121, 36)
        Me.TextBox_Code.Name = "TextBox_Code"
        Me.TextBox_Code.Size = New System.Drawing.Size(459, 35)
        Me.TextBox_Code.TabIndex = 1
        '
        'Label_Activate
        '
        Me.Label_Activate.AutoSize = True
        Me.Label_Activate.Location = New System.Drawing.Point(118, 16)
        Me.Label_Activate.Name = "Label_Activate"
        Me.Label_Activate.Size = New System.Drawing.Size(184, 15)
        Me.Label_Activate.TabIndex = 14
        Me.Label_Activate.Text = "Please enter your activation code"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(464, 85)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(116, 31)
        Me.Button_Cancel.TabIndex = 13
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'FrmActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(594, 129)
        Me.Controls.Add(Me.Panel_Activate)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmActivate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Activation"
        Me.Panel_Activate.ResumeLayout(False)
        Me.Panel_Activate.PerformLayout()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button_Activate As Button
    Friend WithEvents Panel_Activate As Panel
    Friend WithEvents Label_Thankyou As Label
    Friend WithEvents Label_ActivationCompleted As Label
    Friend WithEvents Button_BuyNow As Button
    Friend WithEvents PictureBox_Logo As PictureBox
    Friend WithEvents TextBox_Code As TextBox
    Friend WithEvents Label_Activate As Label
    Friend WithEvents Button_Cancel As Button
End Class
