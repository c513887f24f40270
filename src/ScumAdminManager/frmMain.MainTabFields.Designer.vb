Namespace ScumAdminManager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btExit As System.Windows.Forms.Button
    Friend WithEvents lblTitel As Label
    Friend WithEvents gbAdminCommands As GroupBox
    Friend WithEvents btSet As Button
    Friend WithEvents cbListPlayers As CheckBox
    Friend WithEvents cbPlayerOnMap As CheckBox
    Friend WithEvents cbPlayerNames As CheckBox
    Friend WithEvents cbGodMode As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btSave As Button
    Friend WithEvents tbLocationName As TextBox
    Friend WithEvents tbLocationCoord As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btTeleport As Button
    Friend WithEvents cmbLocations As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tbDiscordLink As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btCopyDCLink As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsmAoT As ToolStripMenuItem
    Friend WithEvents btServerRestartWarning As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents btAnnounce As Button
    Friend WithEvents cmbAnnouncement As ComboBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tbAnnouncementText As TextBox
    Friend WithEvents btAnnouncementSave As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents tbAnnouncementName As TextBox
    Friend WithEvents btCopyCurrentCoord As Button
    Friend WithEvents tbCurrentCoord As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btTeleportToMe As Button
    Friend WithEvents btTeleportTo As Button
    Friend WithEvents clbPlayers As CheckedListBox
    Friend WithEvents btGetPlayers As Button
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents btGetVehicles As Button
    Friend WithEvents lsbVehicles As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbVehicleFilter As ComboBox
    Friend WithEvents btTeleportToVehicle As Button
    Friend WithEvents Label11 As Label
End Class
End Namespace
