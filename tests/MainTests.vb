Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>The sweep: every ribbon item of Main that has an ItemClick handler opens its screen.</summary>
<Collection("db")>
Public Class MainTests
    ''' <summary>
    ''' Exceptions reach the test in two ways: PerformClick throws them, or the form's thread
    ''' reports them through Application.ThreadException. Both kinds are collected for each item,
    ''' along with any error message boxes and failed OnDialog actions.
    ''' </summary>
    <Fact>
    Public Sub EveryRibbonItemOpensItsScreen()
        Harness.Start()
        ' Shown, through its start and Login, as the program opens it: MDI children load only in a
        ' parent that has a window.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        ' Main is shown, not run with ShowDialog. Its start opens Login modally, and the ticker
        ' answers that with the handler registered above.
        Dim m As New Main
        m.Show()
        ' ItemClickEvent is a private field of BarItem. An item counts only if this field holds a
        ' value on it, which keeps the items that have an ItemClick handler attached.
        Dim clickEvent = GetType(DevExpress.XtraBars.BarItem).GetField("ItemClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' All of Main's instance fields, public or not, whose type is a BarItem. A leading
        ' underscore is trimmed from each field name, so the names in the failure report match the
        ' control names.
        Dim items = (From f In GetType(Main).GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
                     Where GetType(DevExpress.XtraBars.BarItem).IsAssignableFrom(f.FieldType)
                     Let it = CType(f.GetValue(m), DevExpress.XtraBars.BarItem)
                     Where it IsNot Nothing AndAlso clickEvent.GetValue(it) IsNot Nothing
                     Select Name = f.Name.TrimStart("_"c), it).ToList()
        Dim thrown As New List(Of Exception)
        Dim onThread As ThreadExceptionEventHandler = Sub(s, e) thrown.Add(e.Exception)
        AddHandler Application.ThreadException, onThread
        Dim failures As New List(Of String)
        Try
            For Each x In items
                ' Logout opens Login: sign in again as ADMIN. Reset Database would ask Yes/No: No.
                If x.Name = "btnLogout" Then Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
                ' Set again before every item, because an OnDialog action or the test may have
                ' changed it. Any Yes/No box the click raises is answered No, so confirmations
                ' such as Reset Database do not go through.
                Harness.Answer = DialogResult.No
                ' Forms open before the click. Afterwards, only forms that are new and are not
                ' Main get closed.
                Dim before = Application.OpenForms.Cast(Of Form).ToList()
                ' Only messages added after this index are checked for this item.
                Dim seen = Harness.Messages.Count
                thrown.Clear()
                Try
                    x.it.PerformClick()
                    ' Ten rounds of DoEvents with 20 ms sleeps, about 200 ms, let the screen load
                    ' and raise its errors before it is closed.
                    For i = 1 To 10
                        Application.DoEvents()
                        Thread.Sleep(20)
                    Next
                Catch ex As Exception
                    thrown.Add(ex)
                End Try
                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot m AndAlso Not before.Contains(o)).ToList()
                    Try
                        f.Close()
                    Catch ex As Exception
                        thrown.Add(ex)
                    End Try
                Next
                Application.DoEvents()
                ' Matching is case-insensitive on any of these words. For example, "Conversion
                ' from string ..." fails the item, while a message such as "Saved" does not.
                Dim errors = Harness.Messages.Skip(seen).Where(Function(t) Regex.IsMatch(t, "(?i)error|exception|invalid|incorrect|syntax|ambiguous|no such|not set|not supported|does not exist|could not|cannot|failed|conversion")).ToList()
                errors.AddRange(thrown.Select(Function(ex) ex.GetType().Name & ": " & ex.Message))
                errors.AddRange(Harness.DialogErrors.Select(Function(ex) ex.Message))
                ' Cleared so that a later item's report does not repeat this item's dialog errors.
                Harness.DialogErrors.Clear()
                If errors.Count > 0 Then failures.Add(x.Name & ": " & String.Join(" | ", errors))
            Next
        Finally
            RemoveHandler Application.ThreadException, onThread
            ' Disposed in Finally, so a sweep that throws does not leave Main open for the next
            ' test in the db collection.
            m.Dispose()
        End Try
        ' Requiring more than 90 items guards against the reflection query finding too few items,
        ' which would let the failure check pass on an almost empty sweep.
        Assert.True(items.Count > 90, "ribbon items found: " & items.Count)
        Assert.True(failures.Count = 0, failures.Count & " items failed:" & vbLf & String.Join(vbLf, failures))
    End Sub
End Class
