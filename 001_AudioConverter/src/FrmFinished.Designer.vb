<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmFinished
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Button_OpenFolder = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Label_Message = New System.Windows.Forms.Label()
        Me.PictureBox_Sign = New System.Windows.Forms.PictureBox()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        CType(Me.PictureBox_Sign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OpenFolder
        '
        Me.Button_OpenFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_OpenFolder.Location = New System.Drawing.Point(9, 9)
        Me.Button_OpenFolder.Name = "Button_OpenFolder"
        Me.Button_OpenFolder.Size = New System.Drawing.Size(172, 34)
        Me.Button_OpenFolder.TabIndex = 1
        Me.Button_OpenFolder.Text = "Open Output Folder"
        Me.Button_OpenFolder.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_Close.Location = New System.Drawing.Point(187, 9)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(101, 34)
        Me.Button_Close.TabIndex = 2
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Label_Message
        '
        Me.Label_Message.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Message.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label_Message.Location = New System.Drawing.Point(0, 84)
        Me.Label_Message.Name = "Label_Message"
        Me.Label_Message.Size = New System.Drawing.Size(297, 41)
        Me.Label_Message.TabIndex = 3
        Me.Label_Message.Text = "Conversion is completed."
        Me.Label_Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Message.UseCompatibleTextRendering = True
        '
        'PictureBox_Sign
        '
        Me.PictureBox_Sign.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox_Sign.Image = My.Resources.Resources.completed
        Me.PictureBox_Sign.Location = New System.Drawing.Point(0, 10)
        Me.PictureBox_Sign.Name = "PictureBox_Sign"
        Me.PictureBox_Sign.Size = New System.Drawing.Size(297, 74)
        Me.PictureBox_Sign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Sign.TabIndex = 0
        Me.PictureBox_Sign.TabStop = False
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.Button_Close)
        Me.Panel_Bottom.Controls.Add(Me.Button_OpenFolder)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 141)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Padding = New System.Windows.Forms.Padding(9)
        Me.Panel_Bottom.Size = New System.Drawing.Size(297, 52)
        Me.Panel_Bottom.TabIndex = 4
        '
        'FrmFinished
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(297, 193)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.Label_Message)
        Me.Controls.Add(Me.PictureBox_Sign)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFinished"
        Me.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox_Sign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox_Sign As PictureBox
    Friend WithEvents Button_OpenFolder As Button
    Friend WithEvents Button_Close As Button
    Friend WithEvents Label_Message As Label
    Friend WithEvents Panel_Bottom As Panel
End Class
