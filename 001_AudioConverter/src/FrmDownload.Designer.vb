<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDownload
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox_URL = New System.Windows.Forms.TextBox()
        Me.ProgressBar_Download = New System.Windows.Forms.ProgressBar()
        Me.Label_URL = New System.Windows.Forms.Label()
        Me.Label_Percent = New System.Windows.Forms.Label()
        Me.Button_Download = New System.Windows.Forms.Button()
        Me.Timer_CheckLink = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label_Example = New System.Windows.Forms.Label()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Progress.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_URL
        '
        Me.TextBox_URL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_URL.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.TextBox_URL.Location = New System.Drawing.Point(14, 156)
        Me.TextBox_URL.Name = "TextBox_URL"
        Me.TextBox_URL.Size = New System.Drawing.Size(353, 25)
        Me.TextBox_URL.TabIndex = 123
        '
        'ProgressBar_Download
        '
        Me.ProgressBar_Download.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Download.Location = New System.Drawing.Point(4, 2)
        Me.ProgressBar_Download.Name = "ProgressBar_Download"
        Me.ProgressBar_Download.Size = New System.Drawing.Size(351, 17)
        Me.ProgressBar_Download.TabIndex = 3
        Me.ProgressBar_Download.Visible = False
        '
        'Label_URL
        '
        Me.Label_URL.AutoSize = True
        Me.Label_URL.Location = New System.Drawing.Point(11, 135)
        Me.Label_URL.Name = "Label_URL"
        Me.Label_URL.Size = New System.Drawing.Size(272, 15)
        Me.Label_URL.TabIndex = 124
        Me.Label_URL.Text = "Enter the URL of the video you want to download :"
        '
        'Label_Percent
        '
        Me.Label_Percent.AutoSize = True
        Me.Label_Percent.Location = New System.Drawing.Point(3, 22)
        Me.Label_Percent.Name = "Label_Percent"
        Me.Label_Percent.Size = New System.Drawing.Size(23, 15)
        Me.Label_Percent.TabIndex = 6
        Me.Label_Percent.Text = "0%"
        Me.Label_Percent.Visible = False
        '
        'Button_Download
        '
        Me.Button_Download.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Download.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Download.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Button_Download.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Download.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Download.Location = New System.Drawing.Point(375, 155)
        Me.Button_Download.Name = "Button_Download"
        Me.Button_Download.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Download.Size = New System.Drawing.Size(138, 27)
        Me.Button_Download.TabIndex = 125
        Me.Button_Download.Text = "Download"
        Me.Button_Download.UseVisualStyleBackColor = True
        '
        'Timer_CheckLink
        '
        Me.Timer_CheckLink.Enabled = True
        Me.Timer_CheckLink.Interval = 200
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.add_url_form
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(526, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 128
        Me.PictureBox1.TabStop = False
        '
        'Label_Example
        '
        Me.Label_Example.AutoSize = True
        Me.Label_Example.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Label_Example.ForeColor = System.Drawing.Color.DimGray
        Me.Label_Example.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Example.Location = New System.Drawing.Point(12, 185)
        Me.Label_Example.Name = "Label_Example"
        Me.Label_Example.Size = New System.Drawing.Size(194, 13)
        Me.Label_Example.TabIndex = 127
        Me.Label_Example.Text = "Example : https://youtu.be/datRRNkdC2M"
        '
        'Panel_Progress
        '
        Me.Panel_Progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Progress.Controls.Add(Me.ProgressBar_Download)
        Me.Panel_Progress.Controls.Add(Me.Label_Percent)
        Me.Panel_Progress.Location = New System.Drawing.Point(11, 185)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(358, 41)
        Me.Panel_Progress.TabIndex = 126
        '
        'FrmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(526, 227)
        Me.Controls.Add(Me.TextBox_URL)
        Me.Controls.Add(Me.Label_URL)
        Me.Controls.Add(Me.Button_Download)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label_Example)
        Me.Controls.Add(Me.Panel_Progress)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDownload"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Download"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Progress.ResumeLayout(False)
        Me.Panel_Progress.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_URL As TextBox
    Friend WithEvents ProgressBar_Download As ProgressBar
    Friend WithEvents Label_URL As Label
    Friend WithEvents Label_Percent As Label
    Friend WithEvents Button_Download As Button
    Friend WithEvents Timer_CheckLink As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label_Example As Label
    Friend WithEvents Panel_Progress As Panel
End Class
