Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EconomyUpdateView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EconomyUpdateView))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btOk = New System.Windows.Forms.Button()
        Me.cbItemName = New System.Windows.Forms.CheckBox()
        Me.cbPrice = New System.Windows.Forms.CheckBox()
        Me.cbSellPrice = New System.Windows.Forms.CheckBox()
        Me.cbMainTag = New System.Windows.Forms.CheckBox()
        Me.cbRequiredFamePoints = New System.Windows.Forms.CheckBox()
        Me.cbMultiplicator = New System.Windows.Forms.CheckBox()
        Me.cbCanBePurchased = New System.Windows.Forms.CheckBox()
        Me.cbSubTag = New System.Windows.Forms.CheckBox()
        Me.cbComments = New System.Windows.Forms.CheckBox()
        Me.cbMark = New System.Windows.Forms.CheckBox()
        Me.cbSpawnCode = New System.Windows.Forms.CheckBox()
        Me.gbUpdateSelection = New System.Windows.Forms.GroupBox()
        Me.cbTrader = New System.Windows.Forms.CheckBox()
        Me.pbUpdateDBLogo = New System.Windows.Forms.PictureBox()
        Me.btAbort = New System.Windows.Forms.Button()
        Me.ToolTipUpdateSelection = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbUpdateSelection.SuspendLayout()
        CType(Me.pbUpdateDBLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.AutoEllipsis = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.ToolTipUpdateSelection.SetToolTip(Me.lblTitel, resources.GetString("lblTitel.ToolTip"))
        '
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Name = "btOk"
        Me.ToolTipUpdateSelection.SetToolTip(Me.btOk, resources.GetString("btOk.ToolTip"))
        Me.btOk.UseVisualStyleBackColor = False
        '
        'cbItemName
        '
        resources.ApplyResources(Me.cbItemName, "cbItemName")
        Me.cbItemName.Checked = True
        Me.cbItemName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbItemName.ForeColor = System.Drawing.Color.White
        Me.cbItemName.Name = "cbItemName"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbItemName, resources.GetString("cbItemName.ToolTip"))
        Me.cbItemName.UseVisualStyleBackColor = True
        '
        'cbPrice
        '
        resources.ApplyResources(Me.cbPrice, "cbPrice")
        Me.cbPrice.ForeColor = System.Drawing.Color.White
        Me.cbPrice.Name = "cbPrice"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbPrice, resources.GetString("cbPrice.ToolTip"))
        Me.cbPrice.UseVisualStyleBackColor = True
        '
        'cbSellPrice
        '
        resources.ApplyResources(Me.cbSellPrice, "cbSellPrice")
        Me.cbSellPrice.ForeColor = System.Drawing.Color.White
        Me.cbSellPrice.Name = "cbSellPrice"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbSellPrice, resources.GetString("cbSellPrice.ToolTip"))
        Me.cbSellPrice.UseVisualStyleBackColor = True
        '
        'cbMainTag
        '
        resources.ApplyResources(Me.cbMainTag, "cbMainTag")
        Me.cbMainTag.ForeColor = System.Drawing.Color.White
        Me.cbMainTag.Name = "cbMainTag"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbMainTag, resources.GetString("cbMainTag.ToolTip"))
        Me.cbMainTag.UseVisualStyleBackColor = True
        '
        'cbRequiredFamePoints
        '
        resources.ApplyResources(Me.cbRequiredFamePoints, "cbRequiredFamePoints")
        Me.cbRequiredFamePoints.ForeColor = System.Drawing.Color.White
        Me.cbRequiredFamePoints.Name = "cbRequiredFamePoints"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbRequiredFamePoints, resources.GetString("cbRequiredFamePoints.ToolTip"))
        Me.cbRequiredFamePoints.UseVisualStyleBackColor = True
        '
        'cbMultiplicator
        '
        resources.ApplyResources(Me.cbMultiplicator, "cbMultiplicator")
        Me.cbMultiplicator.ForeColor = System.Drawing.Color.White
        Me.cbMultiplicator.Name = "cbMultiplicator"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbMultiplicator, resources.GetString("cbMultiplicator.ToolTip"))
        Me.cbMultiplicator.UseVisualStyleBackColor = True
        '
        'cbCanBePurchased
        '
        resources.ApplyResources(Me.cbCanBePurchased, "cbCanBePurchased")
        Me.cbCanBePurchased.ForeColor = System.Drawing.Color.White
        Me.cbCanBePurchased.Name = "cbCanBePurchased"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbCanBePurchased, resources.GetString("cbCanBePurchased.ToolTip"))
        Me.cbCanBePurchased.UseVisualStyleBackColor = True
        '
        'cbSubTag
        '
        resources.ApplyResources(Me.cbSubTag, "cbSubTag")
        Me.cbSubTag.ForeColor = System.Drawing.Color.White
        Me.cbSubTag.Name = "cbSubTag"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbSubTag, resources.GetString("cbSubTag.ToolTip"))
        Me.cbSubTag.UseVisualStyleBackColor = True
        '
        'cbComments
        '
        resources.ApplyResources(Me.cbComments, "cbComments")
        Me.cbComments.ForeColor = System.Drawing.Color.White
        Me.cbComments.Name = "cbComments"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbComments, resources.GetString("cbComments.ToolTip"))
        Me.cbComments.UseVisualStyleBackColor = True
        '
        'cbMark
        '
        resources.ApplyResources(Me.cbMark, "cbMark")
        Me.cbMark.ForeColor = System.Drawing.Color.White
        Me.cbMark.Name = "cbMark"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbMark, resources.GetString("cbMark.ToolTip"))
        Me.cbMark.UseVisualStyleBackColor = True
        '
        'cbSpawnCode
        '
        resources.ApplyResources(Me.cbSpawnCode, "cbSpawnCode")
        Me.cbSpawnCode.ForeColor = System.Drawing.Color.White
        Me.cbSpawnCode.Name = "cbSpawnCode"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbSpawnCode, resources.GetString("cbSpawnCode.ToolTip"))
        Me.cbSpawnCode.UseVisualStyleBackColor = True
        '
        'gbUpdateSelection
        '
        resources.ApplyResources(Me.gbUpdateSelection, "gbUpdateSelection")
        Me.gbUpdateSelection.Controls.Add(Me.cbTrader)
        Me.gbUpdateSelection.Controls.Add(Me.cbItemName)
        Me.gbUpdateSelection.Controls.Add(Me.cbMark)
        Me.gbUpdateSelection.Controls.Add(Me.cbSpawnCode)
        Me.gbUpdateSelection.Controls.Add(Me.cbComments)
        Me.gbUpdateSelection.Controls.Add(Me.cbPrice)
        Me.gbUpdateSelection.Controls.Add(Me.cbSellPrice)
        Me.gbUpdateSelection.Controls.Add(Me.cbMultiplicator)
        Me.gbUpdateSelection.Controls.Add(Me.cbCanBePurchased)
        Me.gbUpdateSelection.Controls.Add(Me.cbSubTag)
        Me.gbUpdateSelection.Controls.Add(Me.cbRequiredFamePoints)
        Me.gbUpdateSelection.Controls.Add(Me.cbMainTag)
        Me.gbUpdateSelection.ForeColor = System.Drawing.Color.White
        Me.gbUpdateSelection.Name = "gbUpdateSelection"
        Me.gbUpdateSelection.TabStop = False
        Me.ToolTipUpdateSelection.SetToolTip(Me.gbUpdateSelection, resources.GetString("gbUpdateSelection.ToolTip"))
        '
        'cbTrader
        '
        resources.ApplyResources(Me.cbTrader, "cbTrader")
        Me.cbTrader.ForeColor = System.Drawing.Color.White
        Me.cbTrader.Name = "cbTrader"
        Me.ToolTipUpdateSelection.SetToolTip(Me.cbTrader, resources.GetString("cbTrader.ToolTip"))
        Me.cbTrader.UseVisualStyleBackColor = True
        '
        'pbUpdateDBLogo
        '
        resources.ApplyResources(Me.pbUpdateDBLogo, "pbUpdateDBLogo")
        Me.pbUpdateDBLogo.Image = My.Resources.Resources.SAM_UpdateUserList_22x22
        Me.pbUpdateDBLogo.Name = "pbUpdateDBLogo"
        Me.pbUpdateDBLogo.TabStop = False
        Me.ToolTipUpdateSelection.SetToolTip(Me.pbUpdateDBLogo, resources.GetString("pbUpdateDBLogo.ToolTip"))
        '
        'btAbort
        '
        resources.ApplyResources(Me.btAbort, "btAbort")
        Me.btAbort.BackColor = System.Drawing.Color.White
        Me.btAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btAbort.ForeColor = System.Drawing.Color.Black
        Me.btAbort.Name = "btAbort"
        Me.ToolTipUpdateSelection.SetToolTip(Me.btAbort, resources.GetString("btAbort.ToolTip"))
        Me.btAbort.UseVisualStyleBackColor = False
        '
        'EconomyUpdateView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.btAbort)
        Me.Controls.Add(Me.pbUpdateDBLogo)
        Me.Controls.Add(Me.gbUpdateSelection)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.lblTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "EconomyUpdateView"
        Me.ToolTipUpdateSelection.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.gbUpdateSelection.ResumeLayout(False)
        Me.gbUpdateSelection.PerformLayout()
        CType(Me.pbUpdateDBLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents btOk As Button
    Friend WithEvents cbItemName As CheckBox
    Friend WithEvents cbPrice As CheckBox
    Friend WithEvents cbSellPrice As CheckBox
    Friend WithEvents cbMainTag As CheckBox
    Friend WithEvents cbRequiredFamePoints As CheckBox
    Friend WithEvents cbMultiplicator As CheckBox
    Friend WithEvents cbCanBePurchased As CheckBox
    Friend WithEvents cbSubTag As CheckBox
    Friend WithEvents cbComments As CheckBox
    Friend WithEvents cbMark As CheckBox
    Friend WithEvents cbSpawnCode As CheckBox
    Friend WithEvents gbUpdateSelection As GroupBox
    Friend WithEvents pbUpdateDBLogo As PictureBox
    Friend WithEvents btAbort As Button
    Friend WithEvents cbTrader As CheckBox
    Friend WithEvents ToolTipUpdateSelection As ToolTip
End Class
End Namespace
