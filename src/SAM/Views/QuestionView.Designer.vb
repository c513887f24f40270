Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class QuestionView
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuestionView))
        Me.Prompt = New System.Windows.Forms.Label()
        Me.btYes = New System.Windows.Forms.Button()
        Me.btNo = New System.Windows.Forms.Button()
        Me.SuspendLayout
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
        Me.btYes.UseVisualStyleBackColor = false
        '
        'btNo
        '
        resources.ApplyResources(Me.btNo, "btNo")
        Me.btNo.BackColor = System.Drawing.Color.White
        Me.btNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btNo.ForeColor = System.Drawing.Color.Black
        Me.btNo.Name = "btNo"
        Me.btNo.UseVisualStyleBackColor = false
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
        Me.ResumeLayout(false)
        
End Sub

    Friend WithEvents Prompt As Label
    Friend WithEvents btYes As Button
    Friend WithEvents btNo As Button
End Class
End Namespace
