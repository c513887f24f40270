Namespace ScumAdminManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEcoSystem
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEcoSystem))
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
        Me.Label5 = New System.Windows.Forms.Label()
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
        CType(Me.dgvScumItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFilter.SuspendLayout()
        CType(Me.pbDeleteUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.AutoEllipsis = True
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'dgvScumItems
        '
        Me.dgvScumItems.AllowUserToDeleteRows = False
        Me.dgvScumItems.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgvScumItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.dgvScumItems, "dgvScumItems")
        Me.dgvScumItems.Name = "dgvScumItems"
        Me.dgvScumItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'gbFilter
        '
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
        resources.ApplyResources(Me.gbFilter, "gbFilter")
        Me.gbFilter.ForeColor = System.Drawing.Color.White
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.TabStop = False
        '
        'tbMark
        '
        resources.ApplyResources(Me.tbMark, "tbMark")
        Me.tbMark.Name = "tbMark"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'btEcoTools
        '
        Me.btEcoTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btEcoTools.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btEcoTools, "btEcoTools")
        Me.btEcoTools.Name = "btEcoTools"
        Me.btEcoTools.UseVisualStyleBackColor = False
        '
        'lblCurrentView
        '
        resources.ApplyResources(Me.lblCurrentView, "lblCurrentView")
        Me.lblCurrentView.ForeColor = System.Drawing.Color.White
        Me.lblCurrentView.Name = "lblCurrentView"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'btReload
        '
        Me.btReload.BackColor = System.Drawing.Color.White
        Me.btReload.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btReload, "btReload")
        Me.btReload.Name = "btReload"
        Me.btReload.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'rbOr
        '
        resources.ApplyResources(Me.rbOr, "rbOr")
        Me.rbOr.Name = "rbOr"
        Me.rbOr.TabStop = True
        Me.rbOr.UseVisualStyleBackColor = True
        '
        'rbAnd
        '
        resources.ApplyResources(Me.rbAnd, "rbAnd")
        Me.rbAnd.Checked = True
        Me.rbAnd.Name = "rbAnd"
        Me.rbAnd.TabStop = True
        Me.rbAnd.UseVisualStyleBackColor = True
        '
        'lblItemsCountLabel
        '
        resources.ApplyResources(Me.lblItemsCountLabel, "lblItemsCountLabel")
        Me.lblItemsCountLabel.ForeColor = System.Drawing.Color.White
        Me.lblItemsCountLabel.Name = "lblItemsCountLabel"
        '
        'lblItemsCount
        '
        resources.ApplyResources(Me.lblItemsCount, "lblItemsCount")
        Me.lblItemsCount.ForeColor = System.Drawing.Color.White
        Me.lblItemsCount.Name = "lblItemsCount"
        '
        'cbIsPartOfEcoSystem
        '
        resources.ApplyResources(Me.cbIsPartOfEcoSystem, "cbIsPartOfEcoSystem")
        Me.cbIsPartOfEcoSystem.Checked = True
        Me.cbIsPartOfEcoSystem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbIsPartOfEcoSystem.ForeColor = System.Drawing.Color.White
        Me.cbIsPartOfEcoSystem.Name = "cbIsPartOfEcoSystem"
        Me.cbIsPartOfEcoSystem.ThreeState = True
        Me.cbIsPartOfEcoSystem.UseVisualStyleBackColor = True
        '
        'tbComments
        '
        resources.ApplyResources(Me.tbComments, "tbComments")
        Me.tbComments.Name = "tbComments"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'tbSubTag
        '
        resources.ApplyResources(Me.tbSubTag, "tbSubTag")
        Me.tbSubTag.Name = "tbSubTag"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbTrader
        '
        Me.cmbTrader.FormattingEnabled = True
        resources.ApplyResources(Me.cmbTrader, "cmbTrader")
        Me.cmbTrader.Name = "cmbTrader"
        Me.cmbTrader.Sorted = True
        '
        'tbItemName
        '
        resources.ApplyResources(Me.tbItemName, "tbItemName")
        Me.tbItemName.Name = "tbItemName"
        '
        'btClear
        '
        Me.btClear.BackColor = System.Drawing.Color.White
        Me.btClear.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btClear, "btClear")
        Me.btClear.Name = "btClear"
        Me.btClear.UseVisualStyleBackColor = False
        '
        'cmbCanPurchased
        '
        Me.cmbCanPurchased.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCanPurchased.FormattingEnabled = True
        Me.cmbCanPurchased.Items.AddRange(New Object() {resources.GetString("cmbCanPurchased.Items"), resources.GetString("cmbCanPurchased.Items1"), resources.GetString("cmbCanPurchased.Items2"), resources.GetString("cmbCanPurchased.Items3")})
        resources.ApplyResources(Me.cmbCanPurchased, "cmbCanPurchased")
        Me.cmbCanPurchased.Name = "cmbCanPurchased"
        Me.cmbCanPurchased.Sorted = True
        '
        'cmbMainTag
        '
        Me.cmbMainTag.FormattingEnabled = True
        resources.ApplyResources(Me.cmbMainTag, "cmbMainTag")
        Me.cmbMainTag.Name = "cmbMainTag"
        Me.cmbMainTag.Sorted = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'btJsonExport
        '
        Me.btJsonExport.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btJsonExport, "btJsonExport")
        Me.btJsonExport.Name = "btJsonExport"
        Me.btJsonExport.UseVisualStyleBackColor = False
        '
        'cmbUserLists
        '
        Me.cmbUserLists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserLists.FormattingEnabled = True
        resources.ApplyResources(Me.cmbUserLists, "cmbUserLists")
        Me.cmbUserLists.Name = "cmbUserLists"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        '
        'btLoad
        '
        Me.btLoad.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btLoad, "btLoad")
        Me.btLoad.Name = "btLoad"
        Me.btLoad.UseVisualStyleBackColor = False
        '
        'btSave
        '
        Me.btSave.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.Name = "btSave"
        Me.btSave.UseVisualStyleBackColor = False
        '
        'btMergeDataTables
        '
        Me.btMergeDataTables.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btMergeDataTables, "btMergeDataTables")
        Me.btMergeDataTables.Name = "btMergeDataTables"
        Me.btMergeDataTables.UseVisualStyleBackColor = False
        '
        'cbOnlySelectedRows
        '
        resources.ApplyResources(Me.cbOnlySelectedRows, "cbOnlySelectedRows")
        Me.cbOnlySelectedRows.ForeColor = System.Drawing.Color.White
        Me.cbOnlySelectedRows.Name = "cbOnlySelectedRows"
        Me.cbOnlySelectedRows.UseVisualStyleBackColor = True
        '
        'btSaveAs
        '
        Me.btSaveAs.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSaveAs, "btSaveAs")
        Me.btSaveAs.Name = "btSaveAs"
        Me.btSaveAs.UseVisualStyleBackColor = False
        '
        'pbDeleteUserList
        '
        Me.pbDeleteUserList.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeleteUserList, "pbDeleteUserList")
        Me.pbDeleteUserList.Name = "pbDeleteUserList"
        Me.pbDeleteUserList.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SAMDB
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmEcoSystem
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
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.gbFilter)
        Me.Controls.Add(Me.dgvScumItems)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEcoSystem"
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
    Friend WithEvents Label5 As Label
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
End Class
End Namespace
