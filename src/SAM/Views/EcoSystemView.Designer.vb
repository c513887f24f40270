Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EcoSystemView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EcoSystemView))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btOk = New System.Windows.Forms.Button()
        Me.dgvScumItems = New System.Windows.Forms.DataGridView()
        Me.gbFilter = New System.Windows.Forms.GroupBox()
        Me.tbMark = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btEcoTools = New System.Windows.Forms.Button()
        Me.lblCurrentView = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btReload = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rbOr = New System.Windows.Forms.RadioButton()
        Me.rbAnd = New System.Windows.Forms.RadioButton()
        Me.lblItemsCountLabel = New System.Windows.Forms.Label()
        Me.lblItemsCount = New System.Windows.Forms.Label()
        Me.cbIsPartOfEcoSystem = New System.Windows.Forms.CheckBox()
        Me.tbComments = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbSubTag = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTrader = New System.Windows.Forms.ComboBox()
        Me.tbItemName = New System.Windows.Forms.TextBox()
        Me.btClear = New System.Windows.Forms.Button()
        Me.cmbCanPurchased = New System.Windows.Forms.ComboBox()
        Me.cmbMainTag = New System.Windows.Forms.ComboBox()
        Me.btJsonExport = New System.Windows.Forms.Button()
        Me.cmbUserLists = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btLoad = New System.Windows.Forms.Button()
        Me.btSave = New System.Windows.Forms.Button()
        Me.btMergeDataTables = New System.Windows.Forms.Button()
        Me.cbOnlySelectedRows = New System.Windows.Forms.CheckBox()
        Me.btSaveAs = New System.Windows.Forms.Button()
        Me.pbDeleteUserList = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.EcoManagerToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvScumItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFilter.SuspendLayout()
        CType(Me.pbDeleteUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.AutoEllipsis = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.EcoManagerToolTip.SetToolTip(Me.lblTitel, resources.GetString("lblTitel.ToolTip"))
        '
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Name = "btOk"
        Me.EcoManagerToolTip.SetToolTip(Me.btOk, resources.GetString("btOk.ToolTip"))
        Me.btOk.UseVisualStyleBackColor = False
        '
        'dgvScumItems
        '
        resources.ApplyResources(Me.dgvScumItems, "dgvScumItems")
        Me.dgvScumItems.AllowUserToDeleteRows = False
        Me.dgvScumItems.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgvScumItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvScumItems.Name = "dgvScumItems"
        Me.dgvScumItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EcoManagerToolTip.SetToolTip(Me.dgvScumItems, resources.GetString("dgvScumItems.ToolTip"))
        '
        'gbFilter
        '
        resources.ApplyResources(Me.gbFilter, "gbFilter")
        Me.gbFilter.Controls.Add(Me.tbMark)
        Me.gbFilter.Controls.Add(Me.Label11)
        Me.gbFilter.Controls.Add(Me.btEcoTools)
        Me.gbFilter.Controls.Add(Me.lblCurrentView)
        Me.gbFilter.Controls.Add(Me.Label4)
        Me.gbFilter.Controls.Add(Me.btReload)
        Me.gbFilter.Controls.Add(Me.Label10)
        Me.gbFilter.Controls.Add(Me.rbOr)
        Me.gbFilter.Controls.Add(Me.rbAnd)
        Me.gbFilter.Controls.Add(Me.lblItemsCountLabel)
        Me.gbFilter.Controls.Add(Me.lblItemsCount)
        Me.gbFilter.Controls.Add(Me.cbIsPartOfEcoSystem)
        Me.gbFilter.Controls.Add(Me.tbComments)
        Me.gbFilter.Controls.Add(Me.Label8)
        Me.gbFilter.Controls.Add(Me.Label7)
        Me.gbFilter.Controls.Add(Me.Label6)
        Me.gbFilter.Controls.Add(Me.Label3)
        Me.gbFilter.Controls.Add(Me.tbSubTag)
        Me.gbFilter.Controls.Add(Me.Label2)
        Me.gbFilter.Controls.Add(Me.Label1)
        Me.gbFilter.Controls.Add(Me.cmbTrader)
        Me.gbFilter.Controls.Add(Me.tbItemName)
        Me.gbFilter.Controls.Add(Me.btClear)
        Me.gbFilter.Controls.Add(Me.cmbCanPurchased)
        Me.gbFilter.Controls.Add(Me.cmbMainTag)
        Me.gbFilter.ForeColor = System.Drawing.Color.White
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.TabStop = False
        Me.EcoManagerToolTip.SetToolTip(Me.gbFilter, resources.GetString("gbFilter.ToolTip"))
        '
        'tbMark
        '
        resources.ApplyResources(Me.tbMark, "tbMark")
        Me.tbMark.Name = "tbMark"
        Me.EcoManagerToolTip.SetToolTip(Me.tbMark, resources.GetString("tbMark.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.EcoManagerToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'btEcoTools
        '
        resources.ApplyResources(Me.btEcoTools, "btEcoTools")
        Me.btEcoTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btEcoTools.ForeColor = System.Drawing.Color.Black
        Me.btEcoTools.Name = "btEcoTools"
        Me.EcoManagerToolTip.SetToolTip(Me.btEcoTools, resources.GetString("btEcoTools.ToolTip"))
        Me.btEcoTools.UseVisualStyleBackColor = False
        '
        'lblCurrentView
        '
        resources.ApplyResources(Me.lblCurrentView, "lblCurrentView")
        Me.lblCurrentView.ForeColor = System.Drawing.Color.White
        Me.lblCurrentView.Name = "lblCurrentView"
        Me.EcoManagerToolTip.SetToolTip(Me.lblCurrentView, resources.GetString("lblCurrentView.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.EcoManagerToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'btReload
        '
        resources.ApplyResources(Me.btReload, "btReload")
        Me.btReload.BackColor = System.Drawing.Color.White
        Me.btReload.ForeColor = System.Drawing.Color.Black
        Me.btReload.Name = "btReload"
        Me.EcoManagerToolTip.SetToolTip(Me.btReload, resources.GetString("btReload.ToolTip"))
        Me.btReload.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.EcoManagerToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'rbOr
        '
        resources.ApplyResources(Me.rbOr, "rbOr")
        Me.rbOr.Name = "rbOr"
        Me.rbOr.TabStop = True
        Me.EcoManagerToolTip.SetToolTip(Me.rbOr, resources.GetString("rbOr.ToolTip"))
        Me.rbOr.UseVisualStyleBackColor = True
        '
        'rbAnd
        '
        resources.ApplyResources(Me.rbAnd, "rbAnd")
        Me.rbAnd.Checked = True
        Me.rbAnd.Name = "rbAnd"
        Me.rbAnd.TabStop = True
        Me.EcoManagerToolTip.SetToolTip(Me.rbAnd, resources.GetString("rbAnd.ToolTip"))
        Me.rbAnd.UseVisualStyleBackColor = True
        '
        'lblItemsCountLabel
        '
        resources.ApplyResources(Me.lblItemsCountLabel, "lblItemsCountLabel")
        Me.lblItemsCountLabel.ForeColor = System.Drawing.Color.White
        Me.lblItemsCountLabel.Name = "lblItemsCountLabel"
        Me.EcoManagerToolTip.SetToolTip(Me.lblItemsCountLabel, resources.GetString("lblItemsCountLabel.ToolTip"))
        '
        'lblItemsCount
        '
        resources.ApplyResources(Me.lblItemsCount, "lblItemsCount")
        Me.lblItemsCount.ForeColor = System.Drawing.Color.White
        Me.lblItemsCount.Name = "lblItemsCount"
        Me.EcoManagerToolTip.SetToolTip(Me.lblItemsCount, resources.GetString("lblItemsCount.ToolTip"))
        '
        'cbIsPartOfEcoSystem
        '
        resources.ApplyResources(Me.cbIsPartOfEcoSystem, "cbIsPartOfEcoSystem")
        Me.cbIsPartOfEcoSystem.Checked = True
        Me.cbIsPartOfEcoSystem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbIsPartOfEcoSystem.ForeColor = System.Drawing.Color.White
        Me.cbIsPartOfEcoSystem.Name = "cbIsPartOfEcoSystem"
        Me.cbIsPartOfEcoSystem.ThreeState = True
        Me.EcoManagerToolTip.SetToolTip(Me.cbIsPartOfEcoSystem, resources.GetString("cbIsPartOfEcoSystem.ToolTip"))
        Me.cbIsPartOfEcoSystem.UseVisualStyleBackColor = True
        '
        'tbComments
        '
        resources.ApplyResources(Me.tbComments, "tbComments")
        Me.tbComments.Name = "tbComments"
        Me.EcoManagerToolTip.SetToolTip(Me.tbComments, resources.GetString("tbComments.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.EcoManagerToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.EcoManagerToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.EcoManagerToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.EcoManagerToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'tbSubTag
        '
        resources.ApplyResources(Me.tbSubTag, "tbSubTag")
        Me.tbSubTag.Name = "tbSubTag"
        Me.EcoManagerToolTip.SetToolTip(Me.tbSubTag, resources.GetString("tbSubTag.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.EcoManagerToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.EcoManagerToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'cmbTrader
        '
        resources.ApplyResources(Me.cmbTrader, "cmbTrader")
        Me.cmbTrader.FormattingEnabled = True
        Me.cmbTrader.Name = "cmbTrader"
        Me.cmbTrader.Sorted = True
        Me.EcoManagerToolTip.SetToolTip(Me.cmbTrader, resources.GetString("cmbTrader.ToolTip"))
        '
        'tbItemName
        '
        resources.ApplyResources(Me.tbItemName, "tbItemName")
        Me.tbItemName.Name = "tbItemName"
        Me.EcoManagerToolTip.SetToolTip(Me.tbItemName, resources.GetString("tbItemName.ToolTip"))
        '
        'btClear
        '
        resources.ApplyResources(Me.btClear, "btClear")
        Me.btClear.BackColor = System.Drawing.Color.White
        Me.btClear.ForeColor = System.Drawing.Color.Black
        Me.btClear.Name = "btClear"
        Me.EcoManagerToolTip.SetToolTip(Me.btClear, resources.GetString("btClear.ToolTip"))
        Me.btClear.UseVisualStyleBackColor = False
        '
        'cmbCanPurchased
        '
        resources.ApplyResources(Me.cmbCanPurchased, "cmbCanPurchased")
        Me.cmbCanPurchased.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCanPurchased.FormattingEnabled = True
        Me.cmbCanPurchased.Items.AddRange(New Object() {resources.GetString("cmbCanPurchased.Items"), resources.GetString("cmbCanPurchased.Items1"), resources.GetString("cmbCanPurchased.Items2"), resources.GetString("cmbCanPurchased.Items3")})
        Me.cmbCanPurchased.Name = "cmbCanPurchased"
        Me.cmbCanPurchased.Sorted = True
        Me.EcoManagerToolTip.SetToolTip(Me.cmbCanPurchased, resources.GetString("cmbCanPurchased.ToolTip"))
        '
        'cmbMainTag
        '
        resources.ApplyResources(Me.cmbMainTag, "cmbMainTag")
        Me.cmbMainTag.FormattingEnabled = True
        Me.cmbMainTag.Name = "cmbMainTag"
        Me.cmbMainTag.Sorted = True
        Me.EcoManagerToolTip.SetToolTip(Me.cmbMainTag, resources.GetString("cmbMainTag.ToolTip"))
        '
        'btJsonExport
        '
        resources.ApplyResources(Me.btJsonExport, "btJsonExport")
        Me.btJsonExport.BackColor = System.Drawing.Color.White
        Me.btJsonExport.Name = "btJsonExport"
        Me.EcoManagerToolTip.SetToolTip(Me.btJsonExport, resources.GetString("btJsonExport.ToolTip"))
        Me.btJsonExport.UseVisualStyleBackColor = False
        '
        'cmbUserLists
        '
        resources.ApplyResources(Me.cmbUserLists, "cmbUserLists")
        Me.cmbUserLists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserLists.FormattingEnabled = True
        Me.cmbUserLists.Name = "cmbUserLists"
        Me.EcoManagerToolTip.SetToolTip(Me.cmbUserLists, resources.GetString("cmbUserLists.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.EcoManagerToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'btLoad
        '
        resources.ApplyResources(Me.btLoad, "btLoad")
        Me.btLoad.BackColor = System.Drawing.Color.White
        Me.btLoad.Name = "btLoad"
        Me.EcoManagerToolTip.SetToolTip(Me.btLoad, resources.GetString("btLoad.ToolTip"))
        Me.btLoad.UseVisualStyleBackColor = False
        '
        'btSave
        '
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.BackColor = System.Drawing.Color.White
        Me.btSave.Name = "btSave"
        Me.EcoManagerToolTip.SetToolTip(Me.btSave, resources.GetString("btSave.ToolTip"))
        Me.btSave.UseVisualStyleBackColor = False
        '
        'btMergeDataTables
        '
        resources.ApplyResources(Me.btMergeDataTables, "btMergeDataTables")
        Me.btMergeDataTables.BackColor = System.Drawing.Color.White
        Me.btMergeDataTables.Name = "btMergeDataTables"
        Me.EcoManagerToolTip.SetToolTip(Me.btMergeDataTables, resources.GetString("btMergeDataTables.ToolTip"))
        Me.btMergeDataTables.UseVisualStyleBackColor = False
        '
        'cbOnlySelectedRows
        '
        resources.ApplyResources(Me.cbOnlySelectedRows, "cbOnlySelectedRows")
        Me.cbOnlySelectedRows.ForeColor = System.Drawing.Color.White
        Me.cbOnlySelectedRows.Name = "cbOnlySelectedRows"
        Me.EcoManagerToolTip.SetToolTip(Me.cbOnlySelectedRows, resources.GetString("cbOnlySelectedRows.ToolTip"))
        Me.cbOnlySelectedRows.UseVisualStyleBackColor = True
        '
        'btSaveAs
        '
        resources.ApplyResources(Me.btSaveAs, "btSaveAs")
        Me.btSaveAs.BackColor = System.Drawing.Color.White
        Me.btSaveAs.Name = "btSaveAs"
        Me.EcoManagerToolTip.SetToolTip(Me.btSaveAs, resources.GetString("btSaveAs.ToolTip"))
        Me.btSaveAs.UseVisualStyleBackColor = False
        '
        'pbDeleteUserList
        '
        resources.ApplyResources(Me.pbDeleteUserList, "pbDeleteUserList")
        Me.pbDeleteUserList.Name = "pbDeleteUserList"
        Me.pbDeleteUserList.TabStop = False
        Me.EcoManagerToolTip.SetToolTip(Me.pbDeleteUserList, resources.GetString("pbDeleteUserList.ToolTip"))
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.SAM_DataBase_96x96
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.EcoManagerToolTip.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'EcoSystemView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pbDeleteUserList)
        Me.Controls.Add(Me.btSaveAs)
        Me.Controls.Add(Me.cbOnlySelectedRows)
        Me.Controls.Add(Me.btMergeDataTables)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btLoad)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbUserLists)
        Me.Controls.Add(Me.btJsonExport)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.dgvScumItems)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "EcoSystemView"
        Me.EcoManagerToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        CType(Me.dgvScumItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFilter.ResumeLayout(False)
        Me.gbFilter.PerformLayout()
        CType(Me.pbDeleteUserList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents btOk As Button
    Friend WithEvents dgvScumItems As DataGridView
    Friend WithEvents gbFilter As GroupBox
    Friend WithEvents cbIsPartOfEcoSystem As CheckBox
    Friend WithEvents tbComments As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tbSubTag As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbTrader As ComboBox
    Friend WithEvents tbItemName As TextBox
    Friend WithEvents btClear As Button
    Friend WithEvents cmbCanPurchased As ComboBox
    Friend WithEvents cmbMainTag As ComboBox
    Friend WithEvents btJsonExport As Button
    Friend WithEvents cmbUserLists As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents btLoad As Button
    Friend WithEvents btSave As Button
    Friend WithEvents lblItemsCountLabel As Label
    Friend WithEvents lblItemsCount As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents rbOr As RadioButton
    Friend WithEvents rbAnd As RadioButton
    Friend WithEvents btReload As Button
    Friend WithEvents btMergeDataTables As Button
    Friend WithEvents cbOnlySelectedRows As CheckBox
    Friend WithEvents btSaveAs As Button
    Friend WithEvents lblCurrentView As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents pbDeleteUserList As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btEcoTools As Button
    Friend WithEvents tbMark As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents EcoManagerToolTip As ToolTip
End Class
End Namespace
