<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProperties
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.ListView_Info = New System.Windows.Forms.ListView()
        Me.ContextMenuCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_Left = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel_Thumbnail = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel_NextBack = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Next = New System.Windows.Forms.Button()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ContextMenuCopy.SuspendLayout()
        Me.Panel_Left.SuspendLayout()
        Me.TableLayoutPanel_NextBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.ItemSize = New System.Drawing.Size(66, 20)
        Me.TabControl1.Location = New System.Drawing.Point(131, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(5, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(424, 484)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.ListView_Info)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(416, 456)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Close.Location = New System.Drawing.Point(445, 506)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(109, 29)
        Me.Button_Close.TabIndex = 1
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'ListView_Info
        '
        Me.ListView_Info.ContextMenuStrip = Me.ContextMenuCopy
        Me.ListView_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ListView_Info.HideSelection = False
        Me.ListView_Info.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Info.Name = "ListView_Info"
        Me.ListView_Info.Size = New System.Drawing.Size(410, 450)
        Me.ListView_Info.TabIndex = 20
        Me.ListView_Info.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuCopy
        '
        Me.ContextMenuCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.CopyAllMenuItem})
        Me.ContextMenuCopy.Name = "ContextMenu1"
        Me.ContextMenuCopy.Size = New System.Drawing.Size(120, 48)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'CopyAllMenuItem
        '
        Me.CopyAllMenuItem.Name = "CopyAllMenuItem"
        Me.CopyAllMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.CopyAllMenuItem.Text = "Copy All"
        '
        'Panel_Left
        '
        Me.Panel_Left.Controls.Add(Me.FlowLayoutPanel_Thumbnail)
        Me.Panel_Left.Controls.Add(Me.TableLayoutPanel_NextBack)
        Me.Panel_Left.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Left.Name = "Panel_Left"
        Me.Panel_Left.Padding = New System.Windows.Forms.Padding(0, 10, 0, 12)
        Me.Panel_Left.Size = New System.Drawing.Size(130, 157)
        Me.Panel_Left.TabIndex = 5
        '
        'FlowLayoutPanel_Thumbnail
        '
        Me.FlowLayoutPanel_Thumbnail.AutoScroll = True
        Me.FlowLayoutPanel_Thumbnail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_Thumbnail.Location = New System.Drawing.Point(0, 10)
        Me.FlowLayoutPanel_Thumbnail.Name = "FlowLayoutPanel_Thumbnail"
        Me.FlowLayoutPanel_Thumbnail.Padding = New System.Windows.Forms.Padding(11, 0, 0, 0)
        Me.FlowLayoutPanel_Thumbnail.Size = New System.Drawing.Size(130, 98)
        Me.FlowLayoutPanel_Thumbnail.TabIndex = 0
        '
        'TableLayoutPanel_NextBack
        '
        Me.TableLayoutPanel_NextBack.ColumnCount = 2
        Me.TableLayoutPanel_NextBack.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_NextBack.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_NextBack.Controls.Add(Me.Button_Next, 0, 0)
        Me.TableLayoutPanel_NextBack.Controls.Add(Me.Button_Back, 0, 0)
        Me.TableLayoutPanel_NextBack.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel_NextBack.Location = New System.Drawing.Point(0, 108)
        Me.TableLayoutPanel_NextBack.Name = "TableLayoutPanel_NextBack"
        Me.TableLayoutPanel_NextBack.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.TableLayoutPanel_NextBack.RowCount = 1
        Me.TableLayoutPanel_NextBack.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_NextBack.Size = New System.Drawing.Size(130, 37)
        Me.TableLayoutPanel_NextBack.TabIndex = 1
        '
        'Button_Next
        '
        Me.Button_Next.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Next.FlatAppearance.BorderSize = 0
        Me.Button_Next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Next.Image = My.Resources.Resources.info_arrow_next
        Me.Button_Next.Location = New System.Drawing.Point(68, 3)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(49, 31)
        Me.Button_Next.TabIndex = 8
        Me.Button_Next.UseVisualStyleBackColor = True
        '
        'Button_Back
        '
        Me.Button_Back.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Back.FlatAppearance.BorderSize = 0
        Me.Button_Back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Back.Image = My.Resources.Resources.info_arrow_back
        Me.Button_Back.Location = New System.Drawing.Point(13, 3)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(49, 31)
        Me.Button_Back.TabIndex = 7
        Me.Button_Back.UseVisualStyleBackColor = True
        '
        'FrmProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(565, 546)
        Me.Controls.Add(Me.Panel_Left)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(461, 585)
        Me.Name = "FrmProperties"
        Me.ShowInTaskbar = False
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Properties"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ContextMenuCopy.ResumeLayout(False)
        Me.Panel_Left.ResumeLayout(False)
        Me.TableLayoutPanel_NextBack.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents ListView_Info As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuCopy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel_Left As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel_Thumbnail As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel_NextBack As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Next As System.Windows.Forms.Button
    Friend WithEvents Button_Back As System.Windows.Forms.Button

End Class
