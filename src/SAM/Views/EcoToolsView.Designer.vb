Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EcoToolsView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EcoToolsView))
        Me.lblAuthirSignature = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btOk = New System.Windows.Forms.Button()
        Me.cmbPurchaseState = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btSetPurchaseState = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbMultiplicator = New System.Windows.Forms.TextBox()
        Me.btSetMultiplicator = New System.Windows.Forms.Button()
        Me.btSetPurchasePrice = New System.Windows.Forms.Button()
        Me.tbPurchasePrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btSetSellPrice = New System.Windows.Forms.Button()
        Me.tbSellPrice = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btMultiplicateSellPrice = New System.Windows.Forms.Button()
        Me.tbMultiplicateSellPrice = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btMultiplicatePurchasePrice = New System.Windows.Forms.Button()
        Me.tbMultiplicatePurchasePrice = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.rbSelected = New System.Windows.Forms.RadioButton()
        Me.gbSellPrice = New System.Windows.Forms.GroupBox()
        Me.chbBaseIsPurchasePrice = New System.Windows.Forms.CheckBox()
        Me.gbPurchasePrice = New System.Windows.Forms.GroupBox()
        Me.chbBaseIsSellPrice = New System.Windows.Forms.CheckBox()
        Me.gbGeneral = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbMark = New System.Windows.Forms.TextBox()
        Me.btSetMark = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbComment = New System.Windows.Forms.TextBox()
        Me.btSetComment = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbFamePoints = New System.Windows.Forms.TextBox()
        Me.btSetFamePoints = New System.Windows.Forms.Button()
        Me.gbFamePoints = New System.Windows.Forms.GroupBox()
        Me.btMultiplicateFamePoints = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbMultiplicateFamePoints = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.EcoToolsToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbSellPrice.SuspendLayout()
        Me.gbPurchasePrice.SuspendLayout()
        Me.gbGeneral.SuspendLayout()
        Me.gbFamePoints.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAuthirSignature
        '
        resources.ApplyResources(Me.lblAuthirSignature, "lblAuthirSignature")
        Me.lblAuthirSignature.BackColor = System.Drawing.Color.Transparent
        Me.lblAuthirSignature.ForeColor = System.Drawing.Color.White
        Me.lblAuthirSignature.Name = "lblAuthirSignature"
        Me.EcoToolsToolTip.SetToolTip(Me.lblAuthirSignature, resources.GetString("lblAuthirSignature.ToolTip"))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.AutoEllipsis = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.EcoToolsToolTip.SetToolTip(Me.lblTitel, resources.GetString("lblTitel.ToolTip"))
        '
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Name = "btOk"
        Me.EcoToolsToolTip.SetToolTip(Me.btOk, resources.GetString("btOk.ToolTip"))
        Me.btOk.UseVisualStyleBackColor = False
        '
        'cmbPurchaseState
        '
        resources.ApplyResources(Me.cmbPurchaseState, "cmbPurchaseState")
        Me.cmbPurchaseState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchaseState.FormattingEnabled = True
        Me.cmbPurchaseState.Items.AddRange(New Object() {resources.GetString("cmbPurchaseState.Items"), resources.GetString("cmbPurchaseState.Items1"), resources.GetString("cmbPurchaseState.Items2")})
        Me.cmbPurchaseState.Name = "cmbPurchaseState"
        Me.EcoToolsToolTip.SetToolTip(Me.cmbPurchaseState, resources.GetString("cmbPurchaseState.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.EcoToolsToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'btSetPurchaseState
        '
        resources.ApplyResources(Me.btSetPurchaseState, "btSetPurchaseState")
        Me.btSetPurchaseState.BackColor = System.Drawing.Color.White
        Me.btSetPurchaseState.ForeColor = System.Drawing.Color.Black
        Me.btSetPurchaseState.Name = "btSetPurchaseState"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetPurchaseState, resources.GetString("btSetPurchaseState.ToolTip"))
        Me.btSetPurchaseState.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.EcoToolsToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'tbMultiplicator
        '
        resources.ApplyResources(Me.tbMultiplicator, "tbMultiplicator")
        Me.tbMultiplicator.Name = "tbMultiplicator"
        Me.EcoToolsToolTip.SetToolTip(Me.tbMultiplicator, resources.GetString("tbMultiplicator.ToolTip"))
        '
        'btSetMultiplicator
        '
        resources.ApplyResources(Me.btSetMultiplicator, "btSetMultiplicator")
        Me.btSetMultiplicator.BackColor = System.Drawing.Color.White
        Me.btSetMultiplicator.ForeColor = System.Drawing.Color.Black
        Me.btSetMultiplicator.Name = "btSetMultiplicator"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetMultiplicator, resources.GetString("btSetMultiplicator.ToolTip"))
        Me.btSetMultiplicator.UseVisualStyleBackColor = False
        '
        'btSetPurchasePrice
        '
        resources.ApplyResources(Me.btSetPurchasePrice, "btSetPurchasePrice")
        Me.btSetPurchasePrice.BackColor = System.Drawing.Color.White
        Me.btSetPurchasePrice.ForeColor = System.Drawing.Color.Black
        Me.btSetPurchasePrice.Name = "btSetPurchasePrice"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetPurchasePrice, resources.GetString("btSetPurchasePrice.ToolTip"))
        Me.btSetPurchasePrice.UseVisualStyleBackColor = False
        '
        'tbPurchasePrice
        '
        resources.ApplyResources(Me.tbPurchasePrice, "tbPurchasePrice")
        Me.tbPurchasePrice.Name = "tbPurchasePrice"
        Me.EcoToolsToolTip.SetToolTip(Me.tbPurchasePrice, resources.GetString("tbPurchasePrice.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.EcoToolsToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'btSetSellPrice
        '
        resources.ApplyResources(Me.btSetSellPrice, "btSetSellPrice")
        Me.btSetSellPrice.BackColor = System.Drawing.Color.White
        Me.btSetSellPrice.ForeColor = System.Drawing.Color.Black
        Me.btSetSellPrice.Name = "btSetSellPrice"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetSellPrice, resources.GetString("btSetSellPrice.ToolTip"))
        Me.btSetSellPrice.UseVisualStyleBackColor = False
        '
        'tbSellPrice
        '
        resources.ApplyResources(Me.tbSellPrice, "tbSellPrice")
        Me.tbSellPrice.Name = "tbSellPrice"
        Me.EcoToolsToolTip.SetToolTip(Me.tbSellPrice, resources.GetString("tbSellPrice.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.EcoToolsToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'btMultiplicateSellPrice
        '
        resources.ApplyResources(Me.btMultiplicateSellPrice, "btMultiplicateSellPrice")
        Me.btMultiplicateSellPrice.BackColor = System.Drawing.Color.White
        Me.btMultiplicateSellPrice.ForeColor = System.Drawing.Color.Black
        Me.btMultiplicateSellPrice.Name = "btMultiplicateSellPrice"
        Me.EcoToolsToolTip.SetToolTip(Me.btMultiplicateSellPrice, resources.GetString("btMultiplicateSellPrice.ToolTip"))
        Me.btMultiplicateSellPrice.UseVisualStyleBackColor = False
        '
        'tbMultiplicateSellPrice
        '
        resources.ApplyResources(Me.tbMultiplicateSellPrice, "tbMultiplicateSellPrice")
        Me.tbMultiplicateSellPrice.Name = "tbMultiplicateSellPrice"
        Me.EcoToolsToolTip.SetToolTip(Me.tbMultiplicateSellPrice, resources.GetString("tbMultiplicateSellPrice.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.EcoToolsToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'btMultiplicatePurchasePrice
        '
        resources.ApplyResources(Me.btMultiplicatePurchasePrice, "btMultiplicatePurchasePrice")
        Me.btMultiplicatePurchasePrice.BackColor = System.Drawing.Color.White
        Me.btMultiplicatePurchasePrice.ForeColor = System.Drawing.Color.Black
        Me.btMultiplicatePurchasePrice.Name = "btMultiplicatePurchasePrice"
        Me.EcoToolsToolTip.SetToolTip(Me.btMultiplicatePurchasePrice, resources.GetString("btMultiplicatePurchasePrice.ToolTip"))
        Me.btMultiplicatePurchasePrice.UseVisualStyleBackColor = False
        '
        'tbMultiplicatePurchasePrice
        '
        resources.ApplyResources(Me.tbMultiplicatePurchasePrice, "tbMultiplicatePurchasePrice")
        Me.tbMultiplicatePurchasePrice.Name = "tbMultiplicatePurchasePrice"
        Me.EcoToolsToolTip.SetToolTip(Me.tbMultiplicatePurchasePrice, resources.GetString("tbMultiplicatePurchasePrice.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.EcoToolsToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'rbAll
        '
        resources.ApplyResources(Me.rbAll, "rbAll")
        Me.rbAll.Checked = True
        Me.rbAll.ForeColor = System.Drawing.Color.White
        Me.rbAll.Name = "rbAll"
        Me.rbAll.TabStop = True
        Me.EcoToolsToolTip.SetToolTip(Me.rbAll, resources.GetString("rbAll.ToolTip"))
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'rbSelected
        '
        resources.ApplyResources(Me.rbSelected, "rbSelected")
        Me.rbSelected.ForeColor = System.Drawing.Color.White
        Me.rbSelected.Name = "rbSelected"
        Me.EcoToolsToolTip.SetToolTip(Me.rbSelected, resources.GetString("rbSelected.ToolTip"))
        Me.rbSelected.UseVisualStyleBackColor = True
        '
        'gbSellPrice
        '
        resources.ApplyResources(Me.gbSellPrice, "gbSellPrice")
        Me.gbSellPrice.Controls.Add(Me.chbBaseIsPurchasePrice)
        Me.gbSellPrice.Controls.Add(Me.Label3)
        Me.gbSellPrice.Controls.Add(Me.tbSellPrice)
        Me.gbSellPrice.Controls.Add(Me.btSetSellPrice)
        Me.gbSellPrice.Controls.Add(Me.btMultiplicateSellPrice)
        Me.gbSellPrice.Controls.Add(Me.Label5)
        Me.gbSellPrice.Controls.Add(Me.tbMultiplicateSellPrice)
        Me.gbSellPrice.ForeColor = System.Drawing.Color.White
        Me.gbSellPrice.Name = "gbSellPrice"
        Me.gbSellPrice.TabStop = False
        Me.EcoToolsToolTip.SetToolTip(Me.gbSellPrice, resources.GetString("gbSellPrice.ToolTip"))
        '
        'chbBaseIsPurchasePrice
        '
        resources.ApplyResources(Me.chbBaseIsPurchasePrice, "chbBaseIsPurchasePrice")
        Me.chbBaseIsPurchasePrice.Name = "chbBaseIsPurchasePrice"
        Me.EcoToolsToolTip.SetToolTip(Me.chbBaseIsPurchasePrice, resources.GetString("chbBaseIsPurchasePrice.ToolTip"))
        Me.chbBaseIsPurchasePrice.UseVisualStyleBackColor = True
        '
        'gbPurchasePrice
        '
        resources.ApplyResources(Me.gbPurchasePrice, "gbPurchasePrice")
        Me.gbPurchasePrice.Controls.Add(Me.chbBaseIsSellPrice)
        Me.gbPurchasePrice.Controls.Add(Me.Label2)
        Me.gbPurchasePrice.Controls.Add(Me.tbPurchasePrice)
        Me.gbPurchasePrice.Controls.Add(Me.btSetPurchasePrice)
        Me.gbPurchasePrice.Controls.Add(Me.Label6)
        Me.gbPurchasePrice.Controls.Add(Me.btMultiplicatePurchasePrice)
        Me.gbPurchasePrice.Controls.Add(Me.tbMultiplicatePurchasePrice)
        Me.gbPurchasePrice.ForeColor = System.Drawing.Color.White
        Me.gbPurchasePrice.Name = "gbPurchasePrice"
        Me.gbPurchasePrice.TabStop = False
        Me.EcoToolsToolTip.SetToolTip(Me.gbPurchasePrice, resources.GetString("gbPurchasePrice.ToolTip"))
        '
        'chbBaseIsSellPrice
        '
        resources.ApplyResources(Me.chbBaseIsSellPrice, "chbBaseIsSellPrice")
        Me.chbBaseIsSellPrice.Name = "chbBaseIsSellPrice"
        Me.EcoToolsToolTip.SetToolTip(Me.chbBaseIsSellPrice, resources.GetString("chbBaseIsSellPrice.ToolTip"))
        Me.chbBaseIsSellPrice.UseVisualStyleBackColor = True
        '
        'gbGeneral
        '
        resources.ApplyResources(Me.gbGeneral, "gbGeneral")
        Me.gbGeneral.Controls.Add(Me.Label8)
        Me.gbGeneral.Controls.Add(Me.tbMark)
        Me.gbGeneral.Controls.Add(Me.btSetMark)
        Me.gbGeneral.Controls.Add(Me.Label7)
        Me.gbGeneral.Controls.Add(Me.tbComment)
        Me.gbGeneral.Controls.Add(Me.btSetComment)
        Me.gbGeneral.Controls.Add(Me.Label4)
        Me.gbGeneral.Controls.Add(Me.cmbPurchaseState)
        Me.gbGeneral.Controls.Add(Me.btSetPurchaseState)
        Me.gbGeneral.Controls.Add(Me.Label1)
        Me.gbGeneral.Controls.Add(Me.tbMultiplicator)
        Me.gbGeneral.Controls.Add(Me.btSetMultiplicator)
        Me.gbGeneral.ForeColor = System.Drawing.Color.White
        Me.gbGeneral.Name = "gbGeneral"
        Me.gbGeneral.TabStop = False
        Me.EcoToolsToolTip.SetToolTip(Me.gbGeneral, resources.GetString("gbGeneral.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.EcoToolsToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'tbMark
        '
        resources.ApplyResources(Me.tbMark, "tbMark")
        Me.tbMark.Name = "tbMark"
        Me.EcoToolsToolTip.SetToolTip(Me.tbMark, resources.GetString("tbMark.ToolTip"))
        '
        'btSetMark
        '
        resources.ApplyResources(Me.btSetMark, "btSetMark")
        Me.btSetMark.BackColor = System.Drawing.Color.White
        Me.btSetMark.ForeColor = System.Drawing.Color.Black
        Me.btSetMark.Name = "btSetMark"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetMark, resources.GetString("btSetMark.ToolTip"))
        Me.btSetMark.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.EcoToolsToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'tbComment
        '
        resources.ApplyResources(Me.tbComment, "tbComment")
        Me.tbComment.Name = "tbComment"
        Me.EcoToolsToolTip.SetToolTip(Me.tbComment, resources.GetString("tbComment.ToolTip"))
        '
        'btSetComment
        '
        resources.ApplyResources(Me.btSetComment, "btSetComment")
        Me.btSetComment.BackColor = System.Drawing.Color.White
        Me.btSetComment.ForeColor = System.Drawing.Color.Black
        Me.btSetComment.Name = "btSetComment"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetComment, resources.GetString("btSetComment.ToolTip"))
        Me.btSetComment.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.EcoToolsToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'tbFamePoints
        '
        resources.ApplyResources(Me.tbFamePoints, "tbFamePoints")
        Me.tbFamePoints.Name = "tbFamePoints"
        Me.EcoToolsToolTip.SetToolTip(Me.tbFamePoints, resources.GetString("tbFamePoints.ToolTip"))
        '
        'btSetFamePoints
        '
        resources.ApplyResources(Me.btSetFamePoints, "btSetFamePoints")
        Me.btSetFamePoints.BackColor = System.Drawing.Color.White
        Me.btSetFamePoints.ForeColor = System.Drawing.Color.Black
        Me.btSetFamePoints.Name = "btSetFamePoints"
        Me.EcoToolsToolTip.SetToolTip(Me.btSetFamePoints, resources.GetString("btSetFamePoints.ToolTip"))
        Me.btSetFamePoints.UseVisualStyleBackColor = False
        '
        'gbFamePoints
        '
        resources.ApplyResources(Me.gbFamePoints, "gbFamePoints")
        Me.gbFamePoints.Controls.Add(Me.btMultiplicateFamePoints)
        Me.gbFamePoints.Controls.Add(Me.tbFamePoints)
        Me.gbFamePoints.Controls.Add(Me.Label10)
        Me.gbFamePoints.Controls.Add(Me.btSetFamePoints)
        Me.gbFamePoints.Controls.Add(Me.Label9)
        Me.gbFamePoints.Controls.Add(Me.tbMultiplicateFamePoints)
        Me.gbFamePoints.ForeColor = System.Drawing.Color.White
        Me.gbFamePoints.Name = "gbFamePoints"
        Me.gbFamePoints.TabStop = False
        Me.EcoToolsToolTip.SetToolTip(Me.gbFamePoints, resources.GetString("gbFamePoints.ToolTip"))
        '
        'btMultiplicateFamePoints
        '
        resources.ApplyResources(Me.btMultiplicateFamePoints, "btMultiplicateFamePoints")
        Me.btMultiplicateFamePoints.BackColor = System.Drawing.Color.White
        Me.btMultiplicateFamePoints.ForeColor = System.Drawing.Color.Black
        Me.btMultiplicateFamePoints.Name = "btMultiplicateFamePoints"
        Me.EcoToolsToolTip.SetToolTip(Me.btMultiplicateFamePoints, resources.GetString("btMultiplicateFamePoints.ToolTip"))
        Me.btMultiplicateFamePoints.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.EcoToolsToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'tbMultiplicateFamePoints
        '
        resources.ApplyResources(Me.tbMultiplicateFamePoints, "tbMultiplicateFamePoints")
        Me.tbMultiplicateFamePoints.Name = "tbMultiplicateFamePoints"
        Me.EcoToolsToolTip.SetToolTip(Me.tbMultiplicateFamePoints, resources.GetString("tbMultiplicateFamePoints.ToolTip"))
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.SAM_DataBase_96x96
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.EcoToolsToolTip.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'EcoToolsView
        '
        Me.AcceptButton = Me.btOk
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btOk
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gbFamePoints)
        Me.Controls.Add(Me.gbGeneral)
        Me.Controls.Add(Me.gbPurchasePrice)
        Me.Controls.Add(Me.gbSellPrice)
        Me.Controls.Add(Me.rbSelected)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.lblAuthirSignature)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EcoToolsView"
        Me.EcoToolsToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TopMost = True
        Me.gbSellPrice.ResumeLayout(False)
        Me.gbSellPrice.PerformLayout()
        Me.gbPurchasePrice.ResumeLayout(False)
        Me.gbPurchasePrice.PerformLayout()
        Me.gbGeneral.ResumeLayout(False)
        Me.gbGeneral.PerformLayout()
        Me.gbFamePoints.ResumeLayout(False)
        Me.gbFamePoints.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAuthirSignature As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents btOk As Button
    Friend WithEvents cmbPurchaseState As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btSetPurchaseState As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents tbMultiplicator As TextBox
    Friend WithEvents btSetMultiplicator As Button
    Friend WithEvents btSetPurchasePrice As Button
    Friend WithEvents tbPurchasePrice As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btSetSellPrice As Button
    Friend WithEvents tbSellPrice As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btMultiplicateSellPrice As Button
    Friend WithEvents tbMultiplicateSellPrice As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btMultiplicatePurchasePrice As Button
    Friend WithEvents tbMultiplicatePurchasePrice As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents rbSelected As RadioButton
    Friend WithEvents gbSellPrice As GroupBox
    Friend WithEvents chbBaseIsPurchasePrice As CheckBox
    Friend WithEvents gbPurchasePrice As GroupBox
    Friend WithEvents chbBaseIsSellPrice As CheckBox
    Friend WithEvents gbGeneral As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tbMark As TextBox
    Friend WithEvents btSetMark As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents tbComment As TextBox
    Friend WithEvents btSetComment As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents tbFamePoints As TextBox
    Friend WithEvents btSetFamePoints As Button
    Friend WithEvents gbFamePoints As GroupBox
    Friend WithEvents btMultiplicateFamePoints As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents tbMultiplicateFamePoints As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents EcoToolsToolTip As System.Windows.Forms.ToolTip
End Class
End Namespace
