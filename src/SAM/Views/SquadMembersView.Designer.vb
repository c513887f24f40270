Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SquadMembersView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SquadMembersView))
        Me.lblVehicleStatisitic = New System.Windows.Forms.Label()
        Me.lsbSquadPlayerList = New System.Windows.Forms.ListBox()
        Me.cmdSquadPlayerList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbPlayerSearch = New System.Windows.Forms.TextBox()
        Me.lblPlayerCount = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btPlayerInfoFromSquadMemberList = New System.Windows.Forms.Button()
        Me.cmdSquadPlayerList.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVehicleStatisitic
        '
        resources.ApplyResources(Me.lblVehicleStatisitic, "lblVehicleStatisitic")
        Me.lblVehicleStatisitic.ForeColor = System.Drawing.Color.White
        Me.lblVehicleStatisitic.Name = "lblVehicleStatisitic"
        '
        'lsbSquadPlayerList
        '
        Me.lsbSquadPlayerList.BackColor = System.Drawing.Color.Wheat
        Me.lsbSquadPlayerList.ContextMenuStrip = Me.cmdSquadPlayerList
        Me.lsbSquadPlayerList.FormattingEnabled = True
        resources.ApplyResources(Me.lsbSquadPlayerList, "lsbSquadPlayerList")
        Me.lsbSquadPlayerList.Name = "lsbSquadPlayerList"
        '
        'cmdSquadPlayerList
        '
        Me.cmdSquadPlayerList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiInfo})
        Me.cmdSquadPlayerList.Name = "cmdSquadPlayerList"
        resources.ApplyResources(Me.cmdSquadPlayerList, "cmdSquadPlayerList")
        '
        'tsmiInfo
        '
        Me.tsmiInfo.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiInfo, "tsmiInfo")
        Me.tsmiInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiInfo.Image = Global.My.Resources.Resources.SAM_Info_22x22
        Me.tsmiInfo.Name = "tsmiInfo"
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lsbSquadPlayerList)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        '
        'tbPlayerSearch
        '
        resources.ApplyResources(Me.tbPlayerSearch, "tbPlayerSearch")
        Me.tbPlayerSearch.Name = "tbPlayerSearch"
        '
        'lblPlayerCount
        '
        Me.lblPlayerCount.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblPlayerCount, "lblPlayerCount")
        Me.lblPlayerCount.Name = "lblPlayerCount"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'btPlayerInfoFromSquadMemberList
        '
        resources.ApplyResources(Me.btPlayerInfoFromSquadMemberList, "btPlayerInfoFromSquadMemberList")
        Me.btPlayerInfoFromSquadMemberList.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btPlayerInfoFromSquadMemberList.FlatAppearance.BorderSize = 0
        Me.btPlayerInfoFromSquadMemberList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btPlayerInfoFromSquadMemberList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btPlayerInfoFromSquadMemberList.ForeColor = System.Drawing.Color.Black
        Me.btPlayerInfoFromSquadMemberList.Image = Global.My.Resources.Resources.SAM_Info_22x22
        Me.btPlayerInfoFromSquadMemberList.Name = "btPlayerInfoFromSquadMemberList"
        Me.btPlayerInfoFromSquadMemberList.UseVisualStyleBackColor = False
        '
        'SquadMembersView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.btPlayerInfoFromSquadMemberList)
        Me.Controls.Add(Me.lblPlayerCount)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.tbPlayerSearch)
        Me.Controls.Add(Me.lblVehicleStatisitic)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SquadMembersView"
        Me.cmdSquadPlayerList.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVehicleStatisitic As Label
    Friend WithEvents lsbSquadPlayerList As ListBox
    Friend WithEvents btOk As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label19 As Label
    Friend WithEvents tbPlayerSearch As TextBox
    Friend WithEvents lblPlayerCount As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmdSquadPlayerList As ContextMenuStrip
    Friend WithEvents tsmiInfo As ToolStripMenuItem
    Friend WithEvents btPlayerInfoFromSquadMemberList As Button
End Class
End Namespace
