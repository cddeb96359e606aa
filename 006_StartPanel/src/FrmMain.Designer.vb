<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.Panel_App = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel_Output = New System.Windows.Forms.TableLayoutPanel()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Timer_CheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.Button_App6 = New System.Windows.Forms.Button()
        Me.Button_App5 = New System.Windows.Forms.Button()
        Me.Button_App4 = New System.Windows.Forms.Button()
        Me.Button_App1 = New System.Windows.Forms.Button()
        Me.Button_App2 = New System.Windows.Forms.Button()
        Me.Button_App3 = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Setting = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactSupportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvlaRixMoreProductMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FeedbackMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button_Activate = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_CompanyLogo = New System.Windows.Forms.Button()
        Me.Panel_Top.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.Panel_App.SuspendLayout()
        Me.TableLayoutPanel_Output.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Top
        '
        Me.Panel_Top.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Top.Controls.Add(Me.Button_Setting)
        Me.Panel_Top.Controls.Add(Me.Button_Activate)
        Me.Panel_Top.Controls.Add(Me.Button_Help)
        Me.Panel_Top.Controls.Add(Me.Label_Title)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Padding = New System.Windows.Forms.Padding(11)
        Me.Panel_Top.Size = New System.Drawing.Size(704, 68)
        Me.Panel_Top.TabIndex = 55
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 426)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(704, 49)
        Me.Panel_Bottom.TabIndex = 56
        '
        'Panel_App
        '
        Me.Panel_App.BackColor = System.Drawing.Color.Transparent
        Me.Panel_App.Controls.Add(Me.TableLayoutPanel_Output)
        Me.Panel_App.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_App.Location = New System.Drawing.Point(0, 68)
        Me.Panel_App.Name = "Panel_App"
        Me.Panel_App.Padding = New System.Windows.Forms.Padding(10, 13, 10, 13)
        Me.Panel_App.Size = New System.Drawing.Size(704, 358)
        Me.Panel_App.TabIndex = 57
        '
        'TableLayoutPanel_Output
        '
        Me.TableLayoutPanel_Output.ColumnCount = 3
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App5, 1, 1)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App1, 0, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App3, 2, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App4, 1, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App2, 2, 1)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_App6, 0, 1)
        Me.TableLayoutPanel_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Output.Location = New System.Drawing.Point(10, 13)
        Me.TableLayoutPanel_Output.Name = "TableLayoutPanel_Output"
        Me.TableLayoutPanel_Output.RowCount = 2
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel_Output.Size = New System.Drawing.Size(684, 332)
        Me.TableLayoutPanel_Output.TabIndex = 31
        '
        'Label_Title
        '
        Me.Label_Title.Font = New System.Drawing.Font("Arial", 18.0!)
        Me.Label_Title.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Title.Location = New System.Drawing.Point(14, 15)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(553, 46)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Where Would You Like To Start?"
        Me.Label_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer_CheckUpdate
        '
        Me.Timer_CheckUpdate.Interval = 1500
        '
        'Button_App6
        '
        Me.Button_App6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App6.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Button_App6.Image = My.Resources.Resources.app_download_audio
        Me.Button_App6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App6.Location = New System.Drawing.Point(3, 169)
        Me.Button_App6.Name = "Button_App6"
        Me.Button_App6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App6.Size = New System.Drawing.Size(222, 160)
        Me.Button_App6.TabIndex = 19
        Me.Button_App6.Text = "Download Audio"
        Me.Button_App6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App6.UseVisualStyleBackColor = True
        '
        'Button_App5
        '
        Me.Button_App5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App5.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_App5.Image = My.Resources.Resources.app_burn_audio_cd
        Me.Button_App5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App5.Location = New System.Drawing.Point(231, 169)
        Me.Button_App5.Name = "Button_App5"
        Me.Button_App5.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App5.Size = New System.Drawing.Size(222, 160)
        Me.Button_App5.TabIndex = 18
        Me.Button_App5.Text = "Burn Audio CD"
        Me.Button_App5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App5.UseVisualStyleBackColor = True
        '
        'Button_App4
        '
        Me.Button_App4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App4.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_App4.Image = My.Resources.Resources.app_extract_audio
        Me.Button_App4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App4.Location = New System.Drawing.Point(231, 3)
        Me.Button_App4.Name = "Button_App4"
        Me.Button_App4.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App4.Size = New System.Drawing.Size(222, 160)
        Me.Button_App4.TabIndex = 17
        Me.Button_App4.Text = "Extract Audio"
        Me.Button_App4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App4.UseVisualStyleBackColor = True
        '
        'Button_App1
        '
        Me.Button_App1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Button_App1.Image = My.Resources.Resources.app_convert_audio
        Me.Button_App1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App1.Location = New System.Drawing.Point(3, 3)
        Me.Button_App1.Name = "Button_App1"
        Me.Button_App1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App1.Size = New System.Drawing.Size(222, 160)
        Me.Button_App1.TabIndex = 14
        Me.Button_App1.Text = "Convert Audio"
        Me.Button_App1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App1.UseVisualStyleBackColor = True
        '
        'Button_App2
        '
        Me.Button_App2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Button_App2.Image = My.Resources.Resources.app_record_audio
        Me.Button_App2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App2.Location = New System.Drawing.Point(459, 169)
        Me.Button_App2.Name = "Button_App2"
        Me.Button_App2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App2.Size = New System.Drawing.Size(222, 160)
        Me.Button_App2.TabIndex = 15
        Me.Button_App2.Text = "Record Audio"
        Me.Button_App2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App2.UseVisualStyleBackColor = True
        '
        'Button_App3
        '
        Me.Button_App3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_App3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_App3.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Button_App3.Image = My.Resources.Resources.app_rip_audio_cd
        Me.Button_App3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_App3.Location = New System.Drawing.Point(459, 3)
        Me.Button_App3.Name = "Button_App3"
        Me.Button_App3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Button_App3.Size = New System.Drawing.Size(222, 160)
        Me.Button_App3.TabIndex = 16
        Me.Button_App3.Text = "Rip Audio CD"
        Me.Button_App3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_App3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_App3.UseVisualStyleBackColor = True
        '
        'Button_Help
        '
        Me.Button_Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Help.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Help.FlatAppearance.BorderSize = 0
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Help.Image = My.Resources.Resources.help
        Me.Button_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Help.Location = New System.Drawing.Point(627, 27)
        Me.Button_Help.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Help.Size = New System.Drawing.Size(30, 28)
        Me.Button_Help.TabIndex = 59
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Setting
        '
        Me.Button_Setting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Setting.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Setting.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Setting.FlatAppearance.BorderSize = 0
        Me.Button_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Setting.Image = My.Resources.Resources.setting
        Me.Button_Setting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Setting.Location = New System.Drawing.Point(661, 27)
        Me.Button_Setting.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Setting.Size = New System.Drawing.Size(30, 28)
        Me.Button_Setting.TabIndex = 58
        Me.Button_Setting.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 68)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(704, 24)
        Me.MenuStrip1.TabIndex = 58
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenu, Me.ContactSupportMenu, Me.EvlaRixMoreProductMenu, Me.HelpMenuSeparator1, Me.FeedbackMenu, Me.ToolStripSeparator4, Me.CheckForUpdatesMenu, Me.AboutMenu})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpMenu
        '
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpMenu.Size = New System.Drawing.Size(249, 22)
        Me.HelpMenu.Text = "Help"
        '
        'ContactSupportMenu
        '
        Me.ContactSupportMenu.Name = "ContactSupportMenu"
        Me.ContactSupportMenu.Size = New System.Drawing.Size(249, 22)
        Me.ContactSupportMenu.Text = "Contact Support"
        '
        'EvlaRixMoreProductMenu
        '
        Me.EvlaRixMoreProductMenu.Name = "EvlaRixMoreProductMenu"
        Me.EvlaRixMoreProductMenu.Size = New System.Drawing.Size(249, 22)
        Me.EvlaRixMoreProductMenu.Text = "Get More EvlaRix Software"
        '
        'HelpMenuSeparator1
        '
        Me.HelpMenuSeparator1.Name = "HelpMenuSeparator1"
        Me.HelpMenuSeparator1.Size = New System.Drawing.Size(246, 6)
        '
        'FeedbackMenu
        '
        Me.FeedbackMenu.Name = "FeedbackMenu"
        Me.FeedbackMenu.Size = New System.Drawing.Size(249, 22)
        Me.FeedbackMenu.Text = "Feedback"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(246, 6)
        '
        'CheckForUpdatesMenu
        '
        Me.CheckForUpdatesMenu.Name = "CheckForUpdatesMenu"
        Me.CheckForUpdatesMenu.Size = New System.Drawing.Size(249, 22)
        Me.CheckForUpdatesMenu.Text = "Check for Updates"
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(249, 22)
        Me.AboutMenu.Text = "About..."
        '
        'Button_Activate
        '
        Me.Button_Activate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Activate.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Activate.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Activate.FlatAppearance.BorderSize = 0
        Me.Button_Activate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Activate.Image = My.Resources.Resources.activate
        Me.Button_Activate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Activate.Location = New System.Drawing.Point(592, 27)
        Me.Button_Activate.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Activate.Name = "Button_Activate"
        Me.Button_Activate.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Activate.Size = New System.Drawing.Size(30, 28)
        Me.Button_Activate.TabIndex = 60
        Me.Button_Activate.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button_CompanyLogo, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(704, 49)
        Me.TableLayoutPanel1.TabIndex = 58
        '
        'Button_CompanyLogo
        '
        Me.Button_CompanyLogo.AutoSize = True
        Me.Button_CompanyLogo.BackColor = System.Drawing.Color.Transparent
        Me.Button_CompanyLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_CompanyLogo.FlatAppearance.BorderSize = 0
        Me.Button_CompanyLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CompanyLogo.Image = My.Resources.Resources.company_logo_2
        Me.Button_CompanyLogo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CompanyLogo.Location = New System.Drawing.Point(0, 0)
        Me.Button_CompanyLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_CompanyLogo.Name = "Button_CompanyLogo"
        Me.Button_CompanyLogo.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_CompanyLogo.Size = New System.Drawing.Size(140, 49)
        Me.Button_CompanyLogo.TabIndex = 56
        Me.Button_CompanyLogo.UseVisualStyleBackColor = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(704, 475)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel_App)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.Panel_Top)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio Recording"
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.Panel_App.ResumeLayout(False)
        Me.TableLayoutPanel_Output.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Panel_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Panel_App As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel_Output As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Timer_CheckUpdate As System.Windows.Forms.Timer
    Friend WithEvents Button_App6 As System.Windows.Forms.Button
    Friend WithEvents Button_App5 As System.Windows.Forms.Button
    Friend WithEvents Button_App4 As System.Windows.Forms.Button
    Friend WithEvents Button_App1 As System.Windows.Forms.Button
    Friend WithEvents Button_App2 As System.Windows.Forms.Button
    Friend WithEvents Button_App3 As System.Windows.Forms.Button
    Friend WithEvents Button_Help As System.Windows.Forms.Button
    Friend WithEvents Button_Setting As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactSupportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvlaRixMoreProductMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FeedbackMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_Activate As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_CompanyLogo As System.Windows.Forms.Button
End Class
