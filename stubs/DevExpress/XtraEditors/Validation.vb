' Stand-in for DevExpress XtraEditors.DXErrorProvider: a validation provider that checks the rules
' set on editors and shows each failing rule's ErrorText. Own code, written from the callers in src/.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors.DXErrorProvider

    Public Enum ConditionOperator
        None = 0
        Equals = 1
        NotEquals = 2
        Between = 3
        NotBetween = 4
        Less = 5
        Greater = 6
        GreaterOrEqual = 7
        LessOrEqual = 8
        BeginsWith = 9
        EndsWith = 10
        Contains = 11
        NotContains = 12
        [Like] = 13
        NotLike = 14
        IsBlank = 15
        IsNotBlank = 16
        AnyOf = 17
        NotAnyOf = 18
    End Enum

    Public Enum ErrorType
        [Default] = 0
        Information = 1
        Warning = 2
        Critical = 3
        User1 = 4
    End Enum

    Partial Public MustInherit Class ValidationRule
        Public Property ErrorText As String = ""
        Public Property ErrorType As ErrorType
        Public MustOverride Function Validate(control As Control, value As Object) As Boolean
    End Class

    Partial Public Class ConditionValidationRule
        Inherits ValidationRule
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
        Public Property Value2 As Object
        Public Property CaseSensitive As Boolean
        Public ReadOnly Property Values As New List(Of Object)

        Public Sub New()
        End Sub

        Public Sub New(op As ConditionOperator, value1 As Object)
            ConditionOperator = op : Me.Value1 = value1
        End Sub

        Private Shared Function Blank(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v) OrElse v.ToString().Trim() = ""
        End Function

        ''' <summary>-1, 0 or 1: numbers and dates compare by value, the rest by text.</summary>
        Private Function Compare(a As Object, b As Object) As Integer
            Dim x As Decimal, y As Decimal, d1 As Date, d2 As Date
            If Decimal.TryParse(Convert.ToString(a), x) AndAlso Decimal.TryParse(Convert.ToString(b), y) Then Return x.CompareTo(y)
            If TypeOf a Is Date AndAlso Date.TryParse(Convert.ToString(b), d2) Then Return CDate(a).CompareTo(d2)
            If Date.TryParse(Convert.ToString(a), d1) AndAlso TypeOf b Is Date Then Return d1.CompareTo(CDate(b))
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), Not CaseSensitive)
        End Function

        Private Function Text(v As Object) As String
            Dim s = Convert.ToString(v)
            Return If(CaseSensitive, s, s.ToUpperInvariant())
        End Function

        ''' <summary>Whether the value is one of Values (an empty Values list constrains nothing).</summary>
        Private Function InList(value As Object, dflt As Boolean) As Boolean
            If Values.Count = 0 Then Return dflt
            Return Values.Any(Function(o) Repository.RepositoryItem.SameValue(o, value))
        End Function

        Public Overrides Function Validate(control As Control, value As Object) As Boolean
            Select Case ConditionOperator
                Case ConditionOperator.None : Return True
                Case ConditionOperator.IsBlank : Return Blank(value)
                Case ConditionOperator.IsNotBlank : Return Not Blank(value)
                Case ConditionOperator.AnyOf : Return InList(value, True)
                Case ConditionOperator.NotAnyOf : Return Values.Count = 0 OrElse Not InList(value, False)
                Case ConditionOperator.Equals : Return Compare(value, Value1) = 0
                Case ConditionOperator.NotEquals : Return Compare(value, Value1) <> 0
                Case ConditionOperator.Less : Return Compare(value, Value1) < 0
                Case ConditionOperator.Greater : Return Compare(value, Value1) > 0
                Case ConditionOperator.LessOrEqual : Return Compare(value, Value1) <= 0
                Case ConditionOperator.GreaterOrEqual : Return Compare(value, Value1) >= 0
                Case ConditionOperator.Between : Return Compare(value, Value1) >= 0 AndAlso Compare(value, Value2) <= 0
                Case ConditionOperator.NotBetween : Return Compare(value, Value1) < 0 OrElse Compare(value, Value2) > 0
                Case ConditionOperator.BeginsWith : Return Text(value).StartsWith(Text(Value1))
                Case ConditionOperator.EndsWith : Return Text(value).EndsWith(Text(Value1))
                Case ConditionOperator.Contains : Return Text(value).Contains(Text(Value1))
                Case ConditionOperator.NotContains : Return Not Text(value).Contains(Text(Value1))
                Case ConditionOperator.Like : Return Text(value) Like Text(Value1)
                Case ConditionOperator.NotLike : Return Not Text(value) Like Text(Value1)
            End Select
            Return True
        End Function
    End Class

    ''' <summary>Keeps a rule per control; Validate checks them all and marks the failing ones.</summary>
    Partial Public Class DXValidationProvider
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly mRules As New Dictionary(Of Control, ValidationRule)
        ''' <summary>
        ''' Error marks appear through a standard WinForms ErrorProvider that never blinks.
        ''' DevExpress instead shows them through the editors' own error icon and ErrorText.
        ''' </summary>
        Private ReadOnly mErrors As New ErrorProvider With {.BlinkStyle = ErrorBlinkStyle.NeverBlink}
        Public Event ValidationFailed As EventHandler
        Public Event ValidationSucceeded As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetValidationRule(control As Control, rule As ValidationRule)
            If rule Is Nothing Then mRules.Remove(control) : mErrors.SetError(control, "") Else mRules(control) = rule
        End Sub

        Public Function GetValidationRule(control As Control) As ValidationRule
            Dim r As ValidationRule = Nothing
            mRules.TryGetValue(control, r)
            Return r
        End Function

        ''' <summary>The value a rule checks: an editor's EditValue (a text editor's text), else the Text.</summary>
        Private Shared Function ValueOf(c As Control) As Object
            ' Only ComboBoxEdit, CheckEdit, DateEdit, RadioGroup and PictureEdit pass their
            ' EditValue to the rule. Any other editor, such as a TextEdit or SpinEdit, passes its
            ' Text string, whereas DevExpress gives the rule the editor's EditValue. Compare still
            ' treats a numeric text as a number.
            If TypeOf c Is ComboBoxEdit OrElse TypeOf c Is CheckEdit OrElse TypeOf c Is DateEdit OrElse TypeOf c Is RadioGroup OrElse TypeOf c Is PictureEdit Then Return DirectCast(c, BaseEdit).EditValue
            Return c.Text
        End Function

        ''' <summary>Checks one control; shows or clears its error mark.</summary>
        Public Function Validate(control As Control) As Boolean
            Dim r = GetValidationRule(control)
            If r Is Nothing Then Return True
            Dim ok = r.Validate(control, ValueOf(control))
            mErrors.SetError(control, If(ok, "", If(r.ErrorText = "", "Invalid value", r.ErrorText)))
            If ok Then RaiseEvent ValidationSucceeded(control, EventArgs.Empty) Else RaiseEvent ValidationFailed(control, EventArgs.Empty)
            Return ok
        End Function

        ''' <summary>Checks every control that has a rule; False when any fails.</summary>
        Public Function Validate() As Boolean
            Return GetInvalidControls(True).Count = 0
        End Function

        Public Function GetInvalidControls() As IList(Of Control)
            Return GetInvalidControls(False)
        End Function

        Private Function GetInvalidControls(mark As Boolean) As IList(Of Control)
            Dim bad As New List(Of Control)
            For Each c In mRules.Keys.ToList()
                If c.IsDisposed Then Continue For
                If Not Validate(c) Then bad.Add(c)
            Next
            If mark AndAlso bad.Count > 0 AndAlso bad(0).CanFocus Then bad(0).Focus()
            Return bad
        End Function

        Public Sub RemoveControlError(control As Control)
            mErrors.SetError(control, "")
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, and no editor event is hooked, so rules are
        ''' checked only when Validate or GetInvalidControls is called. DevExpress can also validate
        ''' automatically as focus leaves an editor, depending on its ValidationMode.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then mErrors.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
