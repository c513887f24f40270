' Parses one command definition line into a base command, the raw text after the comma, and a list
' of parameter type names. It judges validity with ScumController.IsValidCommand plus the type
' names held in ParameterTyp. A line "base,type" or "base,type1|type2" supplies its types after
' the comma. A line with spaces but no comma has its base taken from its leading words and gets no
' parameters. A single word gets the one type "none". IsValid is recomputed on every read.
Imports SAM.Controller
Imports System.Reflection
Imports System.Windows.Forms
Imports SAM.Models

Namespace SAM.Models
Public Class Command
    Public Property Parameters As New List(Of String)
    Public Property CommandBase As String
        Get
            Return _CommandBase
        End Get
        Private Set(value As String)
            ' The base is lower-cased and given a trailing space, so "Kick" becomes "kick ".
            ' IsValidCommand always receives this padded form, and even an empty assignment
            ' becomes " ".
            _CommandBase = value.ToLower & " "
        End Set
    End Property
    Public Property Command As String
        Get
            Return _Command
        End Get
        Private Set(value As String)
            ' Command keeps the original case of the whole line, also padded with a trailing
            ' space.
            _Command = value & " "
        End Set
    End Property

    Public Property ParameterType As String

    Public ReadOnly Property IsValid As Boolean
        Get
            Return ChechIfCompleteCommandIsValid()
        End Get
    End Property

    Public Sub New(value As String)
        ReadCommandInfos(value)
    End Sub

    Public Sub ReadCommandInfos(Value As String)
        Command = Value
        ' Example: "Teleport,player|location" gives CommandBase "teleport ", ParameterType
        ' "player|location" and Parameters ["player","location"]. Only the text between the first
        ' and second comma is used, and only the first two "|" parts.
        If Value.Contains(",") Then
            CommandBase = Value.Split(Convert.ToChar(","))(0)
            ParameterType = Value.Split(Convert.ToChar(","))(1)
            If ParameterType.Contains("|") Then
                Parameters.Add(ParameterType.Split(Convert.ToChar("|"))(0).Trim)
                Parameters.Add(ParameterType.Split(Convert.ToChar("|"))(1).Trim)
            Else
                Parameters.Add(ParameterType.Trim)
            End If
            Exit Sub
        End If

        If Value.Contains(" ") Then
            ' GetUpperBound is the word count minus one. Two words keep the first word. Three or
            ' four words keep the first two words. Five or more keep the whole line.
            Select Case Value.Split(Convert.ToChar(" ")).GetUpperBound(0)
                Case 1
                    CommandBase = Value.Split(Convert.ToChar(" "))(0)
                Case 2
                    CommandBase = $"{Value.Split(Convert.ToChar(" "))(0)} {Value.Split(Convert.ToChar(" "))(1)}"
                Case 3
                    CommandBase = $"{Value.Split(Convert.ToChar(" "))(0)} {Value.Split(Convert.ToChar(" "))(1)}"
                Case Else
                    CommandBase = Value
            End Select

            ' If the guessed base is not a known command, the first word alone is tried. If that
            ' also fails, the base is emptied, which makes IsValid false.
            If Not ScumController.IsValidCommand(CommandBase) Then
                CommandBase = Value.Split(Convert.ToChar(" "))(0)
                If Not ScumController.IsValidCommand(CommandBase) Then
                    CommandBase = ""
                End If
            End If
        Else
            ' ParameterTyp.None is "none", so a one-word command carries the single parameter
            ' "none", which isValidParamType accepts.
            ParameterType = ParameterTyp.None
            CommandBase = Value
            Parameters.Add(ParameterType)
        End If
    End Sub

    ''' <summary>
    ''' Each parameter must match a ParameterTyp value, and an empty Parameters list passes this
    ''' loop. The non-short-circuit And still calls IsValidCommand when a parameter failed.
    ''' </summary>
    Private Function ChechIfCompleteCommandIsValid() As Boolean
        Dim _IsValid As Boolean = True
        For Each sParameter As String In Me.Parameters
            If Not isValidParamType(sParameter) Then
                _IsValid = False
                Exit For
            End If
        Next

        If ScumController.IsValidCommand(CommandBase) And _IsValid Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function isValidParamType(value As String) As Boolean
        ' GetFields returns the public shared fields of ParameterTyp, and GetValue ignores the
        ' instance for them. Adding another Shared ReadOnly String there makes its value accepted.
        ' Both sides are lower-cased, so "Player" matches "player".
        Dim PT As New Command.ParameterTyp
        For Each _fieldinfo As FieldInfo In PT.GetType.GetFields
            If value.ToLower = _fieldinfo.GetValue(PT).ToString.ToLower Then
                Return True
            End If
        Next
        Return False
    End Function


    Private Function GetCommandFullString() As String
        ' Command holds the whole line, ",types" included, with the trailing space of its setter.
        Return Me.Command.TrimEnd()
    End Function

    Public ReadOnly Property CommandFullString As String
        Get
            Return GetCommandFullString()
        End Get
    End Property

#Region "ParameterTyp"

    ''' <summary>
    ''' Values, not field names, are compared, so the field Loacation matches the text "location".
    ''' </summary>
    Public Structure ParameterTyp
        Public Shared ReadOnly None As String = "none"
        Public Shared ReadOnly Animal As String = "animal"
        Public Shared ReadOnly Zombie As String = "zombie"
        Public Shared ReadOnly Loacation As String = "location"
        Public Shared ReadOnly Number As String = "number"
        Public Shared ReadOnly Player As String = "player"
        Public Shared ReadOnly Bool As String = "boolean"
    End Structure
#End Region

    Private _Command As String
    Private _CommandBase As String
End Class
End Namespace
