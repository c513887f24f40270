Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgBoxView
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Me.btOk.Location = New System.Drawing.Point(0, 124)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(279, 30)
        Me.btOk.TabIndex = 4
        Me.btOk.Text = "OK"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'Prompt
        '
        Me.Prompt.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Prompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prompt.ForeColor = System.Drawing.Color.White
        Me.Prompt.Location = New System.Drawing.Point(0, 1)
        Me.Prompt.Name = "Prompt"
        Me.Prompt.Size = New System.Drawing.Size(279, 120)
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
        Me.ClientSize = New System.Drawing.Size(279, 154)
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
