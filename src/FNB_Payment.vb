' Shows a payment screen with up to six payment-category buttons, a number pad and an
' amount-received box. On load it sets the form icon, then fills the category buttons from active
' payment-method categories in the database. The number pad builds the amount-received text one
' caption at a time. The OK button copies the amount to pay into that box. The back button and
' every category button close the form.
Imports System.Data.SqlClient
Public Class FNB_Payment

    Dim SelectedTableID As Integer

    Private Sub FNB_Payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        moPublicFunction.LoadIcon(Me)
        Call LoadPaymentCategory()

    End Sub

    ''' <summary>
    ''' Blanks each of the six category buttons and sets its Tag to 0, leaving Enabled as it was.
    ''' </summary>
    Private Sub ClearAllButton()
        btnItem01.Tag = 0
        btnItem01.Text = ""
        btnItem02.Tag = 0
        btnItem02.Text = ""
        btnItem03.Tag = 0
        btnItem03.Text = ""
        btnItem04.Tag = 0
        btnItem04.Text = ""
        btnItem05.Tag = 0
        btnItem05.Text = ""
        btnItem06.Tag = 0
        btnItem06.Text = ""
    End Sub

    ''' <summary>
    ''' Reads active categories sorted by name and maps rows 0 to 5 onto btnItem01 to btnItem06 in
    ''' order. Rows past the sixth get no button, and buttons with no row keep their designer state.
    ''' For example, four rows fill buttons 1 to 4 and leave 5 and 6 untouched.
    ''' </summary>
    Private Sub LoadPaymentCategory()
        Dim sSQL As String
        Dim lcmDup As SqlCommand
        Dim lDtaDup As SqlDataAdapter
        Dim lDtsDup As DataSet

        '//Retrieve record from database
        sSQL = "SELECT * FROM Category_PaymentMethod WHERE Status = 1 ORDER BY CategoryName"
        ' Uses the shared connection gCnnPCE; SqlDataAdapter.Fill opens it if it is closed and
        ' closes it again afterwards.
        lcmDup = New SqlCommand(sSQL, gCnnPCE)
        lDtaDup = New SqlDataAdapter(lcmDup)
        lDtsDup = New DataSet
        lDtaDup.Fill(lDtsDup, "RECORDS")

        With lDtsDup
            ' Tables(0) and Tables("RECORDS") are the same table, since Fill creates only that
            ' one.
            If .Tables(0).Rows.Count = 0 Then

            Else
                If .Tables("RECORDS").Rows.Count > 0 Then
                    btnItem01.Text = .Tables("RECORDS").Rows(0).Item("CategoryName").ToString
                    ' The category ID is kept in Tag so a button carries its database key
                    ' alongside its caption.
                    btnItem01.Tag = .Tables("RECORDS").Rows(0).Item("ID")
                    ' Status is converted to Boolean for Enabled, and the query admits only rows
                    ' with Status = 1.
                    btnItem01.Enabled = .Tables("RECORDS").Rows(0).Item("Status")
                End If
                If .Tables("RECORDS").Rows.Count > 1 Then
                    btnItem02.Text = .Tables("RECORDS").Rows(1).Item("CategoryName").ToString
                    btnItem02.Tag = .Tables("RECORDS").Rows(1).Item("ID")
                    btnItem02.Enabled = .Tables("RECORDS").Rows(1).Item("Status")
                End If
                If .Tables("RECORDS").Rows.Count > 2 Then
                    btnItem03.Text = .Tables("RECORDS").Rows(2).Item("CategoryName").ToString
                    btnItem03.Tag = .Tables("RECORDS").Rows(2).Item("ID")
                    btnItem03.Enabled = .Tables("RECORDS").Rows(2).Item("Status")
                End If
                If .Tables("RECORDS").Rows.Count > 3 Then
                    btnItem04.Text = .Tables("RECORDS").Rows(3).Item("CategoryName").ToString
                    btnItem04.Tag = .Tables("RECORDS").Rows(3).Item("ID")
                    btnItem04.Enabled = .Tables("RECORDS").Rows(3).Item("Status")
                End If

                If .Tables("RECORDS").Rows.Count > 4 Then
                    btnItem05.Text = .Tables("RECORDS").Rows(4).Item("CategoryName").ToString
                    btnItem05.Tag = .Tables("RECORDS").Rows(4).Item("ID")
                    btnItem05.Enabled = .Tables("RECORDS").Rows(4).Item("Status")
                End If
                If .Tables("RECORDS").Rows.Count > 5 Then
                    btnItem06.Text = .Tables("RECORDS").Rows(5).Item("CategoryName").ToString
                    btnItem06.Tag = .Tables("RECORDS").Rows(5).Item("ID")
                    btnItem06.Enabled = .Tables("RECORDS").Rows(5).Item("Status")
                End If
            End If
        End With
    End Sub

    Private Sub btnBackToSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackToSales.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every digit button, including 00, and appends the button's caption to the amount.
    ''' Pressing 1 and then 00 gives "100". A button with a blank caption does nothing.
    ''' </summary>
    Private Sub btnNum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum6.Click, btnNum5.Click, btnNum4.Click, btnNum9.Click, btnNum8.Click, btnNum7.Click, btnNum3.Click, btnNum2.Click, btnNum1.Click, btnNum00.Click, btnNum0.Click
        Dim b As DevExpress.XtraEditors.SimpleButton

        'calculator button
        b = TryCast(sender, DevExpress.XtraEditors.SimpleButton)
        If b.Text = "" Then Exit Sub


        txtAmountReceived.Text = txtAmountReceived.Text & b.Text


    End Sub
    Private Sub btnNumDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumDot.Click
        Dim b As DevExpress.XtraEditors.SimpleButton

        'calculator button
        b = TryCast(sender, DevExpress.XtraEditors.SimpleButton)
        If b.Text = "" Then Exit Sub

        ' Allows only one decimal point, so once "12.5" is entered, pressing the dot again changes
        ' nothing.
        If txtAmountReceived.Text.Contains(".") Then
            Exit Sub
        End If

        txtAmountReceived.Text = txtAmountReceived.Text & b.Text
    End Sub

    ''' <summary>
    ''' All six category buttons share this handler and close the form.
    ''' </summary>
    Private Sub btnItem01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem01.Click, btnItem02.Click, btnItem03.Click, btnItem04.Click, btnItem05.Click, btnItem06.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Replaces whatever was keyed with the exact amount to pay.
        txtAmountReceived.Text = txtToPay.Text
    End Sub
End Class
