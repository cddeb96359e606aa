<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBrowseDisc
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
        Me.FlowLayoutPanel_Found = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel_Found
        '
        Me.FlowLayoutPanel_Found.AutoScroll = True
        Me.FlowLayoutPanel_Found.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel_Found.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_Found.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_Found.Name = "FlowLayoutPanel_Found"
        Me.FlowLayoutPanel_Found.Size = New System.Drawing.Size(494, 161)
        Me.FlowLayoutPanel_Found.TabIndex = 3
        '
        'FrmBrowseDisc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(494, 161)
        Me.Controls.Add(Me.FlowLayoutPanel_Found)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBrowseDisc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel_Found As System.Windows.Forms.FlowLayoutPanel
End Class
