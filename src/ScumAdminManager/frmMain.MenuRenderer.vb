' Supplies frmMain with fields for several menu items, a player combo box, a label and a teleport
' button, plus a nested renderer for menu item backgrounds; assigning it to a menu strip makes
' WinForms call it whenever an item's background is drawn.
Imports Newtonsoft.Json

Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiCopyFlagInfo As ToolStripMenuItem
    Friend WithEvents tsmiVehicleCopy As ToolStripMenuItem
    Friend WithEvents tsmiSetBankAmount As ToolStripMenuItem
    Friend WithEvents tsmiSetGoldAmount As ToolStripMenuItem
    Friend WithEvents Label24 As Label
    Friend WithEvents cmbPlayer As System.Windows.Forms.ComboBox
    Friend WithEvents tsmiChangeBankBalance As ToolStripMenuItem
    Friend WithEvents tsmiChangeGoldInventory As ToolStripMenuItem
    Friend WithEvents btTeleportToFlag As Button
    Friend WithEvents tsmiSearchVehicle As ToolStripMenuItem
    Friend WithEvents tsmiResetSearchVehicle As ToolStripMenuItem
    Friend WithEvents tsmiLogFileViewer As System.Windows.Forms.ToolStripMenuItem

    Class MyRenderer
        Inherits ToolStripProfessionalRenderer
        ''' <summary>
        ''' The base method is never called, so this fully replaces the default background: the
        ''' selected item is DodgerBlue and every other item black, and any painting exception is
        ''' swallowed.
        ''' </summary>
        Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
            Try
                ' Item graphics use item-local coordinates, so the rectangle starts at the origin
                ' and spans the whole item.
                Dim rc As Rectangle = New Rectangle(Point.Empty, e.Item.Size)
                Dim c As Color = IIf(e.Item.Selected, Color.DodgerBlue, Color.Black)
                Using b As New SolidBrush(c)
                    e.Graphics.FillRectangle(b, rc)
                End Using
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Class
End Namespace
