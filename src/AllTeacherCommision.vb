''' <summary>
''' Every teacher's commission over a period: the paid school fees of the period
''' (clsSchoolFeePaymentRecords) summed per teacher above, the payments themselves below.
''' </summary>
Public Class AllTeacherCommision
    Dim daFee As New clsSchoolFeePaymentRecords

    Private Sub AllTeacherCommision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        cboDateFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        cboDateTo.DateTime = Now.Date
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim dt As DataTable = daFee.GetAllSchoolFeePaymentRecordByDate(cboDateFrom.DateTime, cboDateTo.DateTime)
        ' The per-teacher totals are built in memory from the payment rows, one row for each
        ' TeacherID.
        Dim dtSum As New DataTable
        dtSum.Columns.Add("TeacherID", GetType(Integer))
        dtSum.Columns.Add("TName", GetType(String))
        dtSum.Columns.Add("PaymentCount", GetType(Integer))
        dtSum.Columns.Add("Amount", GetType(Decimal))
        dtSum.Columns.Add("Commision", GetType(Decimal))
        For Each dr As DataRow In dt.Rows
            ' A teacher's first payment adds a row with zero totals, and later payments add to it.
            ' For example, payments of 100 and 50 with commissions 10 and 5 give PaymentCount 2,
            ' Amount 150 and Commision 15.
            Dim found() As DataRow = dtSum.Select("TeacherID = " & CInt(dr("TeacherID")))
            Dim s As DataRow
            If found.Length = 0 Then
                ' TName comes from that teacher's first payment row.
                s = dtSum.Rows.Add(dr("TeacherID"), dr("TName").ToString, 0, 0, 0)
            Else
                s = found(0)
            End If
            s("PaymentCount") += 1
            ' Val turns empty or non-numeric text into 0, so such a payment still counts but adds
            ' nothing.
            s("Amount") += Val(dr("Amount").ToString)
            s("Commision") += Val(dr("Commision").ToString)
        Next
        Dim dv As New DataView(dtSum)
        ' The summary is ordered by teacher name, while the lower grid keeps the payment rows in
        ' the order returned.
        dv.Sort = "TName"
        GridControl1.DataSource = dv.ToTable
        GridControl2.DataSource = dt
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
