<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form đã ghi đè phương thức Dispose để dọn dẹp danh sách thành phần.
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

    'Yêu cầu bởi Trình thiết kế Windows Form
    Private components As System.ComponentModel.IContainer

    'Lưu ý: Thủ tục sau đây là bắt buộc đối với Trình thiết kế Windows Form
    'Có thể sửa đổi bằng cách sử dụng Trình thiết kế Windows Form.  
    'Không sửa đổi bằng cách sử dụng trình chỉnh sửa mã.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_EULA = New System.Windows.Forms.LinkLabel()
        Me.Button_Site = New System.Windows.Forms.Button()
        Me.Button_FaceBook = New System.Windows.Forms.Button()
        Me.Button_Twitter = New System.Windows.Forms.Button()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.Label_Copyright = New System.Windows.Forms.Label()
        Me.PictureBox_Top = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox_Logo = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.Label_Ver = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_Bottom.SuspendLayout()
        CType(Me.PictureBox_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_EULA
        '
        Me.Label_EULA.AutoSize = True
        Me.Label_EULA.BackColor = System.Drawing.Color.Transparent
        Me.Label_EULA.DisabledLinkColor = System.Drawing.Color.Black
        Me.Label_EULA.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_EULA.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label_EULA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EULA.LinkColor = System.Drawing.Color.White
        Me.Label_EULA.Location = New System.Drawing.Point(233, 11)
        Me.Label_EULA.Name = "Label_EULA"
        Me.Label_EULA.Size = New System.Drawing.Size(33, 21)
        Me.Label_EULA.TabIndex = 2
        Me.Label_EULA.TabStop = True
        Me.Label_EULA.Text = "Policy "
        Me.Label_EULA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_EULA.UseCompatibleTextRendering = True
        '
        'Button_Site
        '
        Me.Button_Site.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Site.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Site.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Site.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button_Site.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Site.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Button_Site.ForeColor = System.Drawing.Color.White
        Me.Button_Site.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Site.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Site.Location = New System.Drawing.Point(158, 189)
        Me.Button_Site.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Site.Name = "Button_Site"
        Me.Button_Site.Size = New System.Drawing.Size(113, 40)
        Me.Button_Site.TabIndex = 18
        Me.Button_Site.Text = "Site"
        Me.Button_Site.UseVisualStyleBackColor = False
        '
        'Button_FaceBook
        '
        Me.Button_FaceBook.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_FaceBook.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_FaceBook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_FaceBook.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button_FaceBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FaceBook.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Button_FaceBook.ForeColor = System.Drawing.Color.White
        Me.Button_FaceBook.Image = My.Resources.Resources.social_facebook
        Me.Button_FaceBook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_FaceBook.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_FaceBook.Location = New System.Drawing.Point(41, 189)
        Me.Button_FaceBook.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_FaceBook.Name = "Button_FaceBook"
        Me.Button_FaceBook.Padding = New System.Windows.Forms.Padding(4, 0, 2, 2)
        Me.Button_FaceBook.Size = New System.Drawing.Size(113, 40)
        Me.Button_FaceBook.TabIndex = 14
        Me.Button_FaceBook.Text = "FaceBook "
        Me.Button_FaceBook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_FaceBook.UseVisualStyleBackColor = False
        '
        'Button_Twitter
        '
        Me.Button_Twitter.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button_Twitter.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Twitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Twitter.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button_Twitter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Twitter.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Button_Twitter.ForeColor = System.Drawing.Color.White
        Me.Button_Twitter.Image = My.Resources.Resources.social_twitter
        Me.Button_Twitter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Twitter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Twitter.Location = New System.Drawing.Point(275, 189)
        Me.Button_Twitter.Name = "Button_Twitter"
        Me.Button_Twitter.Padding = New System.Windows.Forms.Padding(4, 0, 2, 2)
        Me.Button_Twitter.Size = New System.Drawing.Size(113, 40)
        Me.Button_Twitter.TabIndex = 15
        Me.Button_Twitter.Text = "Twitter "
        Me.Button_Twitter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Twitter.UseVisualStyleBackColor = False
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Controls.Add(Me.PictureBox_Logo)
        Me.Panel_Bottom.Controls.Add(Me.Panel1)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 268)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(428, 37)
        Me.Panel_Bottom.TabIndex = 19
        '
        'Label_Copyright
        '
        Me.Label_Copyright.AutoSize = True
        Me.Label_Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Label_Copyright.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_Copyright.ForeColor = System.Drawing.Color.White
        Me.Label_Copyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Copyright.Location = New System.Drawing.Point(7, 11)
        Me.Label_Copyright.Name = "Label_Copyright"
        Me.Label_Copyright.Size = New System.Drawing.Size(226, 13)
        Me.Label_Copyright.TabIndex = 0
        Me.Label_Copyright.Text = "2018 EvlaRix Inc.  All rights reserved. "
        '
        'PictureBox_Top
        '
        Me.PictureBox_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.PictureBox_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox_Top.Image = My.Resources.Resources.About
        Me.PictureBox_Top.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox_Top.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Top.Name = "PictureBox_Top"
        Me.PictureBox_Top.Size = New System.Drawing.Size(428, 157)
        Me.PictureBox_Top.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Top.TabIndex = 20
        Me.PictureBox_Top.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DimGray
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(0, 267)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 1)
        Me.Label1.TabIndex = 21
        '
        'PictureBox_Logo
        '
        Me.PictureBox_Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox_Logo.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox_Logo.Image = My.Resources.Resources.company_logo
        Me.PictureBox_Logo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox_Logo.Location = New System.Drawing.Point(316, 0)
        Me.PictureBox_Logo.Name = "PictureBox_Logo"
        Me.PictureBox_Logo.Size = New System.Drawing.Size(112, 37)
        Me.PictureBox_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Logo.TabIndex = 3
        Me.PictureBox_Logo.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label_Copyright)
        Me.Panel1.Controls.Add(Me.Label_EULA)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(7, 11, 7, 7)
        Me.Panel1.Size = New System.Drawing.Size(316, 37)
        Me.Panel1.TabIndex = 4
        '
        'Label_Version
        '
        Me.Label_Version.AutoSize = True
        Me.Label_Version.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label_Version.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Version.ForeColor = System.Drawing.Color.White
        Me.Label_Version.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Version.Location = New System.Drawing.Point(3, 0)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.Size = New System.Drawing.Size(118, 19)
        Me.Label_Version.TabIndex = 22
        Me.Label_Version.Text = "Version:"
        Me.Label_Version.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Ver
        '
        Me.Label_Ver.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label_Ver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Ver.ForeColor = System.Drawing.Color.White
        Me.Label_Ver.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ver.Location = New System.Drawing.Point(127, 0)
        Me.Label_Ver.Name = "Label_Ver"
        Me.Label_Ver.Size = New System.Drawing.Size(50, 19)
        Me.Label_Ver.TabIndex = 23
        Me.Label_Ver.Text = "0.0.0"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.44444!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.55556!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Ver, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Version, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(224, 106)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(180, 19)
        Me.TableLayoutPanel1.TabIndex = 24
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(428, 305)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox_Top)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.Button_Site)
        Me.Controls.Add(Me.Button_Twitter)
        Me.Controls.Add(Me.Button_FaceBook)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.Panel_Bottom.ResumeLayout(False)
        CType(Me.PictureBox_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_EULA As LinkLabel
    Friend WithEvents Button_Twitter As Button
    Friend WithEvents Button_FaceBook As Button
    Friend WithEvents Button_Site As Button
    Friend WithEvents Panel_Bottom As Panel
    Friend WithEvents Label_Copyright As Label
    Friend WithEvents PictureBox_Top As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox_Logo As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label_Version As Label
    Friend WithEvents Label_Ver As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
