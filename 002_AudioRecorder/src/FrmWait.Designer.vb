Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        lbl_WaitFile = New Label
        Me.SuspendLayout()
        With lbl_WaitFile
            .Location = New System.Drawing.Point(0, 0)
            .Name = Module1.bg(Of String)(2184478942UI)
            .Size = New Size(394, 23)
            .TabIndex = 13
            .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            .UseCompatibleTextRendering = True
            .Padding = New System.Windows.Forms.Padding(6, 4, 9, 0)
            .Dock = DockStyle.Top
            .AutoEllipsis = True
            .Font = New System.Drawing.Font(Module1.be(Of String)(2321971463UI), 8.25!)
        End With
        Cmd_Cancel = New Button
        With Cmd_Cancel
            .Name = Module1.bh(Of String)(3796470772UI)
            .DialogResult = System.Windows.Forms.DialogResult.Cancel
            .Size = New System.Drawing.Size(105, 32)
            .TabIndex = 3
            .Text = Module1.bf(Of String)(1829994272UI)
            .UseVisualStyleBackColor = True
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            .Location = New System.Drawing.Point(279, 37)
        End With
        Panel_FirstProgress = New Panel
        With Panel_FirstProgress
            .SuspendLayout()
            .Name = Module1.bh(Of String)(1071380096UI)
            Me.Controls.Add(Panel_FirstProgress)
            .Size = New System.Drawing.Size(394, 29)
            .TabIndex = 14
            .Dock = DockStyle.Top
            .Padding = New System.Windows.Forms.Padding(11, 2, 11, 2)
            .Location = New System.Drawing.Point(0, 23)
            ProgressBar1 = New ProgressBar
            With ProgressBar1
                Panel_FirstProgress.Controls.Add(ProgressBar1)
                .Name = Module1.be(Of String)(1303800210UI)
                .Dock = DockStyle.Fill
                .Size = New System.Drawing.Size(372, 25)
                .TabIndex = 0
                .ImeMode = System.Windows.Forms.ImeMode.NoControl
                .MarqueeAnimationSpeed = 80
                .Location = New Drawing.Point(11, 2)
            End With
        End With

        Panel_Bottom = New Panel
        With Panel_Bottom
            .SuspendLayout()
            .Name = Module1.bg(Of String)(4224471349UI)
            Me.Controls.Add(Panel_Bottom)
            Me.Controls.Add(lbl_WaitFile)
            .Dock = DockStyle.Fill
            .TabIndex = 15
            .Location = New System.Drawing.Point(0, 23)
            .Size = New Size(394, 80)
            .Controls.Add(Cmd_Cancel)
        End With
        lbl_WaitFileNo = New Label
        With lbl_WaitFileNo
            Panel_Bottom.Controls.Add(lbl_WaitFileNo)
            .Name = Module1.be(Of String)(2289950358UI)
            .AutoEllipsis = True
            .Font = New System.Drawing.Font(Module1.bd(Of String)(2748050521UI), 8.25!)
            .Location = New System.Drawing.Point(11, 40)
            .Size = New System.Drawing.Size(257, 21)
            .TabIndex = 4
        End With
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(394, 103)
        Me.Font = New System.Drawing.Font(Module1.bf(Of String)(457178764UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = Module1.bg(Of String)(3127942203UI)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Module1.bg(Of String)(263199292UI)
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
