<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReplace
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Cmd_Replace = New System.Windows.Forms.Button()
        Cmd_Cancel = New System.Windows.Forms.Button()
        Txt_Find = New System.Windows.Forms.TextBox()
        Label_Find = New System.Windows.Forms.Label()
        Txt_Replace = New System.Windows.Forms.TextBox()
        Label_Replace = New System.Windows.Forms.Label()
        Timer_CheckEmptyTxt = New System.Windows.Forms.Timer(components)
        SuspendLayout()
        ' 
        ' Cmd_Replace
        ' 
        Cmd_Replace.Name = "Cmd_Replace"
        Cmd_Replace.TabIndex = 2
        Cmd_Replace.Text = "&Replace"
        Cmd_Replace.UseVisualStyleBackColor = True
        Cmd_Replace.FlatStyle = FlatStyle.System
        Cmd_Replace.Size = New Size(105, 30)
        Cmd_Replace.Location = New Point(112, 116)
        ' 
        ' Cmd_Cancel
        ' 
        Cmd_Cancel.Location = New Point(223, 116)
        Cmd_Cancel.Name = "Cmd_Cancel"
        Cmd_Cancel.TabIndex = 3
        Cmd_Cancel.Text = "Cancel"
        Cmd_Cancel.UseVisualStyleBackColor = True
        Cmd_Cancel.FlatStyle = FlatStyle.System
        Cmd_Cancel.Size = New Size(105, 30)
        ' 
        ' Txt_Find
        ' 
        Txt_Find.Location = New Point(16, 30)
        Txt_Find.Name = "Txt_Find"
        Txt_Find.TabIndex = 0
        Txt_Find.Size = New Size(312, 20)
        ' 
        ' Label_Find
        ' 
        Label_Find.AutoSize = True
        Label_Find.Location = New Point(13, 12)
        Label_Find.Name = "Label_Find"
        Label_Find.TabIndex = 4
        Label_Find.Text = "&Find what..."
        Label_Find.Size = New Size(62, 13)
        ' 
        ' Txt_Replace
        ' 
        Txt_Replace.Location = New Point(16, 78)
        Txt_Replace.Name = "Txt_Replace"
        Txt_Replace.TabIndex = 1
        Txt_Replace.Size = New Size(312, 20)
        ' 
        ' Label_Replace
        ' 
        Label_Replace.AutoSize = True
        Label_Replace.Location = New Point(13, 60)
        Label_Replace.Name = "Label_Replace"
        Label_Replace.TabIndex = 8
        Label_Replace.Text = "Replace & with..."
        Label_Replace.Size = New Size(78, 13)
        ' 
        ' Timer_CheckEmptyTxt
        ' 
        ' 
        ' FrmReplace
        ' 
        AutoScaleDimensions = New SizeF(96F, 96F)
        AutoScaleMode = AutoScaleMode.Dpi
        ClientSize = New Size(341, 161)
        Controls.Add(Txt_Replace)
        Controls.Add(Txt_Find)
        Controls.Add(Label_Replace)
        Controls.Add(Label_Find)
        Controls.Add(Cmd_Replace)
        Controls.Add(Cmd_Cancel)
        Font = New Font("Microsoft Sans Serif", 8.25F)
        FormBorderStyle = FormBorderStyle.FixedDialog
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmReplace"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "REplace"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Cmd_Replace As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Txt_Find As System.Windows.Forms.TextBox
    Friend WithEvents Label_Find As System.Windows.Forms.Label
    Friend WithEvents Txt_Replace As System.Windows.Forms.TextBox
    Friend WithEvents Label_Replace As System.Windows.Forms.Label
    Friend WithEvents Timer_CheckEmptyTxt As System.Windows.Forms.Timer
End Class
