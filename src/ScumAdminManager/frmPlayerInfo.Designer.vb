Namespace ScumAdminManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayerInfo))
        Me.tbSteamID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbPlayerName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbFamePoints = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbSquad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbSteamName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbSquadRank = New System.Windows.Forms.TextBox()
        Me.lblPlayerName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbFakeName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btSetGoldAmount = New System.Windows.Forms.Button()
        Me.btSetBankAmount = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbGoldAmount = New System.Windows.Forms.TextBox()
        Me.tbBankAmount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbSquadLeader = New System.Windows.Forms.TextBox()
        Me.btTeleportToFlag = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btSetFamePoints = New System.Windows.Forms.Button()
        Me.cmbFlagID = New System.Windows.Forms.ComboBox()
        Me.cmbFlagLocation = New System.Windows.Forms.ComboBox()
        Me.cmbSquadmembers = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbMemberCount = New System.Windows.Forms.TextBox()
        Me.tbSquadID = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btCopySteamName = New System.Windows.Forms.Button()
        Me.btCopyPlayerName = New System.Windows.Forms.Button()
        Me.btCopySteamID = New System.Windows.Forms.Button()
        Me.btOk = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbSteamID
        '
        Me.tbSteamID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSteamID, "tbSteamID")
        Me.tbSteamID.Name = "tbSteamID"
        Me.tbSteamID.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'tbPlayerName
        '
        Me.tbPlayerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbPlayerName, "tbPlayerName")
        Me.tbPlayerName.Name = "tbPlayerName"
        Me.tbPlayerName.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'tbFamePoints
        '
        Me.tbFamePoints.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbFamePoints, "tbFamePoints")
        Me.tbFamePoints.Name = "tbFamePoints"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'tbSquad
        '
        Me.tbSquad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSquad, "tbSquad")
        Me.tbSquad.Name = "tbSquad"
        Me.tbSquad.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'tbSteamName
        '
        Me.tbSteamName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSteamName, "tbSteamName")
        Me.tbSteamName.Name = "tbSteamName"
        Me.tbSteamName.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'tbSquadRank
        '
        Me.tbSquadRank.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSquadRank, "tbSquadRank")
        Me.tbSquadRank.Name = "tbSquadRank"
        Me.tbSquadRank.TabStop = False
        '
        'lblPlayerName
        '
        resources.ApplyResources(Me.lblPlayerName, "lblPlayerName")
        Me.lblPlayerName.ForeColor = System.Drawing.Color.White
        Me.lblPlayerName.Name = "lblPlayerName"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbFakeName)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.btSetGoldAmount)
        Me.GroupBox1.Controls.Add(Me.btSetBankAmount)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tbGoldAmount)
        Me.GroupBox1.Controls.Add(Me.tbBankAmount)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbSquadLeader)
        Me.GroupBox1.Controls.Add(Me.btTeleportToFlag)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btSetFamePoints)
        Me.GroupBox1.Controls.Add(Me.cmbFlagID)
        Me.GroupBox1.Controls.Add(Me.cmbFlagLocation)
        Me.GroupBox1.Controls.Add(Me.cmbSquadmembers)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbMemberCount)
        Me.GroupBox1.Controls.Add(Me.tbSquadID)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btCopySteamName)
        Me.GroupBox1.Controls.Add(Me.btCopyPlayerName)
        Me.GroupBox1.Controls.Add(Me.btCopySteamID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.tbPlayerName)
        Me.GroupBox1.Controls.Add(Me.tbSquadRank)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbSteamID)
        Me.GroupBox1.Controls.Add(Me.tbSquad)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbSteamName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbFamePoints)
        Me.GroupBox1.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'tbFakeName
        '
        Me.tbFakeName.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbFakeName, "tbFakeName")
        Me.tbFakeName.Name = "tbFakeName"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        '
        'btSetGoldAmount
        '
        Me.btSetGoldAmount.BackColor = System.Drawing.Color.White
        Me.btSetGoldAmount.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btSetGoldAmount, "btSetGoldAmount")
        Me.btSetGoldAmount.Name = "btSetGoldAmount"
        Me.btSetGoldAmount.UseVisualStyleBackColor = False
        '
        'btSetBankAmount
        '
        Me.btSetBankAmount.BackColor = System.Drawing.Color.White
        Me.btSetBankAmount.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btSetBankAmount, "btSetBankAmount")
        Me.btSetBankAmount.Name = "btSetBankAmount"
        Me.btSetBankAmount.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'tbGoldAmount
        '
        Me.tbGoldAmount.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbGoldAmount, "tbGoldAmount")
        Me.tbGoldAmount.Name = "tbGoldAmount"
        Me.tbGoldAmount.TabStop = False
        '
        'tbBankAmount
        '
        Me.tbBankAmount.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbBankAmount, "tbBankAmount")
        Me.tbBankAmount.Name = "tbBankAmount"
        Me.tbBankAmount.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'tbSquadLeader
        '
        Me.tbSquadLeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSquadLeader, "tbSquadLeader")
        Me.tbSquadLeader.Name = "tbSquadLeader"
        Me.tbSquadLeader.TabStop = False
        '
        'btTeleportToFlag
        '
        Me.btTeleportToFlag.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleportToFlag, "btTeleportToFlag")
        Me.btTeleportToFlag.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToFlag.Name = "btTeleportToFlag"
        Me.btTeleportToFlag.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'btSetFamePoints
        '
        Me.btSetFamePoints.BackColor = System.Drawing.Color.White
        Me.btSetFamePoints.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btSetFamePoints, "btSetFamePoints")
        Me.btSetFamePoints.Name = "btSetFamePoints"
        Me.btSetFamePoints.UseVisualStyleBackColor = False
        '
        'cmbFlagID
        '
        Me.cmbFlagID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFlagID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlagID.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFlagID, "cmbFlagID")
        Me.cmbFlagID.Name = "cmbFlagID"
        '
        'cmbFlagLocation
        '
        Me.cmbFlagLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFlagLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlagLocation.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFlagLocation, "cmbFlagLocation")
        Me.cmbFlagLocation.Name = "cmbFlagLocation"
        '
        'cmbSquadmembers
        '
        Me.cmbSquadmembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSquadmembers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSquadmembers.FormattingEnabled = True
        resources.ApplyResources(Me.cmbSquadmembers, "cmbSquadmembers")
        Me.cmbSquadmembers.Name = "cmbSquadmembers"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'tbMemberCount
        '
        Me.tbMemberCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbMemberCount, "tbMemberCount")
        Me.tbMemberCount.Name = "tbMemberCount"
        Me.tbMemberCount.TabStop = False
        '
        'tbSquadID
        '
        Me.tbSquadID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSquadID, "tbSquadID")
        Me.tbSquadID.Name = "tbSquadID"
        Me.tbSquadID.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'btCopySteamName
        '
        Me.btCopySteamName.BackColor = System.Drawing.Color.White
        Me.btCopySteamName.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btCopySteamName, "btCopySteamName")
        Me.btCopySteamName.Name = "btCopySteamName"
        Me.btCopySteamName.UseVisualStyleBackColor = False
        '
        'btCopyPlayerName
        '
        Me.btCopyPlayerName.BackColor = System.Drawing.Color.White
        Me.btCopyPlayerName.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btCopyPlayerName, "btCopyPlayerName")
        Me.btCopyPlayerName.Name = "btCopyPlayerName"
        Me.btCopyPlayerName.UseVisualStyleBackColor = False
        '
        'btCopySteamID
        '
        Me.btCopySteamID.BackColor = System.Drawing.Color.White
        Me.btCopySteamID.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btCopySteamID, "btCopySteamID")
        Me.btCopySteamID.Name = "btCopySteamID"
        Me.btCopySteamID.UseVisualStyleBackColor = False
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'frmPlayerInfo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPlayerName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPlayerInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbSteamID As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents tbPlayerName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbFamePoints As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbSquad As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tbSteamName As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tbSquadRank As TextBox
    Friend WithEvents lblPlayerName As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btOk As Button
    Friend WithEvents btCopySteamID As Button
    Friend WithEvents btCopySteamName As Button
    Friend WithEvents btCopyPlayerName As Button
    Friend WithEvents tbSquadID As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tbMemberCount As TextBox
    Friend WithEvents cmbSquadmembers As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btSetFamePoints As Button
    Friend WithEvents btTeleportToFlag As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbFlagID As ComboBox
    Friend WithEvents cmbFlagLocation As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tbSquadLeader As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents tbGoldAmount As TextBox
    Friend WithEvents tbBankAmount As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents btSetGoldAmount As Button
    Friend WithEvents btSetBankAmount As Button
    Friend WithEvents tbFakeName As TextBox
    Friend WithEvents Label14 As Label
End Class
End Namespace
