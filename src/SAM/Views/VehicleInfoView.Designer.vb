Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleInfoView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VehicleInfoView))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btDestroyCurrentVehicle = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btTeleportToCurrentVehicle = New System.Windows.Forms.Button()
        Me.btRenameCurrentVehicle = New System.Windows.Forms.Button()
        Me.tbVehicleName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbVehicleID = New System.Windows.Forms.TextBox()
        Me.tbVehicleAlias = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbSpawnDate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbCoordinates = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblVehicleID = New System.Windows.Forms.Label()
        Me.btOk = New System.Windows.Forms.Button()
        Me.pbPlayerInfo = New System.Windows.Forms.PictureBox()
        Me.VehicleInfoToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btDestroyCurrentVehicle)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btTeleportToCurrentVehicle)
        Me.GroupBox1.Controls.Add(Me.btRenameCurrentVehicle)
        Me.GroupBox1.Controls.Add(Me.tbVehicleName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbVehicleID)
        Me.GroupBox1.Controls.Add(Me.tbVehicleAlias)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbSpawnDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbCoordinates)
        Me.GroupBox1.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btDestroyCurrentVehicle
        '
        Me.btDestroyCurrentVehicle.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btDestroyCurrentVehicle, "btDestroyCurrentVehicle")
        Me.btDestroyCurrentVehicle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDestroyCurrentVehicle.FlatAppearance.BorderSize = 0
        Me.btDestroyCurrentVehicle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDestroyCurrentVehicle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDestroyCurrentVehicle.ForeColor = System.Drawing.Color.White
        Me.btDestroyCurrentVehicle.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDestroyCurrentVehicle.Name = "btDestroyCurrentVehicle"
        Me.VehicleInfoToolTip.SetToolTip(Me.btDestroyCurrentVehicle, resources.GetString("btDestroyCurrentVehicle.ToolTip"))
        Me.btDestroyCurrentVehicle.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'btTeleportToCurrentVehicle
        '
        Me.btTeleportToCurrentVehicle.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btTeleportToCurrentVehicle, "btTeleportToCurrentVehicle")
        Me.btTeleportToCurrentVehicle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btTeleportToCurrentVehicle.FlatAppearance.BorderSize = 0
        Me.btTeleportToCurrentVehicle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btTeleportToCurrentVehicle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btTeleportToCurrentVehicle.ForeColor = System.Drawing.Color.White
        Me.btTeleportToCurrentVehicle.Image = My.Resources.Resources.SAM_TeleportToVehicle_22x22
        Me.btTeleportToCurrentVehicle.Name = "btTeleportToCurrentVehicle"
        Me.VehicleInfoToolTip.SetToolTip(Me.btTeleportToCurrentVehicle, resources.GetString("btTeleportToCurrentVehicle.ToolTip"))
        Me.btTeleportToCurrentVehicle.UseVisualStyleBackColor = False
        '
        'btRenameCurrentVehicle
        '
        Me.btRenameCurrentVehicle.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btRenameCurrentVehicle, "btRenameCurrentVehicle")
        Me.btRenameCurrentVehicle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btRenameCurrentVehicle.FlatAppearance.BorderSize = 0
        Me.btRenameCurrentVehicle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btRenameCurrentVehicle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btRenameCurrentVehicle.ForeColor = System.Drawing.Color.White
        Me.btRenameCurrentVehicle.Image = My.Resources.Resources.SAM_Rename_22x22
        Me.btRenameCurrentVehicle.Name = "btRenameCurrentVehicle"
        Me.VehicleInfoToolTip.SetToolTip(Me.btRenameCurrentVehicle, resources.GetString("btRenameCurrentVehicle.ToolTip"))
        Me.btRenameCurrentVehicle.UseVisualStyleBackColor = False
        '
        'tbVehicleName
        '
        Me.tbVehicleName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbVehicleName, "tbVehicleName")
        Me.tbVehicleName.Name = "tbVehicleName"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'tbVehicleID
        '
        Me.tbVehicleID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbVehicleID, "tbVehicleID")
        Me.tbVehicleID.Name = "tbVehicleID"
        '
        'tbVehicleAlias
        '
        Me.tbVehicleAlias.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tbVehicleAlias, "tbVehicleAlias")
        Me.tbVehicleAlias.Name = "tbVehicleAlias"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'tbSpawnDate
        '
        Me.tbSpawnDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbSpawnDate, "tbSpawnDate")
        Me.tbSpawnDate.Name = "tbSpawnDate"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'tbCoordinates
        '
        Me.tbCoordinates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tbCoordinates, "tbCoordinates")
        Me.tbCoordinates.Name = "tbCoordinates"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'lblVehicleID
        '
        resources.ApplyResources(Me.lblVehicleID, "lblVehicleID")
        Me.lblVehicleID.ForeColor = System.Drawing.Color.White
        Me.lblVehicleID.Name = "lblVehicleID"
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'pbPlayerInfo
        '
        Me.pbPlayerInfo.Image = My.Resources.Resources.SAM_Info_22x22
        resources.ApplyResources(Me.pbPlayerInfo, "pbPlayerInfo")
        Me.pbPlayerInfo.Name = "pbPlayerInfo"
        Me.pbPlayerInfo.TabStop = False
        '
        'VehicleInfoView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.pbPlayerInfo)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblVehicleID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VehicleInfoView"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbVehicleName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tbVehicleID As TextBox
    Friend WithEvents tbVehicleAlias As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbSpawnDate As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tbCoordinates As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblVehicleID As Label
    Friend WithEvents btOk As Button
    Friend WithEvents pbPlayerInfo As PictureBox
    Friend WithEvents btTeleportToCurrentVehicle As Button
    Friend WithEvents btRenameCurrentVehicle As Button
    Friend WithEvents btDestroyCurrentVehicle As Button
    Friend WithEvents VehicleInfoToolTip As ToolTip
End Class
End Namespace
