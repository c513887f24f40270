' Supplies a ToolStrip renderer that paints each menu item's whole background black, or DodgerBlue
' while the item is selected. Drawing errors are caught and written to the log instead of leaving
' the paint call.
Imports System.Windows.Forms

Namespace SAM.Models
Public Class Renderer
    Public Class ContextMenueRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            Try
                Dim rc As New Rectangle(Point.Empty, e.Item.Size)
                Dim c As Color = Color.Black
                If e.Item.Selected Then
                    c = Color.DodgerBlue
                End If
                Using b As SolidBrush = New SolidBrush(c)
                    e.Graphics.FillRectangle(b, rc)
                End Using

            Catch ex As Exception
                Utils.Log.WriteLog(ex)
            End Try
        End Sub

    End Class

End Class
End Namespace
