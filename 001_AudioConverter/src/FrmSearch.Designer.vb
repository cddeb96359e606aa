<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSearch
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_Info = New System.Windows.Forms.Label()
        Me.TextBox_Search = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel_Found = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Button_Erase = New System.Windows.Forms.Button()
        Me.DataSet = New Global.AudioConverter.DataSet()
        Me.ProgressBar_Search = New System.Windows.Forms.ProgressBar()
        Me.Panel_Top.SuspendLayout()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Info
        '
        Me.Label_Info.AutoSize = True
        Me.Label_Info.BackColor = System.Drawing.Color.Transparent
        Me.Label_Info.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label_Info.ForeColor = System.Drawing.Color.Gray
        Me.Label_Info.Location = New System.Drawing.Point(11, 9)
        Me.Label_Info.Name = "Label_Info"
        Me.Label_Info.Size = New System.Drawing.Size(150, 15)
        Me.Label_Info.TabIndex = 0
        Me.Label_Info.Text = "Type Devide Or Format Name"
        '
        'TextBox_Search
        '
        Me.TextBox_Search.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Search.Font = New System.Drawing.Font("Georgia", 14.25!)
        Me.TextBox_Search.Location = New System.Drawing.Point(4, 4)
        Me.TextBox_Search.Name = "TextBox_Search"
        Me.TextBox_Search.Size = New System.Drawing.Size(451, 26)
        Me.TextBox_Search.TabIndex = 1
        '
        'FlowLayoutPanel_Found
        '
        Me.FlowLayoutPanel_Found.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel_Found.AutoScroll = True
        Me.FlowLayoutPanel_Found.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel_Found.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel_Found.Location = New System.Drawing.Point(12, 61)
        Me.FlowLayoutPanel_Found.Name = "FlowLayoutPanel_Found"
        Me.FlowLayoutPanel_Found.Size = New System.Drawing.Size(487, 352)
        Me.FlowLayoutPanel_Found.TabIndex = 2
        '
        'Panel_Top
        '
        Me.Panel_Top.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Top.BackColor = System.Drawing.Color.White
        Me.Panel_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Top.Controls.Add(Me.Label_Info)
        Me.Panel_Top.Controls.Add(Me.TextBox_Search)
        Me.Panel_Top.Controls.Add(Me.Button_Erase)
        Me.Panel_Top.Location = New System.Drawing.Point(12, 14)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel_Top.Size = New System.Drawing.Size(487, 36)
        Me.Panel_Top.TabIndex = 3
        '
        'Button_Erase
        '
        Me.Button_Erase.BackColor = System.Drawing.SystemColors.Window
        Me.Button_Erase.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_Erase.Enabled = False
        Me.Button_Erase.FlatAppearance.BorderSize = 0
        Me.Button_Erase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Erase.Image = My.Resources.Resources.search_find
        Me.Button_Erase.Location = New System.Drawing.Point(455, 4)
        Me.Button_Erase.Name = "Button_Erase"
        Me.Button_Erase.Size = New System.Drawing.Size(26, 26)
        Me.Button_Erase.TabIndex = 2
        Me.Button_Erase.UseVisualStyleBackColor = False
        '
        'DataSet
        '
        Me.DataSet.DataSetName = "NewDataSet"
        Me.DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProgressBar_Search
        '
        Me.ProgressBar_Search.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Search.Location = New System.Drawing.Point(12, 414)
        Me.ProgressBar_Search.Name = "ProgressBar_Search"
        Me.ProgressBar_Search.Size = New System.Drawing.Size(487, 10)
        Me.ProgressBar_Search.TabIndex = 4
        Me.ProgressBar_Search.Visible = False
        '
        'FrmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(511, 425)
        Me.Controls.Add(Me.ProgressBar_Search)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.FlowLayoutPanel_Found)
        Me.Font = New System.Drawing.Font("Georgia", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSearch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search"
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Info As System.Windows.Forms.Label
    Friend WithEvents TextBox_Search As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel_Found As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Button_Erase As System.Windows.Forms.Button
    Friend WithEvents DataSet As Global.AudioConverter.DataSet
    Friend WithEvents ProgressBar_Search As System.Windows.Forms.ProgressBar
End Class
