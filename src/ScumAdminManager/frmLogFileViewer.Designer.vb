Namespace ScumAdminManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogFileViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogFileViewer))
        Me.lblAuthirSignature = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btOk = New System.Windows.Forms.Button()
        Me.tbLogFilePath = New System.Windows.Forms.TextBox()
        Me.btSelectLogFilePath = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fbLogFileDir = New System.Windows.Forms.FolderBrowserDialog()
        Me.btLoadLogFiles = New System.Windows.Forms.Button()
        Me.btLogSearch = New System.Windows.Forms.Button()
        Me.tbLogFileSearchText = New System.Windows.Forms.TextBox()
        Me.tvLogFiles = New System.Windows.Forms.TreeView()
        Me.cmsLogFileTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopyFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExpandNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCollapseNodes = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvLogFileContent = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsLogContentListVIew = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.btOpenFolder = New System.Windows.Forms.Button()
        Me.ProcessProgressBar = New System.Windows.Forms.ProgressBar()
        Me.cmbLogType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpDateUntil = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmsLogFileTree.SuspendLayout()
        Me.cmsLogContentListVIew.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'tbLogFilePath
        '
        resources.ApplyResources(Me.tbLogFilePath, "tbLogFilePath")
        Me.tbLogFilePath.BackColor = System.Drawing.Color.Wheat
        Me.tbLogFilePath.Name = "tbLogFilePath"
        Me.tbLogFilePath.TabStop = False
        '
        'btSelectLogFilePath
        '
        resources.ApplyResources(Me.btSelectLogFilePath, "btSelectLogFilePath")
        Me.btSelectLogFilePath.BackColor = System.Drawing.Color.White
        Me.btSelectLogFilePath.ForeColor = System.Drawing.Color.Black
        Me.btSelectLogFilePath.Name = "btSelectLogFilePath"
        Me.btSelectLogFilePath.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'btLoadLogFiles
        '
        Me.btLoadLogFiles.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btLoadLogFiles, "btLoadLogFiles")
        Me.btLoadLogFiles.Name = "btLoadLogFiles"
        Me.btLoadLogFiles.UseVisualStyleBackColor = False
        '
        'btLogSearch
        '
        Me.btLogSearch.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btLogSearch, "btLogSearch")
        Me.btLogSearch.ForeColor = System.Drawing.Color.Black
        Me.btLogSearch.Name = "btLogSearch"
        Me.btLogSearch.UseVisualStyleBackColor = False
        '
        'tbLogFileSearchText
        '
        resources.ApplyResources(Me.tbLogFileSearchText, "tbLogFileSearchText")
        Me.tbLogFileSearchText.Name = "tbLogFileSearchText"
        '
        'tvLogFiles
        '
        resources.ApplyResources(Me.tvLogFiles, "tvLogFiles")
        Me.tvLogFiles.BackColor = System.Drawing.Color.Beige
        Me.tvLogFiles.ContextMenuStrip = Me.cmsLogFileTree
        Me.tvLogFiles.Name = "tvLogFiles"
        Me.tvLogFiles.TabStop = False
        '
        'cmsLogFileTree
        '
        Me.cmsLogFileTree.BackColor = System.Drawing.Color.White
        Me.cmsLogFileTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenFile, Me.tsmiCopyFile, Me.tsmiExpandNodes, Me.tsmiCollapseNodes})
        Me.cmsLogFileTree.Name = "cmsLogFileTree"
        resources.ApplyResources(Me.cmsLogFileTree, "cmsLogFileTree")
        '
        'tsmiOpenFile
        '
        Me.tsmiOpenFile.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiOpenFile, "tsmiOpenFile")
        Me.tsmiOpenFile.ForeColor = System.Drawing.Color.White
        Me.tsmiOpenFile.Image = My.Resources.Resources.open_folder
        Me.tsmiOpenFile.Name = "tsmiOpenFile"
        '
        'tsmiCopyFile
        '
        Me.tsmiCopyFile.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiCopyFile, "tsmiCopyFile")
        Me.tsmiCopyFile.ForeColor = System.Drawing.Color.White
        Me.tsmiCopyFile.Image = My.Resources.Resources.copy_file
        Me.tsmiCopyFile.Name = "tsmiCopyFile"
        '
        'tsmiExpandNodes
        '
        Me.tsmiExpandNodes.BackColor = System.Drawing.Color.Black
        Me.tsmiExpandNodes.ForeColor = System.Drawing.Color.White
        Me.tsmiExpandNodes.Image = My.Resources.Resources.tree_structure_expand
        Me.tsmiExpandNodes.Name = "tsmiExpandNodes"
        resources.ApplyResources(Me.tsmiExpandNodes, "tsmiExpandNodes")
        '
        'tsmiCollapseNodes
        '
        Me.tsmiCollapseNodes.BackColor = System.Drawing.Color.Black
        Me.tsmiCollapseNodes.ForeColor = System.Drawing.Color.White
        Me.tsmiCollapseNodes.Image = My.Resources.Resources.tree_structure_collapse
        Me.tsmiCollapseNodes.Name = "tsmiCollapseNodes"
        resources.ApplyResources(Me.tsmiCollapseNodes, "tsmiCollapseNodes")
        '
        'lvLogFileContent
        '
        resources.ApplyResources(Me.lvLogFileContent, "lvLogFileContent")
        Me.lvLogFileContent.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvLogFileContent.ContextMenuStrip = Me.cmsLogContentListVIew
        Me.lvLogFileContent.FullRowSelect = True
        Me.lvLogFileContent.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvLogFileContent.HideSelection = False
        Me.lvLogFileContent.Name = "lvLogFileContent"
        Me.lvLogFileContent.TabStop = False
        Me.lvLogFileContent.UseCompatibleStateImageBehavior = False
        Me.lvLogFileContent.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'cmsLogContentListVIew
        '
        Me.cmsLogContentListVIew.BackColor = System.Drawing.Color.White
        Me.cmsLogContentListVIew.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiCopyAll})
        Me.cmsLogContentListVIew.Name = "cmsLogContentListVIew"
        resources.ApplyResources(Me.cmsLogContentListVIew, "cmsLogContentListVIew")
        '
        'tsmiCopy
        '
        Me.tsmiCopy.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiCopy, "tsmiCopy")
        Me.tsmiCopy.ForeColor = System.Drawing.Color.White
        Me.tsmiCopy.Image = My.Resources.Resources.copy
        Me.tsmiCopy.Name = "tsmiCopy"
        '
        'tsmiCopyAll
        '
        Me.tsmiCopyAll.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiCopyAll, "tsmiCopyAll")
        Me.tsmiCopyAll.ForeColor = System.Drawing.Color.White
        Me.tsmiCopyAll.Image = My.Resources.Resources.copy_file
        Me.tsmiCopyAll.Name = "tsmiCopyAll"
        '
        'btOpenFolder
        '
        resources.ApplyResources(Me.btOpenFolder, "btOpenFolder")
        Me.btOpenFolder.BackColor = System.Drawing.Color.White
        Me.btOpenFolder.ForeColor = System.Drawing.Color.Black
        Me.btOpenFolder.Name = "btOpenFolder"
        Me.btOpenFolder.UseVisualStyleBackColor = False
        '
        'ProcessProgressBar
        '
        resources.ApplyResources(Me.ProcessProgressBar, "ProcessProgressBar")
        Me.ProcessProgressBar.Name = "ProcessProgressBar"
        '
        'cmbLogType
        '
        resources.ApplyResources(Me.cmbLogType, "cmbLogType")
        Me.cmbLogType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogType.ForeColor = System.Drawing.Color.Black
        Me.cmbLogType.FormattingEnabled = True
        Me.cmbLogType.Name = "cmbLogType"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'dtpDateFrom
        '
        resources.ApplyResources(Me.dtpDateFrom, "dtpDateFrom")
        Me.dtpDateFrom.Checked = False
        Me.dtpDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateFrom.Name = "dtpDateFrom"
        Me.dtpDateFrom.ShowCheckBox = True
        '
        'dtpDateUntil
        '
        resources.ApplyResources(Me.dtpDateUntil, "dtpDateUntil")
        Me.dtpDateUntil.Checked = False
        Me.dtpDateUntil.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateUntil.Name = "dtpDateUntil"
        Me.dtpDateUntil.ShowCheckBox = True
        Me.dtpDateUntil.Value = New Date(2023, 1, 22, 0, 0, 0, 0)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.dtpDateFrom)
        Me.GroupBox1.Controls.Add(Me.dtpDateUntil)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbLogType)
        Me.GroupBox1.Controls.Add(Me.btLogSearch)
        Me.GroupBox1.Controls.Add(Me.tbLogFileSearchText)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.samlogviewer
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmLogFileViewer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProcessProgressBar)
        Me.Controls.Add(Me.btOpenFolder)
        Me.Controls.Add(Me.lvLogFileContent)
        Me.Controls.Add(Me.tvLogFiles)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btLoadLogFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btSelectLogFilePath)
        Me.Controls.Add(Me.tbLogFilePath)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.lblAuthirSignature)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLogFileViewer"
        Me.cmsLogFileTree.ResumeLayout(False)
        Me.cmsLogContentListVIew.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAuthirSignature As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents btOk As Button
    Friend WithEvents tbLogFilePath As TextBox
    Friend WithEvents btSelectLogFilePath As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents fbLogFileDir As FolderBrowserDialog
    Friend WithEvents btLoadLogFiles As Button
    Friend WithEvents btLogSearch As Button
    Friend WithEvents tbLogFileSearchText As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tvLogFiles As TreeView
    Friend WithEvents lvLogFileContent As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents cmsLogContentListVIew As ContextMenuStrip
    Friend WithEvents tsmiCopy As ToolStripMenuItem
    Friend WithEvents tsmiCopyAll As ToolStripMenuItem
    Friend WithEvents cmsLogFileTree As ContextMenuStrip
    Friend WithEvents tsmiOpenFile As ToolStripMenuItem
    Friend WithEvents tsmiCopyFile As ToolStripMenuItem
    Friend WithEvents btOpenFolder As Button
    Friend WithEvents ProcessProgressBar As ProgressBar
    Friend WithEvents cmbLogType As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tsmiExpandNodes As ToolStripMenuItem
    Friend WithEvents tsmiCollapseNodes As ToolStripMenuItem
    Friend WithEvents dtpDateFrom As DateTimePicker
    Friend WithEvents dtpDateUntil As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox1 As GroupBox
End Class
End Namespace
