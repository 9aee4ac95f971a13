' Stand-in for the third-party validation extender ValidatorControl.Validator. It checks the
' controls given to it when they validate: a required field left empty, a currency text that is
' not a number, a number below its minimum or above its maximum, and a text that does not match
' its regular expression. A value that breaks a rule keeps the focus and the reason is shown.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace Global.ValidatorControl

    Public Enum DataTypeConstants
        vcString
        vcCurrency
    End Enum

    Public Class Validator
        Inherits Component

        Private Class Rule
            Public DataType As DataTypeConstants
            Public MinValue, MaxValue, Expression As String
            Public Required As Boolean
        End Class

        Private ReadOnly rules As New Collections.Generic.Dictionary(Of Control, Rule)
        Private ReadOnly errors As New ErrorProvider()
        ''' <summary>Where the reason is shown; without one it is shown beside the control.</summary>
        Public DisplayControl As Control

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Private Function RuleOf(ByVal ctl As Control) As Rule
            If Not rules.ContainsKey(ctl) Then
                rules(ctl) = New Rule()
                AddHandler ctl.Validating, AddressOf Control_Validating
            End If
            Return rules(ctl)
        End Function

        Public Sub SetDataType(ByVal ctl As Control, ByVal type As DataTypeConstants)
            RuleOf(ctl).DataType = type
        End Sub

        Public Sub SetMinValue(ByVal ctl As Control, ByVal value As String)
            RuleOf(ctl).MinValue = value
        End Sub

        Public Sub SetMaxValue(ByVal ctl As Control, ByVal value As String)
            RuleOf(ctl).MaxValue = value
        End Sub

        Public Sub SetRegularExpression(ByVal ctl As Control, ByVal expression As String)
            RuleOf(ctl).Expression = expression
        End Sub

        Public Sub SetRequired(ByVal ctl As Control, ByVal required As Boolean)
            RuleOf(ctl).Required = required
        End Sub

        Private Function Check(ByVal r As Rule, ByVal text As String) As String
            If Trim(text) = "" Then Return If(r.Required, "A value is required.", "")
            If r.DataType = DataTypeConstants.vcCurrency Then
                Dim n As Decimal
                If Not Decimal.TryParse(text, n) Then Return "The value must be a number."
                If r.MinValue <> "" AndAlso n < CDec(r.MinValue) Then Return "The value must be at least " & r.MinValue & "."
                If r.MaxValue <> "" AndAlso n > CDec(r.MaxValue) Then Return "The value must be at most " & r.MaxValue & "."
            End If
            If r.Expression <> "" AndAlso Not Regex.IsMatch(text, "^(?:" & r.Expression & ")$") Then Return "The value is not in the expected form."
            Return ""
        End Function

        Private Sub Control_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
            Dim ctl As Control = sender
            Dim reason As String = Check(rules(ctl), ctl.Text)
            e.Cancel = (reason <> "")
            If DisplayControl IsNot Nothing Then
                DisplayControl.Text = reason
            Else
                errors.SetError(ctl, reason)
            End If
        End Sub
    End Class

End Namespace
