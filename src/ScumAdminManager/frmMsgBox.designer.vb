Namespace ScumAdminManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMsgBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btOk = New System.Windows.Forms.Button()
        Me.Prompt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Location = New System.Drawing.Point(0, 80)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(200, 30)
        Me.btOk.TabIndex = 4
        Me.btOk.Text = "OK"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'Prompt
        '
        Me.Prompt.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Prompt.ForeColor = System.Drawing.Color.White
        Me.Prompt.Location = New System.Drawing.Point(0, 15)
        Me.Prompt.Name = "Prompt"
        Me.Prompt.Size = New System.Drawing.Size(200, 51)
        Me.Prompt.TabIndex = 6
        Me.Prompt.Text = "Prompt"
        Me.Prompt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMsgBox
        '
        Me.AcceptButton = Me.btOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btOk
        Me.ClientSize = New System.Drawing.Size(200, 110)
        Me.Controls.Add(Me.Prompt)
        Me.Controls.Add(Me.btOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMsgBox"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btOk As Button
    Friend WithEvents Prompt As Label
End Class
End Namespace
