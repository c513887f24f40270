Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JsonManagerView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JsonManagerView))
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.LeftSubSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.tbSearch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSearchResultCount = New System.Windows.Forms.Label()
        Me.nudSearchResult = New System.Windows.Forms.NumericUpDown()
        Me.tvJsonTree = New System.Windows.Forms.TreeView()
        Me.JsonTreeContextMenue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiEditValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteNode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteAllSubNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExpandNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCollapseNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightSubSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.cmbUserLists = New System.Windows.Forms.ComboBox()
        Me.btExportToCSV = New System.Windows.Forms.Button()
        Me.btWriteJson = New System.Windows.Forms.Button()
        Me.btSaveAs = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btSave = New System.Windows.Forms.Button()
        Me.UserItemsCount = New System.Windows.Forms.Label()
        Me.btAddUserListToJsonTree = New System.Windows.Forms.Button()
        Me.btAddFromJsonToUserList = New System.Windows.Forms.Button()
        Me.cbOnlySelectedRows = New System.Windows.Forms.CheckBox()
        Me.UserEcoItems = New System.Windows.Forms.DataGridView()
        Me.UserDB = New UserDB()
        Me.bsUserDB = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblAuthirSignature = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btSelectJsonFile = New System.Windows.Forms.Button()
        Me.tbJsonFilePath = New System.Windows.Forms.TextBox()
        Me.ofdJson = New System.Windows.Forms.OpenFileDialog()
        Me.JsonManagerToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btClose = New System.Windows.Forms.Button()
        Me.btReload = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProcessProgressBar = New System.Windows.Forms.ProgressBar()
        Me.bsScumDB = New System.Windows.Forms.BindingSource(Me.components)
        Me.ScumDB = New ScumDB()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceBuyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceSellDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequiredFamePointsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CanPurchasedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MultiplicationDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainTagIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.SubTagsAsTextDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TraderIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SpawnCommandDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommentsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MarkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        CType(Me.LeftSubSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LeftSubSplitContainer.Panel1.SuspendLayout()
        Me.LeftSubSplitContainer.Panel2.SuspendLayout()
        Me.LeftSubSplitContainer.SuspendLayout()
        CType(Me.nudSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JsonTreeContextMenue.SuspendLayout()
        CType(Me.RightSubSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RightSubSplitContainer.Panel1.SuspendLayout()
        Me.RightSubSplitContainer.Panel2.SuspendLayout()
        Me.RightSubSplitContainer.SuspendLayout()
        CType(Me.UserEcoItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsUserDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsScumDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScumDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainSplitter
        '
        resources.ApplyResources(Me.MainSplitter, "MainSplitter")
        Me.MainSplitter.Name = "MainSplitter"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.LeftSubSplitContainer)
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.RightSubSplitContainer)
        '
        'LeftSubSplitContainer
        '
        resources.ApplyResources(Me.LeftSubSplitContainer, "LeftSubSplitContainer")
        Me.LeftSubSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.LeftSubSplitContainer.Name = "LeftSubSplitContainer"
        '
        'LeftSubSplitContainer.Panel1
        '
        Me.LeftSubSplitContainer.Panel1.Controls.Add(Me.tbSearch)
        Me.LeftSubSplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.LeftSubSplitContainer.Panel1.Controls.Add(Me.lblSearchResultCount)
        Me.LeftSubSplitContainer.Panel1.Controls.Add(Me.nudSearchResult)
        '
        'LeftSubSplitContainer.Panel2
        '
        Me.LeftSubSplitContainer.Panel2.Controls.Add(Me.tvJsonTree)
        '
        'tbSearch
        '
        resources.ApplyResources(Me.tbSearch, "tbSearch")
        Me.tbSearch.Name = "tbSearch"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'lblSearchResultCount
        '
        resources.ApplyResources(Me.lblSearchResultCount, "lblSearchResultCount")
        Me.lblSearchResultCount.ForeColor = System.Drawing.Color.White
        Me.lblSearchResultCount.Name = "lblSearchResultCount"
        '
        'nudSearchResult
        '
        resources.ApplyResources(Me.nudSearchResult, "nudSearchResult")
        Me.nudSearchResult.Name = "nudSearchResult"
        '
        'tvJsonTree
        '
        Me.tvJsonTree.BackColor = System.Drawing.Color.Beige
        Me.tvJsonTree.ContextMenuStrip = Me.JsonTreeContextMenue
        resources.ApplyResources(Me.tvJsonTree, "tvJsonTree")
        Me.tvJsonTree.ForeColor = System.Drawing.Color.Black
        Me.tvJsonTree.Name = "tvJsonTree"
        '
        'JsonTreeContextMenue
        '
        Me.JsonTreeContextMenue.BackColor = System.Drawing.Color.White
        Me.JsonTreeContextMenue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEditValue, Me.tsmiDeleteNode, Me.tsmiDeleteAllSubNodes, Me.ToolStripSeparator1, Me.tsmiExpandNodes, Me.tsmiCollapseNodes})
        Me.JsonTreeContextMenue.Name = "JsonTreeContextMenue"
        resources.ApplyResources(Me.JsonTreeContextMenue, "JsonTreeContextMenue")
        '
        'tsmiEditValue
        '
        Me.tsmiEditValue.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiEditValue, "tsmiEditValue")
        Me.tsmiEditValue.ForeColor = System.Drawing.Color.White
        Me.tsmiEditValue.Image = My.Resources.Resources.SAM_Edit_22x22
        Me.tsmiEditValue.Name = "tsmiEditValue"
        '
        'tsmiDeleteNode
        '
        Me.tsmiDeleteNode.BackColor = System.Drawing.Color.Black
        Me.tsmiDeleteNode.ForeColor = System.Drawing.Color.White
        Me.tsmiDeleteNode.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.tsmiDeleteNode.Name = "tsmiDeleteNode"
        resources.ApplyResources(Me.tsmiDeleteNode, "tsmiDeleteNode")
        '
        'tsmiDeleteAllSubNodes
        '
        Me.tsmiDeleteAllSubNodes.BackColor = System.Drawing.Color.Black
        Me.tsmiDeleteAllSubNodes.ForeColor = System.Drawing.Color.White
        Me.tsmiDeleteAllSubNodes.Image = My.Resources.Resources.SAM_DeleteAll_22x22
        Me.tsmiDeleteAllSubNodes.Name = "tsmiDeleteAllSubNodes"
        resources.ApplyResources(Me.tsmiDeleteAllSubNodes, "tsmiDeleteAllSubNodes")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsmiExpandNodes
        '
        Me.tsmiExpandNodes.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiExpandNodes, "tsmiExpandNodes")
        Me.tsmiExpandNodes.ForeColor = System.Drawing.Color.White
        Me.tsmiExpandNodes.Image = My.Resources.Resources.SAM_Expand_22x22
        Me.tsmiExpandNodes.Name = "tsmiExpandNodes"
        '
        'tsmiCollapseNodes
        '
        Me.tsmiCollapseNodes.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiCollapseNodes, "tsmiCollapseNodes")
        Me.tsmiCollapseNodes.ForeColor = System.Drawing.Color.White
        Me.tsmiCollapseNodes.Image = My.Resources.Resources.SAM_Collapse_22x22
        Me.tsmiCollapseNodes.Name = "tsmiCollapseNodes"
        '
        'RightSubSplitContainer
        '
        resources.ApplyResources(Me.RightSubSplitContainer, "RightSubSplitContainer")
        Me.RightSubSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.RightSubSplitContainer.Name = "RightSubSplitContainer"
        '
        'RightSubSplitContainer.Panel1
        '
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.cmbUserLists)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btExportToCSV)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btWriteJson)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btSaveAs)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.Label9)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btSave)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.UserItemsCount)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btAddUserListToJsonTree)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.btAddFromJsonToUserList)
        Me.RightSubSplitContainer.Panel1.Controls.Add(Me.cbOnlySelectedRows)
        '
        'RightSubSplitContainer.Panel2
        '
        Me.RightSubSplitContainer.Panel2.Controls.Add(Me.UserEcoItems)
        '
        'cmbUserLists
        '
        resources.ApplyResources(Me.cmbUserLists, "cmbUserLists")
        Me.cmbUserLists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserLists.FormattingEnabled = True
        Me.cmbUserLists.Name = "cmbUserLists"
        '
        'btExportToCSV
        '
        resources.ApplyResources(Me.btExportToCSV, "btExportToCSV")
        Me.btExportToCSV.BackColor = System.Drawing.Color.Black
        Me.btExportToCSV.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btExportToCSV.FlatAppearance.BorderSize = 0
        Me.btExportToCSV.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btExportToCSV.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btExportToCSV.ForeColor = System.Drawing.Color.Black
        Me.btExportToCSV.Image = My.Resources.Resources.SAM_CSV_22x22
        Me.btExportToCSV.Name = "btExportToCSV"
        Me.JsonManagerToolTip.SetToolTip(Me.btExportToCSV, resources.GetString("btExportToCSV.ToolTip"))
        Me.btExportToCSV.UseVisualStyleBackColor = False
        '
        'btWriteJson
        '
        resources.ApplyResources(Me.btWriteJson, "btWriteJson")
        Me.btWriteJson.BackColor = System.Drawing.Color.White
        Me.btWriteJson.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btWriteJson.FlatAppearance.BorderSize = 0
        Me.btWriteJson.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btWriteJson.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btWriteJson.ForeColor = System.Drawing.Color.Black
        Me.btWriteJson.Image = My.Resources.Resources.SAM_Json_22x22
        Me.btWriteJson.Name = "btWriteJson"
        Me.JsonManagerToolTip.SetToolTip(Me.btWriteJson, resources.GetString("btWriteJson.ToolTip"))
        Me.btWriteJson.UseVisualStyleBackColor = False
        '
        'btSaveAs
        '
        resources.ApplyResources(Me.btSaveAs, "btSaveAs")
        Me.btSaveAs.BackColor = System.Drawing.Color.Black
        Me.btSaveAs.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btSaveAs.FlatAppearance.BorderSize = 0
        Me.btSaveAs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btSaveAs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btSaveAs.ForeColor = System.Drawing.Color.Black
        Me.btSaveAs.Image = My.Resources.Resources.SAM_SaveAs_22x22
        Me.btSaveAs.Name = "btSaveAs"
        Me.JsonManagerToolTip.SetToolTip(Me.btSaveAs, resources.GetString("btSaveAs.ToolTip"))
        Me.btSaveAs.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        '
        'btSave
        '
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.BackColor = System.Drawing.Color.Black
        Me.btSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btSave.FlatAppearance.BorderSize = 0
        Me.btSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btSave.ForeColor = System.Drawing.Color.Black
        Me.btSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btSave.Name = "btSave"
        Me.JsonManagerToolTip.SetToolTip(Me.btSave, resources.GetString("btSave.ToolTip"))
        Me.btSave.UseVisualStyleBackColor = False
        '
        'UserItemsCount
        '
        resources.ApplyResources(Me.UserItemsCount, "UserItemsCount")
        Me.UserItemsCount.ForeColor = System.Drawing.Color.White
        Me.UserItemsCount.Name = "UserItemsCount"
        '
        'btAddUserListToJsonTree
        '
        Me.btAddUserListToJsonTree.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btAddUserListToJsonTree, "btAddUserListToJsonTree")
        Me.btAddUserListToJsonTree.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btAddUserListToJsonTree.FlatAppearance.BorderSize = 0
        Me.btAddUserListToJsonTree.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btAddUserListToJsonTree.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btAddUserListToJsonTree.ForeColor = System.Drawing.Color.Black
        Me.btAddUserListToJsonTree.Image = My.Resources.Resources.SAM_AddToJson
        Me.btAddUserListToJsonTree.Name = "btAddUserListToJsonTree"
        Me.JsonManagerToolTip.SetToolTip(Me.btAddUserListToJsonTree, resources.GetString("btAddUserListToJsonTree.ToolTip"))
        Me.btAddUserListToJsonTree.UseVisualStyleBackColor = False
        '
        'btAddFromJsonToUserList
        '
        Me.btAddFromJsonToUserList.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btAddFromJsonToUserList, "btAddFromJsonToUserList")
        Me.btAddFromJsonToUserList.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btAddFromJsonToUserList.FlatAppearance.BorderSize = 0
        Me.btAddFromJsonToUserList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btAddFromJsonToUserList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btAddFromJsonToUserList.ForeColor = System.Drawing.Color.Black
        Me.btAddFromJsonToUserList.Image = My.Resources.Resources.SAM_AddFromJson
        Me.btAddFromJsonToUserList.Name = "btAddFromJsonToUserList"
        Me.JsonManagerToolTip.SetToolTip(Me.btAddFromJsonToUserList, resources.GetString("btAddFromJsonToUserList.ToolTip"))
        Me.btAddFromJsonToUserList.UseVisualStyleBackColor = False
        '
        'cbOnlySelectedRows
        '
        resources.ApplyResources(Me.cbOnlySelectedRows, "cbOnlySelectedRows")
        Me.cbOnlySelectedRows.ForeColor = System.Drawing.Color.White
        Me.cbOnlySelectedRows.Name = "cbOnlySelectedRows"
        Me.cbOnlySelectedRows.UseVisualStyleBackColor = True
        '
        'UserEcoItems
        '
        Me.UserEcoItems.AllowUserToAddRows = False
        Me.UserEcoItems.AllowUserToDeleteRows = False
        Me.UserEcoItems.AllowUserToOrderColumns = True
        Me.UserEcoItems.AutoGenerateColumns = False
        Me.UserEcoItems.BackgroundColor = System.Drawing.Color.Wheat
        Me.UserEcoItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UserEcoItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.ItemNameDataGridViewTextBoxColumn, Me.PriceBuyDataGridViewTextBoxColumn, Me.PriceSellDataGridViewTextBoxColumn, Me.RequiredFamePointsDataGridViewTextBoxColumn, Me.CanPurchasedDataGridViewTextBoxColumn, Me.MultiplicationDataGridViewTextBoxColumn, Me.MainTagIDDataGridViewTextBoxColumn, Me.SubTagsAsTextDataGridViewTextBoxColumn, Me.TraderIDDataGridViewTextBoxColumn, Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn, Me.SpawnCommandDataGridViewTextBoxColumn, Me.CommentsDataGridViewTextBoxColumn, Me.MarkDataGridViewTextBoxColumn})
        Me.UserEcoItems.DataSource = Me.bsUserDB
        resources.ApplyResources(Me.UserEcoItems, "UserEcoItems")
        Me.UserEcoItems.GridColor = System.Drawing.Color.Black
        Me.UserEcoItems.Name = "UserEcoItems"
        Me.UserEcoItems.ReadOnly = True
        Me.UserEcoItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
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
        'lblAuthirSignature
        '
        resources.ApplyResources(Me.lblAuthirSignature, "lblAuthirSignature")
        Me.lblAuthirSignature.BackColor = System.Drawing.Color.Transparent
        Me.lblAuthirSignature.ForeColor = System.Drawing.Color.White
        Me.lblAuthirSignature.Name = "lblAuthirSignature"
        '
        'lblTitel
        '
        Me.lblTitel.AutoEllipsis = True
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'btSelectJsonFile
        '
        resources.ApplyResources(Me.btSelectJsonFile, "btSelectJsonFile")
        Me.btSelectJsonFile.BackColor = System.Drawing.Color.White
        Me.btSelectJsonFile.ForeColor = System.Drawing.Color.Black
        Me.btSelectJsonFile.Name = "btSelectJsonFile"
        Me.JsonManagerToolTip.SetToolTip(Me.btSelectJsonFile, resources.GetString("btSelectJsonFile.ToolTip"))
        Me.btSelectJsonFile.UseVisualStyleBackColor = False
        '
        'tbJsonFilePath
        '
        resources.ApplyResources(Me.tbJsonFilePath, "tbJsonFilePath")
        Me.tbJsonFilePath.BackColor = System.Drawing.Color.Wheat
        Me.tbJsonFilePath.Name = "tbJsonFilePath"
        Me.tbJsonFilePath.TabStop = False
        '
        'ofdJson
        '
        Me.ofdJson.FileName = "OpenFileDialog1"
        '
        'btClose
        '
        resources.ApplyResources(Me.btClose, "btClose")
        Me.btClose.BackColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.BorderSize = 0
        Me.btClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btClose.ForeColor = System.Drawing.Color.Black
        Me.btClose.Image = My.Resources.Resources.SAM_Abort_32x32
        Me.btClose.Name = "btClose"
        Me.JsonManagerToolTip.SetToolTip(Me.btClose, resources.GetString("btClose.ToolTip"))
        Me.btClose.UseVisualStyleBackColor = False
        '
        'btReload
        '
        resources.ApplyResources(Me.btReload, "btReload")
        Me.btReload.BackColor = System.Drawing.Color.Black
        Me.btReload.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btReload.FlatAppearance.BorderSize = 0
        Me.btReload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btReload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btReload.ForeColor = System.Drawing.Color.Black
        Me.btReload.Image = My.Resources.Resources.SAM_Reload_22x22
        Me.btReload.Name = "btReload"
        Me.JsonManagerToolTip.SetToolTip(Me.btReload, resources.GetString("btReload.ToolTip"))
        Me.btReload.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SAM_JsonManager_Logo_22x22
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ProcessProgressBar
        '
        resources.ApplyResources(Me.ProcessProgressBar, "ProcessProgressBar")
        Me.ProcessProgressBar.Name = "ProcessProgressBar"
        '
        'bsScumDB
        '
        Me.bsScumDB.DataMember = "SAM_Items"
        Me.bsScumDB.DataSource = Me.ScumDB
        '
        'ScumDB
        '
        Me.ScumDB.DataSetName = "ScumDB"
        Me.ScumDB.SchemaSerializationMode = System.Data.SchemaSerializationMode.ExcludeSchema
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        resources.ApplyResources(Me.IDDataGridViewTextBoxColumn, "IDDataGridViewTextBoxColumn")
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ItemNameDataGridViewTextBoxColumn
        '
        Me.ItemNameDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ItemNameDataGridViewTextBoxColumn.DataPropertyName = "ItemName"
        resources.ApplyResources(Me.ItemNameDataGridViewTextBoxColumn, "ItemNameDataGridViewTextBoxColumn")
        Me.ItemNameDataGridViewTextBoxColumn.Name = "ItemNameDataGridViewTextBoxColumn"
        Me.ItemNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PriceBuyDataGridViewTextBoxColumn
        '
        Me.PriceBuyDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.PriceBuyDataGridViewTextBoxColumn.DataPropertyName = "PriceBuy"
        resources.ApplyResources(Me.PriceBuyDataGridViewTextBoxColumn, "PriceBuyDataGridViewTextBoxColumn")
        Me.PriceBuyDataGridViewTextBoxColumn.Name = "PriceBuyDataGridViewTextBoxColumn"
        Me.PriceBuyDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PriceSellDataGridViewTextBoxColumn
        '
        Me.PriceSellDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.PriceSellDataGridViewTextBoxColumn.DataPropertyName = "PriceSell"
        resources.ApplyResources(Me.PriceSellDataGridViewTextBoxColumn, "PriceSellDataGridViewTextBoxColumn")
        Me.PriceSellDataGridViewTextBoxColumn.Name = "PriceSellDataGridViewTextBoxColumn"
        Me.PriceSellDataGridViewTextBoxColumn.ReadOnly = True
        '
        'RequiredFamePointsDataGridViewTextBoxColumn
        '
        Me.RequiredFamePointsDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.RequiredFamePointsDataGridViewTextBoxColumn.DataPropertyName = "RequiredFamePoints"
        resources.ApplyResources(Me.RequiredFamePointsDataGridViewTextBoxColumn, "RequiredFamePointsDataGridViewTextBoxColumn")
        Me.RequiredFamePointsDataGridViewTextBoxColumn.Name = "RequiredFamePointsDataGridViewTextBoxColumn"
        Me.RequiredFamePointsDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CanPurchasedDataGridViewTextBoxColumn
        '
        Me.CanPurchasedDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.CanPurchasedDataGridViewTextBoxColumn.DataPropertyName = "CanPurchased"
        resources.ApplyResources(Me.CanPurchasedDataGridViewTextBoxColumn, "CanPurchasedDataGridViewTextBoxColumn")
        Me.CanPurchasedDataGridViewTextBoxColumn.Name = "CanPurchasedDataGridViewTextBoxColumn"
        Me.CanPurchasedDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MultiplicationDataGridViewTextBoxColumn
        '
        Me.MultiplicationDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.MultiplicationDataGridViewTextBoxColumn.DataPropertyName = "Multiplication"
        resources.ApplyResources(Me.MultiplicationDataGridViewTextBoxColumn, "MultiplicationDataGridViewTextBoxColumn")
        Me.MultiplicationDataGridViewTextBoxColumn.Name = "MultiplicationDataGridViewTextBoxColumn"
        Me.MultiplicationDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MainTagIDDataGridViewTextBoxColumn
        '
        Me.MainTagIDDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MainTagIDDataGridViewTextBoxColumn.DataPropertyName = "MainTagID"
        Me.MainTagIDDataGridViewTextBoxColumn.DataSource = Me.UserDB
        Me.MainTagIDDataGridViewTextBoxColumn.DisplayMember = "SAM_MainTags.MainTag"
        resources.ApplyResources(Me.MainTagIDDataGridViewTextBoxColumn, "MainTagIDDataGridViewTextBoxColumn")
        Me.MainTagIDDataGridViewTextBoxColumn.Name = "MainTagIDDataGridViewTextBoxColumn"
        Me.MainTagIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.MainTagIDDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MainTagIDDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.MainTagIDDataGridViewTextBoxColumn.ValueMember = "SAM_MainTags.ID"
        '
        'SubTagsAsTextDataGridViewTextBoxColumn
        '
        Me.SubTagsAsTextDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SubTagsAsTextDataGridViewTextBoxColumn.DataPropertyName = "SubTagsAsText"
        resources.ApplyResources(Me.SubTagsAsTextDataGridViewTextBoxColumn, "SubTagsAsTextDataGridViewTextBoxColumn")
        Me.SubTagsAsTextDataGridViewTextBoxColumn.Name = "SubTagsAsTextDataGridViewTextBoxColumn"
        Me.SubTagsAsTextDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TraderIDDataGridViewTextBoxColumn
        '
        Me.TraderIDDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TraderIDDataGridViewTextBoxColumn.DataPropertyName = "TraderID"
        Me.TraderIDDataGridViewTextBoxColumn.DataSource = Me.UserDB
        Me.TraderIDDataGridViewTextBoxColumn.DisplayMember = "SAM_Traders.TraderType"
        resources.ApplyResources(Me.TraderIDDataGridViewTextBoxColumn, "TraderIDDataGridViewTextBoxColumn")
        Me.TraderIDDataGridViewTextBoxColumn.Name = "TraderIDDataGridViewTextBoxColumn"
        Me.TraderIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.TraderIDDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TraderIDDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TraderIDDataGridViewTextBoxColumn.ValueMember = "SAM_Traders.ID"
        '
        'IsPartOfEcoSystemDataGridViewCheckBoxColumn
        '
        Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn.DataPropertyName = "IsPartOfEcoSystem"
        resources.ApplyResources(Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn, "IsPartOfEcoSystemDataGridViewCheckBoxColumn")
        Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn.Name = "IsPartOfEcoSystemDataGridViewCheckBoxColumn"
        Me.IsPartOfEcoSystemDataGridViewCheckBoxColumn.ReadOnly = True
        '
        'SpawnCommandDataGridViewTextBoxColumn
        '
        Me.SpawnCommandDataGridViewTextBoxColumn.DataPropertyName = "SpawnCommand"
        resources.ApplyResources(Me.SpawnCommandDataGridViewTextBoxColumn, "SpawnCommandDataGridViewTextBoxColumn")
        Me.SpawnCommandDataGridViewTextBoxColumn.Name = "SpawnCommandDataGridViewTextBoxColumn"
        Me.SpawnCommandDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CommentsDataGridViewTextBoxColumn
        '
        Me.CommentsDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CommentsDataGridViewTextBoxColumn.DataPropertyName = "Comments"
        resources.ApplyResources(Me.CommentsDataGridViewTextBoxColumn, "CommentsDataGridViewTextBoxColumn")
        Me.CommentsDataGridViewTextBoxColumn.Name = "CommentsDataGridViewTextBoxColumn"
        Me.CommentsDataGridViewTextBoxColumn.ReadOnly = True
        '
        'MarkDataGridViewTextBoxColumn
        '
        Me.MarkDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MarkDataGridViewTextBoxColumn.DataPropertyName = "Mark"
        resources.ApplyResources(Me.MarkDataGridViewTextBoxColumn, "MarkDataGridViewTextBoxColumn")
        Me.MarkDataGridViewTextBoxColumn.Name = "MarkDataGridViewTextBoxColumn"
        Me.MarkDataGridViewTextBoxColumn.ReadOnly = True
        '
        'JsonManagerView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.btReload)
        Me.Controls.Add(Me.ProcessProgressBar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btSelectJsonFile)
        Me.Controls.Add(Me.tbJsonFilePath)
        Me.Controls.Add(Me.lblAuthirSignature)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "JsonManagerView"
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.LeftSubSplitContainer.Panel1.ResumeLayout(False)
        Me.LeftSubSplitContainer.Panel1.PerformLayout()
        Me.LeftSubSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.LeftSubSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LeftSubSplitContainer.ResumeLayout(False)
        CType(Me.nudSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JsonTreeContextMenue.ResumeLayout(False)
        Me.RightSubSplitContainer.Panel1.ResumeLayout(False)
        Me.RightSubSplitContainer.Panel1.PerformLayout()
        Me.RightSubSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.RightSubSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RightSubSplitContainer.ResumeLayout(False)
        CType(Me.UserEcoItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsUserDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsScumDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScumDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAuthirSignature As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents btClose As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btSelectJsonFile As Button
    Friend WithEvents tbJsonFilePath As TextBox
    Friend WithEvents MainSplitter As SplitContainer
    Friend WithEvents tvJsonTree As TreeView
    Friend WithEvents UserEcoItems As DataGridView
    Friend WithEvents ofdJson As OpenFileDialog
    Friend WithEvents btWriteJson As Button
    Friend WithEvents JsonTreeContextMenue As ContextMenuStrip
    Friend WithEvents tsmiDeleteNode As ToolStripMenuItem
    Friend WithEvents Label9 As Label
    Friend WithEvents cmbUserLists As ComboBox
    Friend WithEvents UserDB As UserDB
    Friend WithEvents bsUserDB As BindingSource
    Friend WithEvents UserItemsCount As Label
    Friend WithEvents JsonManagerToolTip As ToolTip
    Friend WithEvents tsmiDeleteAllSubNodes As ToolStripMenuItem
    Friend WithEvents btAddUserListToJsonTree As Button
    Friend WithEvents cbOnlySelectedRows As CheckBox
    Friend WithEvents btAddFromJsonToUserList As Button
    Friend WithEvents bsScumDB As BindingSource
    Friend WithEvents ScumDB As ScumDB
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btSaveAs As Button
    Friend WithEvents btSave As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tbSearch As TextBox
    Friend WithEvents nudSearchResult As NumericUpDown
    Friend WithEvents lblSearchResultCount As Label
    Friend WithEvents tsmiEditValue As ToolStripMenuItem
    Friend WithEvents btExportToCSV As Button
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmiExpandNodes As ToolStripMenuItem
    Friend WithEvents tsmiCollapseNodes As ToolStripMenuItem
    Friend WithEvents LeftSubSplitContainer As SplitContainer
    Friend WithEvents RightSubSplitContainer As SplitContainer
    Friend WithEvents ProcessProgressBar As ProgressBar
    Friend WithEvents btReload As Button
    Friend WithEvents IDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ItemNameDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PriceBuyDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PriceSellDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents RequiredFamePointsDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CanPurchasedDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MultiplicationDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MainTagIDDataGridViewTextBoxColumn As DataGridViewComboBoxColumn
    Friend WithEvents SubTagsAsTextDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents TraderIDDataGridViewTextBoxColumn As DataGridViewComboBoxColumn
    Friend WithEvents IsPartOfEcoSystemDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents SpawnCommandDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CommentsDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MarkDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
End Namespace
