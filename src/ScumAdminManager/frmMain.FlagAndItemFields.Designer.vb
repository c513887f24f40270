Namespace ScumAdminManager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiTeleportToVehicle As ToolStripMenuItem
    Friend WithEvents tsmiDonation As ToolStripMenuItem
    Friend WithEvents tsmiSetChatLetter As ToolStripMenuItem
    Friend WithEvents tsmiLanguage As ToolStripMenuItem
    Friend WithEvents tsmiEnglish As ToolStripMenuItem
    Friend WithEvents tsmiGerman As ToolStripMenuItem
    Friend WithEvents tsmiCheckForUpdate As ToolStripMenuItem
    Friend WithEvents pbDeleteSquad As PictureBox
    Friend WithEvents tsmiChangelog As ToolStripMenuItem
    Friend WithEvents tsmiLoadMutedPlayers As ToolStripMenuItem
    Friend WithEvents Label19 As Label
    Friend WithEvents tbPlayerSearch As TextBox
    Friend WithEvents SetFamePointsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents tsmiEditLinks As ToolStripMenuItem
    Friend WithEvents pbEditor As PictureBox
    Friend WithEvents tsmiTraderSystem As ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbItems As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents btnSpawnItem As System.Windows.Forms.Button
    Friend WithEvents nudItemCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbItemFilter As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chbShowVehicleInfos As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowFlagInfos As System.Windows.Forms.CheckBox
    Friend WithEvents tsmiDestroyPuppetsWithinRadius As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRadius10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRadius50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRadius100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRadius200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUserDefinedRadius As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents clbFlags As System.Windows.Forms.CheckedListBox
    Friend WithEvents btGetFlags As System.Windows.Forms.Button
    Friend WithEvents cmsFlags As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TeleportToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeleportToFlag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFlagCount As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tsmiProgramFolder As ToolStripMenuItem
    Friend WithEvents chbShowPlayerInfos As CheckBox
End Class
End Namespace
