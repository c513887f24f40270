Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayerInfoView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayerInfoView))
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
        Me.btSetFakeName = New System.Windows.Forms.Button()
        Me.btChangeBankAmount = New System.Windows.Forms.Button()
        Me.btChangeFamePoints = New System.Windows.Forms.Button()
        Me.btChangeGoldAmount = New System.Windows.Forms.Button()
        Me.btTeleportToUser = New System.Windows.Forms.Button()
        Me.btTeleportToPlayer = New System.Windows.Forms.Button()
        Me.tbFakeName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbBankAmount = New System.Windows.Forms.TextBox()
        Me.btSetGoldAmount = New System.Windows.Forms.Button()
        Me.btSetBankAmount = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbGoldAmount = New System.Windows.Forms.TextBox()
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
        Me.pbPlayerInfo = New System.Windows.Forms.PictureBox()
        Me.PlayerInfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSteamID
        '
        resources.ApplyResources(Me.tbSteamID, "tbSteamID")
        Me.tbSteamID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSteamID.Name = "tbSteamID"
        Me.tbSteamID.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSteamID, resources.GetString("tbSteamID.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'tbPlayerName
        '
        resources.ApplyResources(Me.tbPlayerName, "tbPlayerName")
        Me.tbPlayerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbPlayerName.Name = "tbPlayerName"
        Me.tbPlayerName.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbPlayerName, resources.GetString("tbPlayerName.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'tbFamePoints
        '
        resources.ApplyResources(Me.tbFamePoints, "tbFamePoints")
        Me.tbFamePoints.BackColor = System.Drawing.Color.White
        Me.tbFamePoints.Name = "tbFamePoints"
        Me.PlayerInfoToolTip.SetToolTip(Me.tbFamePoints, resources.GetString("tbFamePoints.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'tbSquad
        '
        resources.ApplyResources(Me.tbSquad, "tbSquad")
        Me.tbSquad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSquad.Name = "tbSquad"
        Me.tbSquad.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSquad, resources.GetString("tbSquad.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'tbSteamName
        '
        resources.ApplyResources(Me.tbSteamName, "tbSteamName")
        Me.tbSteamName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSteamName.Name = "tbSteamName"
        Me.tbSteamName.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSteamName, resources.GetString("tbSteamName.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'tbSquadRank
        '
        resources.ApplyResources(Me.tbSquadRank, "tbSquadRank")
        Me.tbSquadRank.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSquadRank.Name = "tbSquadRank"
        Me.tbSquadRank.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSquadRank, resources.GetString("tbSquadRank.ToolTip"))
        '
        'lblPlayerName
        '
        resources.ApplyResources(Me.lblPlayerName, "lblPlayerName")
        Me.lblPlayerName.ForeColor = System.Drawing.Color.White
        Me.lblPlayerName.Name = "lblPlayerName"
        Me.PlayerInfoToolTip.SetToolTip(Me.lblPlayerName, resources.GetString("lblPlayerName.ToolTip"))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btSetFakeName)
        Me.GroupBox1.Controls.Add(Me.btChangeBankAmount)
        Me.GroupBox1.Controls.Add(Me.btChangeFamePoints)
        Me.GroupBox1.Controls.Add(Me.btChangeGoldAmount)
        Me.GroupBox1.Controls.Add(Me.btTeleportToUser)
        Me.GroupBox1.Controls.Add(Me.btTeleportToPlayer)
        Me.GroupBox1.Controls.Add(Me.tbFakeName)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.tbBankAmount)
        Me.GroupBox1.Controls.Add(Me.btSetGoldAmount)
        Me.GroupBox1.Controls.Add(Me.btSetBankAmount)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tbGoldAmount)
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
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'btSetFakeName
        '
        resources.ApplyResources(Me.btSetFakeName, "btSetFakeName")
        Me.btSetFakeName.BackColor = System.Drawing.Color.White
        Me.btSetFakeName.ForeColor = System.Drawing.Color.Black
        Me.btSetFakeName.Name = "btSetFakeName"
        Me.PlayerInfoToolTip.SetToolTip(Me.btSetFakeName, resources.GetString("btSetFakeName.ToolTip"))
        Me.btSetFakeName.UseVisualStyleBackColor = False
        '
        'btChangeBankAmount
        '
        resources.ApplyResources(Me.btChangeBankAmount, "btChangeBankAmount")
        Me.btChangeBankAmount.BackColor = System.Drawing.Color.White
        Me.btChangeBankAmount.ForeColor = System.Drawing.Color.Black
        Me.btChangeBankAmount.Name = "btChangeBankAmount"
        Me.PlayerInfoToolTip.SetToolTip(Me.btChangeBankAmount, resources.GetString("btChangeBankAmount.ToolTip"))
        Me.btChangeBankAmount.UseVisualStyleBackColor = False
        '
        'btChangeFamePoints
        '
        resources.ApplyResources(Me.btChangeFamePoints, "btChangeFamePoints")
        Me.btChangeFamePoints.BackColor = System.Drawing.Color.White
        Me.btChangeFamePoints.ForeColor = System.Drawing.Color.Black
        Me.btChangeFamePoints.Name = "btChangeFamePoints"
        Me.PlayerInfoToolTip.SetToolTip(Me.btChangeFamePoints, resources.GetString("btChangeFamePoints.ToolTip"))
        Me.btChangeFamePoints.UseVisualStyleBackColor = False
        '
        'btChangeGoldAmount
        '
        resources.ApplyResources(Me.btChangeGoldAmount, "btChangeGoldAmount")
        Me.btChangeGoldAmount.BackColor = System.Drawing.Color.White
        Me.btChangeGoldAmount.ForeColor = System.Drawing.Color.Black
        Me.btChangeGoldAmount.Name = "btChangeGoldAmount"
        Me.PlayerInfoToolTip.SetToolTip(Me.btChangeGoldAmount, resources.GetString("btChangeGoldAmount.ToolTip"))
        Me.btChangeGoldAmount.UseVisualStyleBackColor = False
        '
        'btTeleportToUser
        '
        resources.ApplyResources(Me.btTeleportToUser, "btTeleportToUser")
        Me.btTeleportToUser.BackColor = System.Drawing.Color.White
        Me.btTeleportToUser.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToUser.Name = "btTeleportToUser"
        Me.PlayerInfoToolTip.SetToolTip(Me.btTeleportToUser, resources.GetString("btTeleportToUser.ToolTip"))
        Me.btTeleportToUser.UseVisualStyleBackColor = False
        '
        'btTeleportToPlayer
        '
        resources.ApplyResources(Me.btTeleportToPlayer, "btTeleportToPlayer")
        Me.btTeleportToPlayer.BackColor = System.Drawing.Color.White
        Me.btTeleportToPlayer.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToPlayer.Name = "btTeleportToPlayer"
        Me.PlayerInfoToolTip.SetToolTip(Me.btTeleportToPlayer, resources.GetString("btTeleportToPlayer.ToolTip"))
        Me.btTeleportToPlayer.UseVisualStyleBackColor = False
        '
        'tbFakeName
        '
        resources.ApplyResources(Me.tbFakeName, "tbFakeName")
        Me.tbFakeName.BackColor = System.Drawing.Color.White
        Me.tbFakeName.Name = "tbFakeName"
        Me.PlayerInfoToolTip.SetToolTip(Me.tbFakeName, resources.GetString("tbFakeName.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'tbBankAmount
        '
        resources.ApplyResources(Me.tbBankAmount, "tbBankAmount")
        Me.tbBankAmount.BackColor = System.Drawing.Color.White
        Me.tbBankAmount.Name = "tbBankAmount"
        Me.tbBankAmount.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbBankAmount, resources.GetString("tbBankAmount.ToolTip"))
        '
        'btSetGoldAmount
        '
        resources.ApplyResources(Me.btSetGoldAmount, "btSetGoldAmount")
        Me.btSetGoldAmount.BackColor = System.Drawing.Color.White
        Me.btSetGoldAmount.ForeColor = System.Drawing.Color.Black
        Me.btSetGoldAmount.Name = "btSetGoldAmount"
        Me.PlayerInfoToolTip.SetToolTip(Me.btSetGoldAmount, resources.GetString("btSetGoldAmount.ToolTip"))
        Me.btSetGoldAmount.UseVisualStyleBackColor = False
        '
        'btSetBankAmount
        '
        resources.ApplyResources(Me.btSetBankAmount, "btSetBankAmount")
        Me.btSetBankAmount.BackColor = System.Drawing.Color.White
        Me.btSetBankAmount.ForeColor = System.Drawing.Color.Black
        Me.btSetBankAmount.Name = "btSetBankAmount"
        Me.PlayerInfoToolTip.SetToolTip(Me.btSetBankAmount, resources.GetString("btSetBankAmount.ToolTip"))
        Me.btSetBankAmount.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'tbGoldAmount
        '
        resources.ApplyResources(Me.tbGoldAmount, "tbGoldAmount")
        Me.tbGoldAmount.BackColor = System.Drawing.Color.White
        Me.tbGoldAmount.Name = "tbGoldAmount"
        Me.tbGoldAmount.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbGoldAmount, resources.GetString("tbGoldAmount.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'tbSquadLeader
        '
        resources.ApplyResources(Me.tbSquadLeader, "tbSquadLeader")
        Me.tbSquadLeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSquadLeader.Name = "tbSquadLeader"
        Me.tbSquadLeader.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSquadLeader, resources.GetString("tbSquadLeader.ToolTip"))
        '
        'btTeleportToFlag
        '
        resources.ApplyResources(Me.btTeleportToFlag, "btTeleportToFlag")
        Me.btTeleportToFlag.BackColor = System.Drawing.Color.White
        Me.btTeleportToFlag.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToFlag.Name = "btTeleportToFlag"
        Me.PlayerInfoToolTip.SetToolTip(Me.btTeleportToFlag, resources.GetString("btTeleportToFlag.ToolTip"))
        Me.btTeleportToFlag.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'btSetFamePoints
        '
        resources.ApplyResources(Me.btSetFamePoints, "btSetFamePoints")
        Me.btSetFamePoints.BackColor = System.Drawing.Color.White
        Me.btSetFamePoints.ForeColor = System.Drawing.Color.Black
        Me.btSetFamePoints.Name = "btSetFamePoints"
        Me.PlayerInfoToolTip.SetToolTip(Me.btSetFamePoints, resources.GetString("btSetFamePoints.ToolTip"))
        Me.btSetFamePoints.UseVisualStyleBackColor = False
        '
        'cmbFlagID
        '
        resources.ApplyResources(Me.cmbFlagID, "cmbFlagID")
        Me.cmbFlagID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFlagID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlagID.FormattingEnabled = True
        Me.cmbFlagID.Name = "cmbFlagID"
        Me.PlayerInfoToolTip.SetToolTip(Me.cmbFlagID, resources.GetString("cmbFlagID.ToolTip"))
        '
        'cmbFlagLocation
        '
        resources.ApplyResources(Me.cmbFlagLocation, "cmbFlagLocation")
        Me.cmbFlagLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFlagLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlagLocation.FormattingEnabled = True
        Me.cmbFlagLocation.Name = "cmbFlagLocation"
        Me.PlayerInfoToolTip.SetToolTip(Me.cmbFlagLocation, resources.GetString("cmbFlagLocation.ToolTip"))
        '
        'cmbSquadmembers
        '
        resources.ApplyResources(Me.cmbSquadmembers, "cmbSquadmembers")
        Me.cmbSquadmembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSquadmembers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSquadmembers.FormattingEnabled = True
        Me.cmbSquadmembers.Name = "cmbSquadmembers"
        Me.PlayerInfoToolTip.SetToolTip(Me.cmbSquadmembers, resources.GetString("cmbSquadmembers.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'tbMemberCount
        '
        resources.ApplyResources(Me.tbMemberCount, "tbMemberCount")
        Me.tbMemberCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbMemberCount.Name = "tbMemberCount"
        Me.tbMemberCount.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbMemberCount, resources.GetString("tbMemberCount.ToolTip"))
        '
        'tbSquadID
        '
        resources.ApplyResources(Me.tbSquadID, "tbSquadID")
        Me.tbSquadID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSquadID.Name = "tbSquadID"
        Me.tbSquadID.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.tbSquadID, resources.GetString("tbSquadID.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.PlayerInfoToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'btCopySteamName
        '
        resources.ApplyResources(Me.btCopySteamName, "btCopySteamName")
        Me.btCopySteamName.BackColor = System.Drawing.Color.White
        Me.btCopySteamName.ForeColor = System.Drawing.Color.Black
        Me.btCopySteamName.Name = "btCopySteamName"
        Me.PlayerInfoToolTip.SetToolTip(Me.btCopySteamName, resources.GetString("btCopySteamName.ToolTip"))
        Me.btCopySteamName.UseVisualStyleBackColor = False
        '
        'btCopyPlayerName
        '
        resources.ApplyResources(Me.btCopyPlayerName, "btCopyPlayerName")
        Me.btCopyPlayerName.BackColor = System.Drawing.Color.White
        Me.btCopyPlayerName.ForeColor = System.Drawing.Color.Black
        Me.btCopyPlayerName.Name = "btCopyPlayerName"
        Me.PlayerInfoToolTip.SetToolTip(Me.btCopyPlayerName, resources.GetString("btCopyPlayerName.ToolTip"))
        Me.btCopyPlayerName.UseVisualStyleBackColor = False
        '
        'btCopySteamID
        '
        resources.ApplyResources(Me.btCopySteamID, "btCopySteamID")
        Me.btCopySteamID.BackColor = System.Drawing.Color.White
        Me.btCopySteamID.ForeColor = System.Drawing.Color.Black
        Me.btCopySteamID.Name = "btCopySteamID"
        Me.PlayerInfoToolTip.SetToolTip(Me.btCopySteamID, resources.GetString("btCopySteamID.ToolTip"))
        Me.btCopySteamID.UseVisualStyleBackColor = False
        '
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.Name = "btOk"
        Me.PlayerInfoToolTip.SetToolTip(Me.btOk, resources.GetString("btOk.ToolTip"))
        Me.btOk.UseVisualStyleBackColor = False
        '
        'pbPlayerInfo
        '
        resources.ApplyResources(Me.pbPlayerInfo, "pbPlayerInfo")
        Me.pbPlayerInfo.Image = Global.My.Resources.Resources.SAM_Info_22x22
        Me.pbPlayerInfo.Name = "pbPlayerInfo"
        Me.pbPlayerInfo.TabStop = False
        Me.PlayerInfoToolTip.SetToolTip(Me.pbPlayerInfo, resources.GetString("pbPlayerInfo.ToolTip"))
        '
        'PlayerInfoView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.pbPlayerInfo)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPlayerName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PlayerInfoView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.PlayerInfoToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents btTeleportToPlayer As Button
    Friend WithEvents btTeleportToUser As Button
    Friend WithEvents btChangeBankAmount As Button
    Friend WithEvents btChangeFamePoints As Button
    Friend WithEvents btChangeGoldAmount As Button
    Friend WithEvents pbPlayerInfo As PictureBox
    Friend WithEvents PlayerInfoToolTip As ToolTip
    Friend WithEvents btSetFakeName As Button
End Class
End Namespace
