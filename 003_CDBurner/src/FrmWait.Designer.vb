<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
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
        Me.lbl_WaitFile = New System.Windows.Forms.Label()
        Me.Cmd_Cancel = New System.Windows.Forms.Button()
        Me.Panel_FirstProgress = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.lbl_WaitFileNo = New System.Windows.Forms.Label()
        Me.Panel_FirstProgress.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_WaitFile
        '
        Me.lbl_WaitFile.AutoEllipsis = True
        Me.lbl_WaitFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_WaitFile.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lbl_WaitFile.Location = New System.Drawing.Point(0, 0)
        Me.lbl_WaitFile.Name = "lbl_WaitFile"
        Me.lbl_WaitFile.Padding = New System.Windows.Forms.Padding(6, 4, 9, 0)
        Me.lbl_WaitFile.Size = New System.Drawing.Size(394, 23)
        Me.lbl_WaitFile.TabIndex = 13
        Me.lbl_WaitFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_WaitFile.UseCompatibleTextRendering = True
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_Cancel.Location = New System.Drawing.Point(279, 37)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(105, 32)
        Me.Cmd_Cancel.TabIndex = 3
        Me.Cmd_Cancel.Text = "Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = True
        '
        'Panel_FirstProgress
        '
        Me.Panel_FirstProgress.Controls.Add(Me.ProgressBar1)
        Me.Panel_FirstProgress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_FirstProgress.Location = New System.Drawing.Point(0, 23)
        Me.Panel_FirstProgress.Name = "Panel_FirstProgress"
        Me.Panel_FirstProgress.Padding = New System.Windows.Forms.Padding(11, 2, 11, 2)
        Me.Panel_FirstProgress.Size = New System.Drawing.Size(394, 29)
        Me.Panel_FirstProgress.TabIndex = 14
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 2)
        Me.ProgressBar1.MarqueeAnimationSpeed = 80
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(372, 25)
        Me.ProgressBar1.TabIndex = 0
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.Cmd_Cancel)
        Me.Panel_Bottom.Controls.Add(Me.lbl_WaitFileNo)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 23)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(394, 80)
        Me.Panel_Bottom.TabIndex = 15
        '
        'lbl_WaitFileNo
        '
        Me.lbl_WaitFileNo.AutoEllipsis = True
        Me.lbl_WaitFileNo.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lbl_WaitFileNo.Location = New System.Drawing.Point(11, 40)
        Me.lbl_WaitFileNo.Name = "lbl_WaitFileNo"
        Me.lbl_WaitFileNo.Size = New System.Drawing.Size(257, 21)
        Me.lbl_WaitFileNo.TabIndex = 4
        '
        'FrmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(394, 103)
        Me.Controls.Add(Me.Panel_FirstProgress)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.lbl_WaitFile)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait !"
        Me.Panel_FirstProgress.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_WaitFile As System.Windows.Forms.Label
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Panel_FirstProgress As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents lbl_WaitFileNo As System.Windows.Forms.Label
End Class
