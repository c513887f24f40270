' Holds the economy fields of one item as strings, filled from a TreeNode whose children each
' carry one key and value as text. The keys come from ScumController.EcoVariables, and
' GetValueFromNode turns a matching child's text into the bare value.
Imports SAM.Controller
Imports System.Windows.Forms
Namespace SAM.Models
Public Class ScumItem
    Public Property ItemName As String
    Public Property Price As String
    Public Property SellPrice As String
    Public Property Purchasable As String
    Public Property Multiplicator As String
    Public Property FamePoints As String

    Public Sub New()
    End Sub
    Public Sub New(node As TreeNode)
        SetParamsFromTreeNode(node)
    End Sub

    Public Sub SetParamsFromTreeNode(node As TreeNode)
        ' Nodes with fewer than six children are ignored and leave every property unset. Each
        ' child is tested against all six keys, so one child can set several properties, and a
        ' later match overwrites an earlier one.
        If node.Nodes.Count >= 6 Then
            For Each n As TreeNode In node.Nodes
                If n.Text.Contains(ScumController.EcoVariables.ItemName) Then
                    ItemName = GetValueFromNode(n, ScumController.EcoVariables.ItemName)
                End If
                If n.Text.Contains(ScumController.EcoVariables.Price) Then
                    Price = GetValueFromNode(n, ScumController.EcoVariables.Price)
                End If
                If n.Text.Contains(ScumController.EcoVariables.SellPrice) Then
                    SellPrice = GetValueFromNode(n, ScumController.EcoVariables.SellPrice)
                End If
                If n.Text.Contains(ScumController.EcoVariables.Multiplicator) Then
                    Multiplicator = GetValueFromNode(n, ScumController.EcoVariables.Multiplicator)
                End If
                If n.Text.Contains(ScumController.EcoVariables.CanPurchased) Then
                    Purchasable = GetValueFromNode(n, ScumController.EcoVariables.CanPurchased)
                End If
                If n.Text.Contains(ScumController.EcoVariables.RequiredFamePoints) Then
                    FamePoints = GetValueFromNode(n, ScumController.EcoVariables.RequiredFamePoints)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the key, every colon and every double quote, then trims. For a key K, the text "K":
    ''' "120" becomes 120; colons or key text inside the value are removed as well.
    ''' </summary>
    Private Function GetValueFromNode(node As TreeNode, paramName As String) As String
        Return node.Text.Replace(paramName, "").Replace(":", "").Replace("""", "").Trim
    End Function

End Class
End Namespace
