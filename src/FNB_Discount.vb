' Builds a discount entry on an on-screen keypad: each digit, dot or percent button appends its
' text to txtDiscount, and one button empties it. The box accepts typed keys too. On OK the text
' is copied, unparsed and unchecked, into FNB_strDiscount, and the form closes.
Imports System.Data.SqlClient
Public Class FNB_Discount
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The raw string, including any "%" or ".", is stored exactly as shown; the value is
        ' assigned before Close so it is already set once the form is gone.
        FNB_strDiscount = txtDiscount.Text
        Me.Close()
    End Sub

    Private Sub FNB_Discount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus is placed on the box so keyboard typing lands there as well as keypad presses.
        txtDiscount.Focus()
    End Sub

    Private Sub btnNum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum1.Click
        ' Each digit handler appends to the end of the current text; there is no cursor-position
        ' insert.
        txtDiscount.Text = txtDiscount.Text & "1"
    End Sub

    Private Sub btnNum2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum2.Click
        txtDiscount.Text = txtDiscount.Text & "2"
    End Sub

    Private Sub btnNum3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum3.Click
        txtDiscount.Text = txtDiscount.Text & "3"
    End Sub

    Private Sub btnNum4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum4.Click
        txtDiscount.Text = txtDiscount.Text & "4"
    End Sub

    Private Sub btnNum5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum5.Click
        txtDiscount.Text = txtDiscount.Text & "5"
    End Sub

    Private Sub btnNum6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum6.Click
        txtDiscount.Text = txtDiscount.Text & "6"
    End Sub

    Private Sub btnNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum7.Click
        txtDiscount.Text = txtDiscount.Text & "7"
    End Sub

    Private Sub btnNum8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum8.Click
        txtDiscount.Text = txtDiscount.Text & "8"
    End Sub

    Private Sub btnNum9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum9.Click
        txtDiscount.Text = txtDiscount.Text & "9"
    End Sub

    Private Sub btnNum0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum0.Click
        txtDiscount.Text = txtDiscount.Text & "0"
    End Sub

    Private Sub btnNum00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum00.Click
        ' Appends two zeros at once, e.g. "5" becomes "500".
        txtDiscount.Text = txtDiscount.Text & "00"
    End Sub

    Private Sub btnNumDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumDot.Click
        txtDiscount.Text = txtDiscount.Text & "."
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' Clears everything; pressing OK afterwards stores an empty string.
        txtDiscount.Text = ""
    End Sub

    Private Sub btnNumNegatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumNegatif.Click
        ' Appends a percent sign, e.g. "10" becomes "10%"; repeated presses add more.
        txtDiscount.Text = txtDiscount.Text & "%"
    End Sub
End Class
