Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EconomyManagerView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EconomyManagerView))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gbFilter = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbItemName = New System.Windows.Forms.TextBox()
        Me.tbSubTag = New System.Windows.Forms.TextBox()
        Me.tbComments = New System.Windows.Forms.TextBox()
        Me.tbMark = New System.Windows.Forms.TextBox()
        Me.cmbMainTag = New System.Windows.Forms.ComboBox()
        Me.cmbTrader = New System.Windows.Forms.ComboBox()
        Me.cmbCanPurchased = New System.Windows.Forms.ComboBox()
        Me.cmbUserLists = New System.Windows.Forms.ComboBox()
        Me.rbAnd = New System.Windows.Forms.RadioButton()
        Me.rbOr = New System.Windows.Forms.RadioButton()
        Me.btClose = New System.Windows.Forms.Button()
        Me.btClear = New System.Windows.Forms.Button()
        Me.btAddToUserList = New System.Windows.Forms.Button()
        Me.btShowHideMainDB = New System.Windows.Forms.Button()
        Me.btSave = New System.Windows.Forms.Button()
        Me.btSaveAs = New System.Windows.Forms.Button()
        Me.btEcoTools = New System.Windows.Forms.Button()
        Me.btUpdate = New System.Windows.Forms.Button()
        Me.btOpenJsonManager = New System.Windows.Forms.Button()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.MainEcoItems = New System.Windows.Forms.DataGridView()
        Me.UserEcoItems = New System.Windows.Forms.DataGridView()
        Me.MainTagIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TraderIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.UserMainTagIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.UserTraderIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ScumDB = New ScumDB()
        Me.bsScumDB = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsMainTags = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsTraders = New System.Windows.Forms.BindingSource(Me.components)
        Me.UserDB = New UserDB()
        Me.bsUserDB = New System.Windows.Forms.BindingSource(Me.components)
        Me.EcoManagerToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ScumDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsScumDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsMainTags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTraders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsUserDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainEcoItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserEcoItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.gbFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScumDB
        '
        Me.ScumDB.DataSetName = "ScumDB"
        Me.ScumDB.SchemaSerializationMode = System.Data.SchemaSerializationMode.ExcludeSchema
        '
        'bsScumDB
        '
        Me.bsScumDB.DataMember = "SAM_Items"
        Me.bsScumDB.DataSource = Me.ScumDB
        '
        'bsMainTags
        '
        Me.bsMainTags.DataMember = "SAM_MainTags"
        Me.bsMainTags.DataSource = Me.ScumDB
        '
        'bsTraders
        '
        Me.bsTraders.DataMember = "SAM_Traders"
        Me.bsTraders.DataSource = Me.ScumDB
        '
        'UserDB
        '
        Me.UserDB.DataSetName = "UserDB"
        Me.UserDB.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bsUserDB
        '
        Me.bsUserDB.DataMember = "SAM_Items"
        Me.bsUserDB.DataSource = Me.UserDB
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.SAM_EconomyManager_22x221
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.AutoEllipsis = True
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'gbFilter
        '
        resources.ApplyResources(Me.gbFilter, "gbFilter")
        Me.gbFilter.Controls.Add(Me.Label1)
        Me.gbFilter.Controls.Add(Me.tbItemName)
        Me.gbFilter.Controls.Add(Me.Label2)
        Me.gbFilter.Controls.Add(Me.cmbMainTag)
        Me.gbFilter.Controls.Add(Me.Label3)
        Me.gbFilter.Controls.Add(Me.tbSubTag)
        Me.gbFilter.Controls.Add(Me.Label4)
        Me.gbFilter.Controls.Add(Me.cmbCanPurchased)
        Me.gbFilter.Controls.Add(Me.Label5)
        Me.gbFilter.Controls.Add(Me.tbComments)
        Me.gbFilter.Controls.Add(Me.Label6)
        Me.gbFilter.Controls.Add(Me.cmbTrader)
        Me.gbFilter.Controls.Add(Me.Label7)
        Me.gbFilter.Controls.Add(Me.tbMark)
        Me.gbFilter.Controls.Add(Me.rbAnd)
        Me.gbFilter.Controls.Add(Me.rbOr)
        Me.gbFilter.Controls.Add(Me.btClear)
        Me.gbFilter.ForeColor = System.Drawing.Color.White
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.TabStop = False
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        '
        'tbItemName
        '
        resources.ApplyResources(Me.tbItemName, "tbItemName")
        Me.tbItemName.Name = "tbItemName"
        Me.EcoManagerToolTip.SetToolTip(Me.tbItemName, resources.GetString("tbItemName.ToolTip"))
        '
        'tbSubTag
        '
        resources.ApplyResources(Me.tbSubTag, "tbSubTag")
        Me.tbSubTag.Name = "tbSubTag"
        Me.EcoManagerToolTip.SetToolTip(Me.tbSubTag, resources.GetString("tbSubTag.ToolTip"))
        '
        'tbComments
        '
        resources.ApplyResources(Me.tbComments, "tbComments")
        Me.tbComments.Name = "tbComments"
        Me.EcoManagerToolTip.SetToolTip(Me.tbComments, resources.GetString("tbComments.ToolTip"))
        '
        'tbMark
        '
        resources.ApplyResources(Me.tbMark, "tbMark")
        Me.tbMark.Name = "tbMark"
        Me.EcoManagerToolTip.SetToolTip(Me.tbMark, resources.GetString("tbMark.ToolTip"))
        '
        'cmbMainTag
        '
        Me.cmbMainTag.DataSource = Me.bsMainTags
        Me.cmbMainTag.DisplayMember = "MainTag"
        Me.cmbMainTag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMainTag, "cmbMainTag")
        Me.cmbMainTag.Name = "cmbMainTag"
        Me.cmbMainTag.ValueMember = "ID"
        '
        'cmbTrader
        '
        Me.cmbTrader.DataSource = Me.bsTraders
        Me.cmbTrader.DisplayMember = "TraderType"
        Me.cmbTrader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTrader, "cmbTrader")
        Me.cmbTrader.Name = "cmbTrader"
        Me.cmbTrader.ValueMember = "ID"
        '
        'cmbCanPurchased
        '
        Me.cmbCanPurchased.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCanPurchased.Items.AddRange(New Object() {"true", "false", "default"})
        resources.ApplyResources(Me.cmbCanPurchased, "cmbCanPurchased")
        Me.cmbCanPurchased.Name = "cmbCanPurchased"
        '
        'cmbUserLists
        '
        Me.cmbUserLists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbUserLists, "cmbUserLists")
        Me.cmbUserLists.Name = "cmbUserLists"
        Me.EcoManagerToolTip.SetToolTip(Me.cmbUserLists, resources.GetString("cmbUserLists.ToolTip"))
        '
        'rbAnd
        '
        resources.ApplyResources(Me.rbAnd, "rbAnd")
        Me.rbAnd.Checked = True
        Me.rbAnd.Name = "rbAnd"
        Me.rbAnd.UseVisualStyleBackColor = True
        '
        'rbOr
        '
        resources.ApplyResources(Me.rbOr, "rbOr")
        Me.rbOr.Name = "rbOr"
        Me.rbOr.UseVisualStyleBackColor = True
        '
        'btClose
        '
        resources.ApplyResources(Me.btClose, "btClose")
        Me.btClose.BackColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.BorderSize = 0
        Me.btClose.Image = My.Resources.Resources.SAM_Abort_32x32
        Me.btClose.Name = "btClose"
        Me.EcoManagerToolTip.SetToolTip(Me.btClose, resources.GetString("btClose.ToolTip"))
        Me.btClose.UseVisualStyleBackColor = False
        '
        'btClear
        '
        resources.ApplyResources(Me.btClear, "btClear")
        Me.btClear.BackColor = System.Drawing.Color.Black
        Me.btClear.FlatAppearance.BorderSize = 0
        Me.btClear.Image = My.Resources.Resources.SAM_Clear_22x22
        Me.btClear.Name = "btClear"
        Me.EcoManagerToolTip.SetToolTip(Me.btClear, resources.GetString("btClear.ToolTip"))
        Me.btClear.UseVisualStyleBackColor = False
        '
        'btAddToUserList
        '
        resources.ApplyResources(Me.btAddToUserList, "btAddToUserList")
        Me.btAddToUserList.BackColor = System.Drawing.Color.Black
        Me.btAddToUserList.FlatAppearance.BorderSize = 0
        Me.btAddToUserList.Image = My.Resources.Resources.SAM_Add_22x22
        Me.btAddToUserList.Name = "btAddToUserList"
        Me.EcoManagerToolTip.SetToolTip(Me.btAddToUserList, resources.GetString("btAddToUserList.ToolTip"))
        Me.btAddToUserList.UseVisualStyleBackColor = False
        '
        'btShowHideMainDB
        '
        resources.ApplyResources(Me.btShowHideMainDB, "btShowHideMainDB")
        Me.btShowHideMainDB.BackColor = System.Drawing.Color.Black
        Me.btShowHideMainDB.FlatAppearance.BorderSize = 0
        Me.btShowHideMainDB.Image = My.Resources.Resources.SAM_Maximize_22x22
        Me.btShowHideMainDB.Name = "btShowHideMainDB"
        Me.EcoManagerToolTip.SetToolTip(Me.btShowHideMainDB, resources.GetString("btShowHideMainDB.ToolTip"))
        Me.btShowHideMainDB.UseVisualStyleBackColor = False
        '
        'btSave
        '
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.BackColor = System.Drawing.Color.Black
        Me.btSave.FlatAppearance.BorderSize = 0
        Me.btSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btSave.Name = "btSave"
        Me.EcoManagerToolTip.SetToolTip(Me.btSave, resources.GetString("btSave.ToolTip"))
        Me.btSave.UseVisualStyleBackColor = False
        '
        'btSaveAs
        '
        resources.ApplyResources(Me.btSaveAs, "btSaveAs")
        Me.btSaveAs.BackColor = System.Drawing.Color.Black
        Me.btSaveAs.FlatAppearance.BorderSize = 0
        Me.btSaveAs.Image = My.Resources.Resources.SAM_SaveAs_22x22
        Me.btSaveAs.Name = "btSaveAs"
        Me.EcoManagerToolTip.SetToolTip(Me.btSaveAs, resources.GetString("btSaveAs.ToolTip"))
        Me.btSaveAs.UseVisualStyleBackColor = False
        '
        'btEcoTools
        '
        resources.ApplyResources(Me.btEcoTools, "btEcoTools")
        Me.btEcoTools.BackColor = System.Drawing.Color.Black
        Me.btEcoTools.FlatAppearance.BorderSize = 0
        Me.btEcoTools.Image = My.Resources.Resources.SAM_EcoTools_22x22
        Me.btEcoTools.Name = "btEcoTools"
        Me.EcoManagerToolTip.SetToolTip(Me.btEcoTools, resources.GetString("btEcoTools.ToolTip"))
        Me.btEcoTools.UseVisualStyleBackColor = False
        '
        'btUpdate
        '
        resources.ApplyResources(Me.btUpdate, "btUpdate")
        Me.btUpdate.BackColor = System.Drawing.Color.Black
        Me.btUpdate.FlatAppearance.BorderSize = 0
        Me.btUpdate.Image = My.Resources.Resources.SAM_Update_22x22
        Me.btUpdate.Name = "btUpdate"
        Me.EcoManagerToolTip.SetToolTip(Me.btUpdate, resources.GetString("btUpdate.ToolTip"))
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btOpenJsonManager
        '
        resources.ApplyResources(Me.btOpenJsonManager, "btOpenJsonManager")
        Me.btOpenJsonManager.BackColor = System.Drawing.Color.Black
        Me.btOpenJsonManager.FlatAppearance.BorderSize = 0
        Me.btOpenJsonManager.Image = My.Resources.Resources.SAM_JsonManager_22x22
        Me.btOpenJsonManager.Name = "btOpenJsonManager"
        Me.EcoManagerToolTip.SetToolTip(Me.btOpenJsonManager, resources.GetString("btOpenJsonManager.ToolTip"))
        Me.btOpenJsonManager.UseVisualStyleBackColor = False
        '
        'MainSplitter
        '
        resources.ApplyResources(Me.MainSplitter, "MainSplitter")
        Me.MainSplitter.Name = "MainSplitter"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.MainEcoItems)
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.UserEcoItems)
        '
        'MainEcoItems
        '
        Me.MainEcoItems.AllowUserToAddRows = False
        Me.MainEcoItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.MainEcoItems.BackgroundColor = System.Drawing.Color.Wheat
        Me.MainEcoItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MainTagIDColumn, Me.TraderIDColumn})
        Me.MainEcoItems.DataSource = Me.bsScumDB
        resources.ApplyResources(Me.MainEcoItems, "MainEcoItems")
        Me.MainEcoItems.Name = "MainEcoItems"
        Me.MainEcoItems.ReadOnly = True
        Me.MainEcoItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'UserEcoItems
        '
        Me.UserEcoItems.AllowUserToAddRows = False
        Me.UserEcoItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.UserEcoItems.BackgroundColor = System.Drawing.Color.Wheat
        Me.UserEcoItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UserMainTagIDColumn, Me.UserTraderIDColumn})
        Me.UserEcoItems.DataSource = Me.bsUserDB
        resources.ApplyResources(Me.UserEcoItems, "UserEcoItems")
        Me.UserEcoItems.Name = "UserEcoItems"
        Me.UserEcoItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'MainTagIDColumn
        '
        Me.MainTagIDColumn.DataPropertyName = "MainTagID"
        Me.MainTagIDColumn.DataSource = Me.ScumDB.SAM_MainTags
        Me.MainTagIDColumn.DisplayMember = "MainTag"
        resources.ApplyResources(Me.MainTagIDColumn, "MainTagIDColumn")
        Me.MainTagIDColumn.Name = "MainTagIDColumn"
        Me.MainTagIDColumn.ValueMember = "ID"
        '
        'TraderIDColumn
        '
        Me.TraderIDColumn.DataPropertyName = "TraderID"
        Me.TraderIDColumn.DataSource = Me.ScumDB.SAM_Traders
        Me.TraderIDColumn.DisplayMember = "TraderType"
        resources.ApplyResources(Me.TraderIDColumn, "TraderIDColumn")
        Me.TraderIDColumn.Name = "TraderIDColumn"
        Me.TraderIDColumn.ValueMember = "ID"
        '
        'UserMainTagIDColumn
        '
        Me.UserMainTagIDColumn.DataPropertyName = "MainTagID"
        Me.UserMainTagIDColumn.DataSource = Me.UserDB.SAM_MainTags
        Me.UserMainTagIDColumn.DisplayMember = "MainTag"
        resources.ApplyResources(Me.UserMainTagIDColumn, "UserMainTagIDColumn")
        Me.UserMainTagIDColumn.Name = "UserMainTagIDColumn"
        Me.UserMainTagIDColumn.ValueMember = "ID"
        '
        'UserTraderIDColumn
        '
        Me.UserTraderIDColumn.DataPropertyName = "TraderID"
        Me.UserTraderIDColumn.DataSource = Me.UserDB.SAM_Traders
        Me.UserTraderIDColumn.DisplayMember = "TraderType"
        resources.ApplyResources(Me.UserTraderIDColumn, "UserTraderIDColumn")
        Me.UserTraderIDColumn.Name = "UserTraderIDColumn"
        Me.UserTraderIDColumn.ValueMember = "ID"
        '
        'EconomyManagerView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.btAddToUserList)
        Me.Controls.Add(Me.btShowHideMainDB)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbUserLists)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btSaveAs)
        Me.Controls.Add(Me.btEcoTools)
        Me.Controls.Add(Me.btUpdate)
        Me.Controls.Add(Me.btOpenJsonManager)
        Me.Controls.Add(Me.MainSplitter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "EconomyManagerView"
        CType(Me.ScumDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsScumDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsMainTags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTraders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsUserDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainEcoItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserEcoItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        Me.MainSplitter.ResumeLayout(False)
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents gbFilter As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents tbItemName As TextBox
    Friend WithEvents tbSubTag As TextBox
    Friend WithEvents tbComments As TextBox
    Friend WithEvents tbMark As TextBox
    Friend WithEvents cmbMainTag As ComboBox
    Friend WithEvents cmbTrader As ComboBox
    Friend WithEvents cmbCanPurchased As ComboBox
    Friend WithEvents cmbUserLists As ComboBox
    Friend WithEvents rbAnd As RadioButton
    Friend WithEvents rbOr As RadioButton
    Friend WithEvents btClose As Button
    Friend WithEvents btClear As Button
    Friend WithEvents btAddToUserList As Button
    Friend WithEvents btShowHideMainDB As Button
    Friend WithEvents btSave As Button
    Friend WithEvents btSaveAs As Button
    Friend WithEvents btEcoTools As Button
    Friend WithEvents btUpdate As Button
    Friend WithEvents btOpenJsonManager As Button
    Friend WithEvents MainSplitter As SplitContainer
    Friend WithEvents MainEcoItems As DataGridView
    Friend WithEvents UserEcoItems As DataGridView
    Friend WithEvents MainTagIDColumn As DataGridViewComboBoxColumn
    Friend WithEvents TraderIDColumn As DataGridViewComboBoxColumn
    Friend WithEvents UserMainTagIDColumn As DataGridViewComboBoxColumn
    Friend WithEvents UserTraderIDColumn As DataGridViewComboBoxColumn
    Friend WithEvents ScumDB As ScumDB
    Friend WithEvents bsScumDB As BindingSource
    Friend WithEvents bsMainTags As BindingSource
    Friend WithEvents bsTraders As BindingSource
    Friend WithEvents UserDB As UserDB
    Friend WithEvents bsUserDB As BindingSource
    Friend WithEvents EcoManagerToolTip As ToolTip
End Class
End Namespace
