Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblVehicleCount As Windows.Forms.Label
    Friend WithEvents lblPlayerCount As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents tsmiYourCharacter As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCharName As Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCharLocation As Windows.Forms.Label
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents TabPage6 As Windows.Forms.TabPage
    Friend WithEvents btGetSquads As Windows.Forms.Button
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents lsbSquadMembers As Windows.Forms.ListBox
    Friend WithEvents lsbSquads As Windows.Forms.ListBox
    Friend WithEvents lblSquadMemberCount As Windows.Forms.Label
    Friend WithEvents lblSquadCount As Windows.Forms.Label
    Friend WithEvents pbPlayerInfo As Windows.Forms.PictureBox
    Friend WithEvents pbDeleteLocation As Windows.Forms.PictureBox
    Friend WithEvents pbDeleteAnnouncement As Windows.Forms.PictureBox
    Friend WithEvents pbDeleteVehicle As Windows.Forms.PictureBox
    Friend WithEvents cmsPlayers As Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiInfo As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiKick As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBan As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMute As Windows.Forms.ToolStripMenuItem
    Friend WithEvents obSquadMemberInfo As Windows.Forms.PictureBox
    Friend WithEvents msiSquadInfo As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsiSquadListBan As Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFamePointsToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage7 As Windows.Forms.TabPage
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents cmbPackages As Windows.Forms.ComboBox
    Friend WithEvents btSpawn As Windows.Forms.Button
    Friend WithEvents pbDeletePackage As Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents tbPackageContent As Windows.Forms.TextBox
    Friend WithEvents btSavePackage As Windows.Forms.Button
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents tbPackageName As Windows.Forms.TextBox
    Friend WithEvents pbClear As Windows.Forms.PictureBox
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents tsmiHaendlerExcel As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHaendlerExcelPath As Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As Windows.Forms.OpenFileDialog
    Friend WithEvents pbClearAnnouncement As Windows.Forms.PictureBox
    Friend WithEvents btSendToChat As Windows.Forms.Button
    Friend WithEvents tsmiTeleport As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeleportToPlayer As Windows.Forms.ToolStripMenuItem
    Friend WithEvents btGetUserLocation As Windows.Forms.Button
    Friend WithEvents btSetYourLocation As Windows.Forms.Button
    Friend WithEvents chbStandBy As Windows.Forms.CheckBox
    Friend WithEvents cmsVehicles As Windows.Forms.ContextMenuStrip
End Class
End Namespace
