Namespace ScumAdminManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuestion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuestion))
        Me.Prompt = New System.Windows.Forms.Label()
        Me.btYes = New System.Windows.Forms.Button()
        Me.btNo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Prompt
        '
        resources.ApplyResources(Me.Prompt, "Prompt")
        Me.Prompt.ForeColor = System.Drawing.Color.White
        Me.Prompt.Name = "Prompt"
        '
        'btYes
        '
        resources.ApplyResources(Me.btYes, "btYes")
        Me.btYes.BackColor = System.Drawing.Color.White
        Me.btYes.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btYes.ForeColor = System.Drawing.Color.Black
        Me.btYes.Name = "btYes"
        Me.btYes.UseVisualStyleBackColor = False
        '
        'btNo
        '
        resources.ApplyResources(Me.btNo, "btNo")
        Me.btNo.BackColor = System.Drawing.Color.White
        Me.btNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btNo.ForeColor = System.Drawing.Color.Black
        Me.btNo.Name = "btNo"
        Me.btNo.UseVisualStyleBackColor = False
        '
        'frmQuestion
        '
        Me.AcceptButton = Me.btYes
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btNo
        Me.Controls.Add(Me.btNo)
        Me.Controls.Add(Me.Prompt)
        Me.Controls.Add(Me.btYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmQuestion"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Prompt As Label
    Friend WithEvents btYes As Button
    Friend WithEvents btNo As Button
End Class
End Namespace
