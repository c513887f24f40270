' Turns the search fields of an EconomyManagerView into a row filter expression built from Like
' patterns over fixed column names. GetFilterString stores the form and the chosen joiner in
' fields, then reads the value properties. Those properties pull text straight from the form's
' controls, shape it, mostly through BuildFilterString, and cache it in backing fields. The form
' must be set by GetFilterString before any value property is read, because they all dereference
' it.
Namespace SAM.Models
Public Class DataBaseFilter
    Private Const _ItemName = "ItemName"
    Private Const _MainTag = "MainTagID"
    Private Const _SubTag = "SubTagsAsText"
    Private Const _CanPurchased = "CanPurchased"
    Private Const _Comments = "Comments"
    Private Const _Trader = "TraderID"
    Private Const _Mark = "Mark"

    Private _ItemNameValue As String
    Private _SubTagValue As String
    Private _CanPurchasedValue As String
    Private _CommentsValue As String
    Private _MarkValue As String
    Private CurrentUserForm As Views.EconomyManagerView
    Private _SearchLogic As String

    ''' <summary>
    ''' The trader and main tag clauses appear only when their combo text is non-empty, while the
    ''' five text clauses are always present, and an empty field becomes Like '*'. Example with And
    ''' logic, item name "axe" and everything else empty: ItemName Like '*axe*' And SubTagsAsText
    ''' Like  '*' And CanPurchased Like '*' And Comments Like  '*' And Mark Like  '*'.
    ''' </summary>
    Public Function GetFilterString(AndLogic As Boolean, UserForm As Views.EconomyManagerView) As String
        If AndLogic Then
            _SearchLogic = " And "
        Else
            _SearchLogic = " Or "
        End If
        Me.CurrentUserForm = UserForm
        Dim TraderInfoString As String = ""
        If Not Me.CurrentUserForm.cmbTrader.Text = "" Then
            TraderInfoString = String.Format("{0}={1}{2}", Trader, TraderValue, _SearchLogic)
        End If
        Dim MainTagInfoString As String = ""
        If Not Me.CurrentUserForm.cmbMainTag.Text = "" Then
            MainTagInfoString = String.Format("{0}={1}{2}", MainTag, MainTagValue, _SearchLogic)
        End If

        ' CanPurchasedValue carries no operator of its own, so the Like for that column is written
        ' into the format string. The other text values already begin with Like or Not Like.
        Return String.Format("{0}{1}{2}{3}{4}{5}{6}{7} Like {8}{9}{10}{11}{12}{13}{14}{15}",
                             ItemName,
                             ItemNameValue,
                             _SearchLogic,
                             MainTagInfoString,
                             SubTag,
                             SubTagValue,
                             _SearchLogic,
                             CanPurchased,
                             CanPurchasedValue,
                             _SearchLogic,
                             Comments,
                             CommentsValue,
                             _SearchLogic,
                             TraderInfoString,
                             Mark,
                             MarkValue)
    End Function
    ''' <summary>
    ''' Wraps the text in '*...*' and doubles single quotes so they stay inside the literal. Any
    ''' &lt;&gt; in the text is removed and flips the test, so "&lt;&gt;axe" gives " Not Like
    ''' '*axe*'". Empty input gives " Like  '*'".
    ''' </summary>
    Private Function BuildFilterString(value As String) As String
        If value = "" Then
            value = " '*'"
        Else
            value = String.Format("'*{0}*'", value.Replace("'", "''"))
        End If
        If value.Contains("<>") Then
            value = " Not Like " & value.Replace("<>", "")
        Else
            value = " Like " & value
        End If
        Return value
    End Function
#Region "Values"
    Private ReadOnly Property ItemNameValue As String
        Get
            ' Asterisks typed by the user are stripped, so they cannot add wildcards of their own.
            _ItemNameValue = Me.BuildFilterString(CurrentUserForm.tbItemName.Text.Replace("*", ""))
            Return _ItemNameValue
        End Get
    End Property
    Private ReadOnly Property MainTagValue As Integer
        Get
            If Not CurrentUserForm.cmbMainTag.Text = "" Then
                Return Convert.ToInt32(CurrentUserForm.cmbMainTag.SelectedValue.ToString)
            Else
                Return 0
            End If
        End Get
    End Property
    Private ReadOnly Property SubTagValue As String
        Get
            ' Unlike the other text fields, asterisks here become commas instead of being removed.
            _SubTagValue = Me.BuildFilterString(CurrentUserForm.tbSubTag.Text.Replace("*", ","))
            Return _SubTagValue
        End Get

    End Property
    Private ReadOnly Property CanPurchasedValue As String
        Get
            ' Built here rather than through BuildFilterString: asterisks are removed and the text
            ' is wrapped in '*...*' without quote doubling or <> handling.
            _CanPurchasedValue = CurrentUserForm.cmbCanPurchased.Text.Replace("*", "")
            If _CanPurchasedValue = "" Then
                _CanPurchasedValue = "'*'"
            Else
                _CanPurchasedValue = String.Format("'*{0}*'", _CanPurchasedValue)
            End If
            Return _CanPurchasedValue
        End Get
    End Property
    Private ReadOnly Property CommentsValue As String
        Get
            _CommentsValue = Me.BuildFilterString(CurrentUserForm.tbComments.Text.Replace("*", ""))
            Return _CommentsValue
        End Get
    End Property
    Private ReadOnly Property MarkValue As String
        Get
            _MarkValue = Me.BuildFilterString(CurrentUserForm.tbMark.Text.Replace("*", ""))
            Return _MarkValue
        End Get
    End Property
    ''' <summary>
    ''' Converts SelectedValue to an integer. GetFilterString reads it only after checking that the
    ''' trader combo has text.
    ''' </summary>
    Private ReadOnly Property TraderValue As Integer
        Get
            Return Convert.ToInt32(CurrentUserForm.cmbTrader.SelectedValue.ToString)
        End Get
    End Property
#End Region
#Region "Columns"
    Private ReadOnly Property ItemName As String
        Get
            Return Me._ItemName
        End Get
    End Property
    Private ReadOnly Property MainTag As String
        Get
            Return Me._MainTag
        End Get
    End Property
    Private ReadOnly Property SubTag As String
        Get
            Return Me._SubTag
        End Get
    End Property
    Private ReadOnly Property CanPurchased As String
        Get
            Return Me._CanPurchased
        End Get
    End Property
    Private ReadOnly Property Comments As String
        Get
            Return Me._Comments
        End Get
    End Property
    Private ReadOnly Property Mark As String
        Get
            Return Me._Mark
        End Get
    End Property
    Private ReadOnly Property Trader As String
        Get
            Return Me._Trader
        End Get
    End Property
#End Region
End Class
End Namespace
