<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogs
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ErrorMsg = New System.Windows.Forms.TabPage()
        Me.TextBox_ErrorMsg = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.ErrorMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.ErrorMsg)
        Me.TabControl1.Location = New System.Drawing.Point(14, 21)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1696, 1020)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 7
        '
        'ErrorMsg
        '
        Me.ErrorMsg.Controls.Add(Me.TextBox_ErrorMsg)
        Me.ErrorMsg.Location = New System.Drawing.Point(4, 33)
        Me.ErrorMsg.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.ErrorMsg.Name = "ErrorMsg"
        Me.ErrorMsg.Size = New System.Drawing.Size(1688, 983)
        Me.ErrorMsg.TabIndex = 5
        Me.ErrorMsg.Text = "Error Report"
        Me.ErrorMsg.UseVisualStyleBackColor = True
        '
        'TextBox_ErrorMsg
        '
        Me.TextBox_ErrorMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_ErrorMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox_ErrorMsg.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_ErrorMsg.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.TextBox_ErrorMsg.Multiline = True
        Me.TextBox_ErrorMsg.Name = "TextBox_ErrorMsg"
        Me.TextBox_ErrorMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_ErrorMsg.Size = New System.Drawing.Size(1688, 983)
        Me.TextBox_ErrorMsg.TabIndex = 2
        Me.TextBox_ErrorMsg.WordWrap = False
        '
        'FrmLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(168.0!, 168.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1724, 1055)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Name = "FrmLogs"
        Me.ShowIcon = False
        Me.Text = "Errors Log"
        Me.TabControl1.ResumeLayout(False)
        Me.ErrorMsg.ResumeLayout(False)
        Me.ErrorMsg.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ErrorMsg As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ErrorMsg As System.Windows.Forms.TextBox
End Class
