Namespace ScumAdminManager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiVehicleInfo As ToolStripMenuItem
    Friend WithEvents tsmiSetDiscordLink As ToolStripMenuItem
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents lsbCommands As ListBox
    Friend WithEvents lblCommandCount As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents tbCurrentCommand As TextBox
    Friend WithEvents tbCommandCoord As TextBox
    Friend WithEvents lblCoord As Label
    Friend WithEvents lblLocation As Label
    Friend WithEvents cmbLocation As ComboBox
    Friend WithEvents lblbool As Label
    Friend WithEvents cmbBoolean As ComboBox
    Friend WithEvents tbNumber As TextBox
    Friend WithEvents lblNumber As Label
    Friend WithEvents lblAnimal As Label
    Friend WithEvents lblZombies As Label
    Friend WithEvents cmbAnimals As ComboBox
    Friend WithEvents cmbZombies As ComboBox
    Friend WithEvents btSendCurrentCommand As Button
    Friend WithEvents btSaveCommand As Button
    Friend WithEvents btCommandLocation As Button
    Friend WithEvents pbDeleteCommand As PictureBox
    Friend WithEvents pbVehicleInfo As PictureBox
    Friend WithEvents btRestartWarning1 As Button
    Friend WithEvents btChatRestartWarning As Button
    Friend WithEvents tsmiKopie As ToolStripMenuItem
    Friend WithEvents cmsSquadMember As ContextMenuStrip
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Helptsmi As ToolStripMenuItem
    Friend WithEvents Manualtsmi As ToolStripMenuItem
    Friend WithEvents Infotsmi As ToolStripMenuItem
    Friend WithEvents tsmiSetAlias As ToolStripMenuItem
    Friend WithEvents tsmiPlayer As ToolStripMenuItem
    Friend WithEvents tsmiUnban As ToolStripMenuItem
    Friend WithEvents tsmiUnMute As ToolStripMenuItem
    Friend WithEvents tsmiUnsilence As ToolStripMenuItem
    Friend WithEvents tsmiSilence As ToolStripMenuItem
    Friend WithEvents tsmiLoadSilencedPlayers As ToolStripMenuItem
    Friend WithEvents pbVehicleStatistic As PictureBox
    Friend WithEvents pbDeleteAllEntries As PictureBox
    Friend WithEvents chbAlwaysGetUserLocation As CheckBox
    Friend WithEvents tsmiBattlemetics As ToolStripMenuItem
    Friend WithEvents tsmiServerID As ToolStripMenuItem
    Friend WithEvents lblPlayers As Label
    Friend WithEvents tsmiServerRestartSettings As ToolStripMenuItem
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents tsmiLicense As ToolStripMenuItem
End Class
End Namespace
