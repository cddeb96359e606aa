<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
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
        Me.FileInfo = New System.Windows.Forms.TabPage()
        Me.TextBox_FileInfo = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_ReplaceFileData = New System.Windows.Forms.Button()
        Me.Input = New System.Windows.Forms.TabPage()
        Me.TextBox_InputLog = New System.Windows.Forms.TextBox()
        Me.ConversionLog = New System.Windows.Forms.TabPage()
        Me.TextBox_ConversionLog = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button_Clear = New System.Windows.Forms.Button()
        Me.CheckBox_DoNotClearLog = New System.Windows.Forms.CheckBox()
        Me.DownloadLog = New System.Windows.Forms.TabPage()
        Me.TextBox_DownloadLog = New System.Windows.Forms.TextBox()
        Me.ErrorMsg = New System.Windows.Forms.TabPage()
        Me.TextBox_ErrorMsg = New System.Windows.Forms.TextBox()
        Me.Skin = New System.Windows.Forms.TabPage()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox_Skin = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.FileInfo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Input.SuspendLayout()
        Me.ConversionLog.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.DownloadLog.SuspendLayout()
        Me.ErrorMsg.SuspendLayout()
        Me.Skin.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.FileInfo)
        Me.TabControl1.Controls.Add(Me.Input)
        Me.TabControl1.Controls.Add(Me.ConversionLog)
        Me.TabControl1.Controls.Add(Me.DownloadLog)
        Me.TabControl1.Controls.Add(Me.ErrorMsg)
        Me.TabControl1.Controls.Add(Me.Skin)
        Me.TabControl1.Location = New System.Drawing.Point(9, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(969, 583)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 7
        '
        'FileInfo
        '
        Me.FileInfo.Controls.Add(Me.TextBox_FileInfo)
        Me.FileInfo.Controls.Add(Me.Panel2)
        Me.FileInfo.Location = New System.Drawing.Point(4, 22)
        Me.FileInfo.Name = "FileInfo"
        Me.FileInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.FileInfo.Size = New System.Drawing.Size(961, 557)
        Me.FileInfo.TabIndex = 0
        Me.FileInfo.Text = "File Metadata"
        Me.FileInfo.UseVisualStyleBackColor = True
        '
        'TextBox_FileInfo
        '
        Me.TextBox_FileInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_FileInfo.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.TextBox_FileInfo.Location = New System.Drawing.Point(3, 3)
        Me.TextBox_FileInfo.Multiline = True
        Me.TextBox_FileInfo.Name = "TextBox_FileInfo"
        Me.TextBox_FileInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_FileInfo.Size = New System.Drawing.Size(955, 498)
        Me.TextBox_FileInfo.TabIndex = 7
        Me.TextBox_FileInfo.WordWrap = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button_ReplaceFileData)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 501)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(955, 53)
        Me.Panel2.TabIndex = 9
        '
        'Button_ReplaceFileData
        '
        Me.Button_ReplaceFileData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ReplaceFileData.Location = New System.Drawing.Point(767, 10)
        Me.Button_ReplaceFileData.Name = "Button_ReplaceFileData"
        Me.Button_ReplaceFileData.Size = New System.Drawing.Size(172, 31)
        Me.Button_ReplaceFileData.TabIndex = 2
        Me.Button_ReplaceFileData.Text = "Replace File Info With Info In The Textbox"
        Me.Button_ReplaceFileData.UseVisualStyleBackColor = True
        '
        'Input
        '
        Me.Input.Controls.Add(Me.TextBox_InputLog)
        Me.Input.Location = New System.Drawing.Point(4, 24)
        Me.Input.Name = "Input"
        Me.Input.Size = New System.Drawing.Size(961, 555)
        Me.Input.TabIndex = 6
        Me.Input.Text = "Input"
        Me.Input.UseVisualStyleBackColor = True
        '
        'TextBox_InputLog
        '
        Me.TextBox_InputLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_InputLog.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.TextBox_InputLog.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_InputLog.Multiline = True
        Me.TextBox_InputLog.Name = "TextBox_InputLog"
        Me.TextBox_InputLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_InputLog.Size = New System.Drawing.Size(961, 555)
        Me.TextBox_InputLog.TabIndex = 8
        Me.TextBox_InputLog.WordWrap = False
        '
        'ConversionLog
        '
        Me.ConversionLog.Controls.Add(Me.TextBox_ConversionLog)
        Me.ConversionLog.Controls.Add(Me.Panel1)
        Me.ConversionLog.Location = New System.Drawing.Point(4, 24)
        Me.ConversionLog.Name = "ConversionLog"
        Me.ConversionLog.Size = New System.Drawing.Size(961, 555)
        Me.ConversionLog.TabIndex = 1
        Me.ConversionLog.Text = "Conversion Log"
        Me.ConversionLog.UseVisualStyleBackColor = True
        '
        'TextBox_ConversionLog
        '
        Me.TextBox_ConversionLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_ConversionLog.Font = New System.Drawing.Font("Lucida Console", 9.0!)
        Me.TextBox_ConversionLog.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_ConversionLog.Multiline = True
        Me.TextBox_ConversionLog.Name = "TextBox_ConversionLog"
        Me.TextBox_ConversionLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_ConversionLog.Size = New System.Drawing.Size(961, 502)
        Me.TextBox_ConversionLog.TabIndex = 0
        Me.TextBox_ConversionLog.WordWrap = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button_Clear)
        Me.Panel1.Controls.Add(Me.CheckBox_DoNotClearLog)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 502)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(961, 53)
        Me.Panel1.TabIndex = 8
        '
        'Button_Clear
        '
        Me.Button_Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Clear.Location = New System.Drawing.Point(824, 10)
        Me.Button_Clear.Name = "Button_Clear"
        Me.Button_Clear.Size = New System.Drawing.Size(121, 31)
        Me.Button_Clear.TabIndex = 2
        Me.Button_Clear.Text = "Clear"
        Me.Button_Clear.UseVisualStyleBackColor = True
        '
        'CheckBox_DoNotClearLog
        '
        Me.CheckBox_DoNotClearLog.AutoSize = True
        Me.CheckBox_DoNotClearLog.Location = New System.Drawing.Point(20, 18)
        Me.CheckBox_DoNotClearLog.Name = "CheckBox_DoNotClearLog"
        Me.CheckBox_DoNotClearLog.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox_DoNotClearLog.TabIndex = 1
        Me.CheckBox_DoNotClearLog.Text = "Do not clear the log"
        Me.CheckBox_DoNotClearLog.UseVisualStyleBackColor = True
        '
        'DownloadLog
        '
        Me.DownloadLog.Controls.Add(Me.TextBox_DownloadLog)
        Me.DownloadLog.Location = New System.Drawing.Point(4, 24)
        Me.DownloadLog.Name = "DownloadLog"
        Me.DownloadLog.Size = New System.Drawing.Size(961, 555)
        Me.DownloadLog.TabIndex = 3
        Me.DownloadLog.Text = "Download Log"
        Me.DownloadLog.UseVisualStyleBackColor = True
        '
        'TextBox_DownloadLog
        '
        Me.TextBox_DownloadLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_DownloadLog.Font = New System.Drawing.Font("Lucida Console", 9.0!)
        Me.TextBox_DownloadLog.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_DownloadLog.Multiline = True
        Me.TextBox_DownloadLog.Name = "TextBox_DownloadLog"
        Me.TextBox_DownloadLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_DownloadLog.Size = New System.Drawing.Size(961, 555)
        Me.TextBox_DownloadLog.TabIndex = 1
        Me.TextBox_DownloadLog.WordWrap = False
        '
        'ErrorMsg
        '
        Me.ErrorMsg.Controls.Add(Me.TextBox_ErrorMsg)
        Me.ErrorMsg.Location = New System.Drawing.Point(4, 24)
        Me.ErrorMsg.Name = "ErrorMsg"
        Me.ErrorMsg.Size = New System.Drawing.Size(961, 555)
        Me.ErrorMsg.TabIndex = 5
        Me.ErrorMsg.Text = "Error Messages"
        Me.ErrorMsg.UseVisualStyleBackColor = True
        '
        'TextBox_ErrorMsg
        '
        Me.TextBox_ErrorMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_ErrorMsg.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.TextBox_ErrorMsg.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_ErrorMsg.Multiline = True
        Me.TextBox_ErrorMsg.Name = "TextBox_ErrorMsg"
        Me.TextBox_ErrorMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_ErrorMsg.Size = New System.Drawing.Size(961, 555)
        Me.TextBox_ErrorMsg.TabIndex = 2
        Me.TextBox_ErrorMsg.WordWrap = False
        '
        'Skin
        '
        Me.Skin.AutoScroll = True
        Me.Skin.Controls.Add(Me.Button15)
        Me.Skin.Controls.Add(Me.Button14)
        Me.Skin.Controls.Add(Me.Button13)
        Me.Skin.Controls.Add(Me.Button12)
        Me.Skin.Controls.Add(Me.Button11)
        Me.Skin.Controls.Add(Me.TextBox_Skin)
        Me.Skin.Controls.Add(Me.Button10)
        Me.Skin.Controls.Add(Me.Button9)
        Me.Skin.Controls.Add(Me.Button8)
        Me.Skin.Controls.Add(Me.Button7)
        Me.Skin.Controls.Add(Me.Button6)
        Me.Skin.Controls.Add(Me.Button5)
        Me.Skin.Controls.Add(Me.Button4)
        Me.Skin.Controls.Add(Me.Button3)
        Me.Skin.Controls.Add(Me.Button2)
        Me.Skin.Controls.Add(Me.Button1)
        Me.Skin.Location = New System.Drawing.Point(4, 24)
        Me.Skin.Name = "Skin"
        Me.Skin.Size = New System.Drawing.Size(961, 555)
        Me.Skin.TabIndex = 4
        Me.Skin.Text = "Skin"
        Me.Skin.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.Location = New System.Drawing.Point(17, 293)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(148, 32)
        Me.Button15.TabIndex = 15
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Transparent
        Me.Button14.Location = New System.Drawing.Point(17, 632)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(148, 32)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Transparent
        Me.Button13.Location = New System.Drawing.Point(17, 593)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(148, 32)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.Location = New System.Drawing.Point(17, 554)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(148, 32)
        Me.Button12.TabIndex = 12
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.Location = New System.Drawing.Point(17, 515)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(148, 32)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'TextBox_Skin
        '
        Me.TextBox_Skin.Location = New System.Drawing.Point(191, 20)
        Me.TextBox_Skin.Multiline = True
        Me.TextBox_Skin.Name = "TextBox_Skin"
        Me.TextBox_Skin.Size = New System.Drawing.Size(503, 414)
        Me.TextBox_Skin.TabIndex = 10
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.Location = New System.Drawing.Point(17, 440)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(148, 32)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.Location = New System.Drawing.Point(17, 400)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(148, 32)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.Location = New System.Drawing.Point(17, 361)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(148, 32)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.Location = New System.Drawing.Point(17, 254)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(148, 32)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Location = New System.Drawing.Point(17, 215)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(148, 32)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Location = New System.Drawing.Point(17, 175)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(148, 32)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Location = New System.Drawing.Point(17, 136)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(148, 32)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Location = New System.Drawing.Point(17, 97)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(148, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(17, 58)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Location = New System.Drawing.Point(17, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FrmLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(985, 603)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmLogs"
        Me.ShowIcon = False
        Me.Text = "Logs"
        Me.TabControl1.ResumeLayout(False)
        Me.FileInfo.ResumeLayout(False)
        Me.FileInfo.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Input.ResumeLayout(False)
        Me.Input.PerformLayout()
        Me.ConversionLog.ResumeLayout(False)
        Me.ConversionLog.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.DownloadLog.ResumeLayout(False)
        Me.DownloadLog.PerformLayout()
        Me.ErrorMsg.ResumeLayout(False)
        Me.ErrorMsg.PerformLayout()
        Me.Skin.ResumeLayout(False)
        Me.Skin.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents FileInfo As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_FileInfo As System.Windows.Forms.TextBox
    Friend WithEvents ConversionLog As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ConversionLog As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_DoNotClearLog As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button_Clear As System.Windows.Forms.Button
    Friend WithEvents DownloadLog As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_DownloadLog As System.Windows.Forms.TextBox
    Friend WithEvents Skin As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox_Skin As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ErrorMsg As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ErrorMsg As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Input As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_InputLog As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button_ReplaceFileData As System.Windows.Forms.Button
End Class
