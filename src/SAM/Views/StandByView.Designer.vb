Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StandByView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StandByView))
        Me.SAM = New System.Windows.Forms.Label()
        Me.pbSam = New System.Windows.Forms.PictureBox()
        CType(Me.pbSam,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'SAM
        '
        Me.SAM.BackColor = System.Drawing.Color.Black
        Me.SAM.Cursor = System.Windows.Forms.Cursors.Default
        Me.SAM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SAM.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SAM, "SAM")
        Me.SAM.Name = "SAM"
        '
        'pbSam
        '
        Me.pbSam.BackColor = System.Drawing.Color.Black
        Me.pbSam.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSam.Image = My.Resources.Resources.SAM_83x39
        resources.ApplyResources(Me.pbSam, "pbSam")
        Me.pbSam.Name = "pbSam"
        Me.pbSam.TabStop = false
        '
        'StandByView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = My.Resources.Resources.SAM_BackGroundDots
        Me.ControlBox = false
        Me.Controls.Add(Me.pbSam)
        Me.Controls.Add(Me.SAM)
        Me.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "StandByView"
        Me.TopMost = true
        CType(Me.pbSam,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents SAM As Label
    Friend WithEvents pbSam As PictureBox
End Class
End Namespace
