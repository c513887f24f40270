Namespace SAM.Views
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleStatisticView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VehicleStatisticView))
        Me.btOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lsbStatisticText = New System.Windows.Forms.ListBox()
        Me.lblVehicleStatisitic = New System.Windows.Forms.Label()
        Me.pbVehicleStatistic = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbVehicleStatistic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btOk
        '
        resources.ApplyResources(Me.btOk, "btOk")
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.ForeColor = System.Drawing.Color.Black
        Me.btOk.Name = "btOk"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lsbStatisticText)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lsbStatisticText
        '
        resources.ApplyResources(Me.lsbStatisticText, "lsbStatisticText")
        Me.lsbStatisticText.BackColor = System.Drawing.Color.Wheat
        Me.lsbStatisticText.FormattingEnabled = True
        Me.lsbStatisticText.Name = "lsbStatisticText"
        '
        'lblVehicleStatisitic
        '
        resources.ApplyResources(Me.lblVehicleStatisitic, "lblVehicleStatisitic")
        Me.lblVehicleStatisitic.ForeColor = System.Drawing.Color.White
        Me.lblVehicleStatisitic.Name = "lblVehicleStatisitic"
        '
        'pbVehicleStatistic
        '
        resources.ApplyResources(Me.pbVehicleStatistic, "pbVehicleStatistic")
        Me.pbVehicleStatistic.Image = Global.My.Resources.Resources.SAM_Statistic_22x22
        Me.pbVehicleStatistic.Name = "pbVehicleStatistic"
        Me.pbVehicleStatistic.TabStop = False
        '
        'VehicleStatisticView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.pbVehicleStatistic)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblVehicleStatisitic)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimizeBox = False
        Me.Name = "VehicleStatisticView"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pbVehicleStatistic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btOk As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblVehicleStatisitic As Label
    Friend WithEvents lsbStatisticText As ListBox
    Friend WithEvents pbVehicleStatistic As PictureBox
End Class
End Namespace
