Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ServerBrowserView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServerBrowserView))
        Me.btNo = New System.Windows.Forms.Button()
        Me.btYes = New System.Windows.Forms.Button()
        Me.btSearch = New System.Windows.Forms.Button()
        Me.tbSearchString = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lsbSearchResult = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pbBattleMetrics = New System.Windows.Forms.PictureBox()
        CType(Me.pbBattleMetrics,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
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
        'btYes
        '
        resources.ApplyResources(Me.btYes, "btYes")
        Me.btYes.BackColor = System.Drawing.Color.White
        Me.btYes.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btYes.ForeColor = System.Drawing.Color.Black
        Me.btYes.Name = "btYes"
        Me.btYes.UseVisualStyleBackColor = false
        '
        'btSearch
        '
        resources.ApplyResources(Me.btSearch, "btSearch")
        Me.btSearch.Name = "btSearch"
        Me.btSearch.UseVisualStyleBackColor = true
        '
        'tbSearchString
        '
        resources.ApplyResources(Me.tbSearchString, "tbSearchString")
        Me.tbSearchString.Name = "tbSearchString"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'lsbSearchResult
        '
        Me.lsbSearchResult.BackColor = System.Drawing.Color.Wheat
        resources.ApplyResources(Me.lsbSearchResult, "lsbSearchResult")
        Me.lsbSearchResult.FormattingEnabled = true
        Me.lsbSearchResult.Name = "lsbSearchResult"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'pbBattleMetrics
        '
        Me.pbBattleMetrics.Image = My.Resources.Resources.SAM_Battlemetrics_22x22
        resources.ApplyResources(Me.pbBattleMetrics, "pbBattleMetrics")
        Me.pbBattleMetrics.Name = "pbBattleMetrics"
        Me.pbBattleMetrics.TabStop = false
        '
        'ServerBrowserView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btNo
        Me.Controls.Add(Me.pbBattleMetrics)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lsbSearchResult)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbSearchString)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.btNo)
        Me.Controls.Add(Me.btYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ServerBrowserView"
        CType(Me.pbBattleMetrics,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents btNo As Button
    Friend WithEvents btYes As Button
    Friend WithEvents btSearch As Button
    Friend WithEvents tbSearchString As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lsbSearchResult As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents pbBattleMetrics As PictureBox
End Class
End Namespace
