' Stand-in for DevExpress (XtraForm): a queued call of an EventHandler with one argument runs as
' handler(argument, EventArgs.Empty), as it does on Windows Forms; Mono's own marshaling drops it.
Namespace DevExpress.XtraEditors

    Partial Public Class XtraForm
        Public Shadows Function BeginInvoke(ByVal method As [Delegate], ByVal ParamArray args As Object()) As IAsyncResult
            If TypeOf method Is EventHandler AndAlso args IsNot Nothing AndAlso args.Length = 1 Then
                Dim h = DirectCast(method, EventHandler), a = args(0)
                Return MyBase.BeginInvoke(New MethodInvoker(Sub() h(a, EventArgs.Empty)))
            End If
            Return MyBase.BeginInvoke(method, args)
        End Function
    End Class

End Namespace
