Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewWave
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_SampleRate = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Channels = New System.Windows.Forms.ComboBox()
        Me.ComboBox_BitDepth = New System.Windows.Forms.ComboBox()
        Me.Label_Unit1 = New System.Windows.Forms.Label()
        Me.Label_Unit2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(142, 141)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(106, 28)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "确定"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Cancel.Location = New System.Drawing.Point(254, 141)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(106, 28)
        Me.Button_Cancel.TabIndex = 5
        Me.Button_Cancel.Text = "取消"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(1, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 28)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "采样频率 (S)："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(1, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 28)
        Me.Label4.TabIndex = 161
        Me.Label4.Text = "位深度 (B)："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox_SampleRate
        '
        Me.ComboBox_SampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SampleRate.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SampleRate.FormattingEnabled = True
        Me.ComboBox_SampleRate.Location = New System.Drawing.Point(118, 21)
        Me.ComboBox_SampleRate.Name = "ComboBox_SampleRate"
        Me.ComboBox_SampleRate.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_SampleRate.TabIndex = 1
        '
        'ComboBox_Channels
        '
        Me.ComboBox_Channels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Channels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Channels.FormattingEnabled = True
        Me.ComboBox_Channels.Location = New System.Drawing.Point(118, 54)
        Me.ComboBox_Channels.Name = "ComboBox_Channels"
        Me.ComboBox_Channels.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_Channels.TabIndex = 2
        '
        'ComboBox_BitDepth
        '
        Me.ComboBox_BitDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BitDepth.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_BitDepth.FormattingEnabled = True
        Me.ComboBox_BitDepth.Location = New System.Drawing.Point(118, 86)
        Me.ComboBox_BitDepth.Name = "ComboBox_BitDepth"
        Me.ComboBox_BitDepth.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox_BitDepth.TabIndex = 3
        '
        'Label_Unit1
        '
        Me.Label_Unit1.AutoSize = True
        Me.Label_Unit1.Font = New System.Drawing.Font("微软雅黑", 8.25!)
        Me.Label_Unit1.Location = New System.Drawing.Point(289, 25)
        Me.Label_Unit1.Name = "Label_Unit1"
        Me.Label_Unit1.Size = New System.Drawing.Size(20, 13)
        Me.Label_Unit1.TabIndex = 169
        Me.Label_Unit1.Text = "Hz"
        '
        'Label_Unit2
        '
        Me.Label_Unit2.AutoSize = True
        Me.Label_Unit2.Font = New System.Drawing.Font("新宋体", 8.25!)
        Me.Label_Unit2.Location = New System.Drawing.Point(289, 89)
        Me.Label_Unit2.Name = "Label_Unit2"
        Me.Label_Unit2.Size = New System.Drawing.Size(23, 13)
        Me.Label_Unit2.TabIndex = 170
        Me.Label_Unit2.Text = "Bits"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(1, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 28)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "声道数量："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrmNewWave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(371, 181)
        Me.Controls.Add(Me.Label_Unit2)
        Me.Controls.Add(Me.Label_Unit1)
        Me.Controls.Add(Me.ComboBox_BitDepth)
        Me.Controls.Add(Me.ComboBox_Channels)
        Me.Controls.Add(Me.ComboBox_SampleRate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Font = New System.Drawing.Font("新宋体", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNewWave"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As Button
    Friend WithEvents Button_Cancel As Button
    Private WithEvents Label2 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label4 As Label
    Friend WithEvents ComboBox_SampleRate As ComboBox
    Friend WithEvents ComboBox_Channels As ComboBox
    Friend WithEvents ComboBox_BitDepth As ComboBox
    Friend WithEvents Label_Unit1 As Label
    Friend WithEvents Label_Unit2 As Label
End Class
