''' <summary>
''' An on-screen keypad form for editing a quantity, held as text in txtQty. Digit and decimal point
''' buttons build the number, and the first such press replaces the text the form opened with. The
''' +, - and sign buttons do arithmetic on the current text through Visual Basic's implicit
''' string-to-number conversion. OK passes the text to moFNB.FNB_Qty and closes the form.
''' </summary>
Public Class FNB_ChangeQty

    ''' <summary>
    ''' Set to False on the first digit or decimal point press and never set back, so only that first press replaces
    ''' the text. Later presses append, even after DEL.
    ''' </summary>
    Private FirstClick As Boolean = True

    ''' <summary>
    ''' Each single-digit handler has this shape: clear on the first press, then append the digit.
    ''' For example, opening with "5" and pressing 1 then 2 gives "12".
    ''' </summary>
    Private Sub btnNum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum1.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "1"

    End Sub

    Private Sub btnNum2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum2.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "2"
    End Sub

    Private Sub btnNum3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum3.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "3"
    End Sub

    Private Sub btnNum4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum4.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "4"
    End Sub

    Private Sub btnNum5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum5.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "5"
    End Sub

    Private Sub btnNum6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum6.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "6"
    End Sub

    Private Sub btnNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum7.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "7"
    End Sub

    Private Sub btnNum8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum8.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "8"
    End Sub

    Private Sub btnNum9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum9.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "9"

    End Sub

    Private Sub btnNum0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum0.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        Else

        End If
        txtQty.Text = txtQty.Text + "0"

    End Sub

    ''' <summary>
    ''' Unlike the single digits, 00 neither clears on the first press nor clears FirstClick. On
    ''' opening text "5" it gives "500", and the next digit press then replaces everything.
    ''' </summary>
    Private Sub btnNum00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNum00.Click
        txtQty.Text = txtQty.Text + "00"
    End Sub

    Private Sub btnNumDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumDot.Click
        If FirstClick Then
            txtQty.Text = ""
            FirstClick = False
        End If
        ' Only one decimal point is kept, so pressing it on "1.5" leaves "1.5". On the first press
        ' the text was just emptied, so the result is ".".
        If txtQty.Text.Contains(".") Then

        Else
            txtQty.Text = txtQty.Text + "."
        End If

    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' FirstClick stays False here, so digits pressed afterwards append to the empty text.
        txtQty.Text = ""
    End Sub

    Private Sub btnNumNegatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumNegatif.Click
        If txtQty.Text = "" Then

        Else
            ' Unary minus converts the text to Double and the result back to text, so "12.5"
            ' becomes "-12.5" and "-3" becomes "3". Text that is not numeric throws
            ' InvalidCastException.
            txtQty.Text = -txtQty.Text
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The text is passed over as it stands, with no numeric check.
        moFNB.FNB_Qty = txtQty.Text
        Me.Close()
    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click
        ' FirstClick is not changed, so a digit pressed after this still replaces the result if no
        ' digit or point came first.
        If txtQty.Text = "" Then
            txtQty.Text = 0
        End If
        ' Subtraction converts the text to Double, so "2.5" becomes "1.5", and an empty box
        ' becomes 0 and then "-1".
        txtQty.Text = txtQty.Text - 1
    End Sub

    Private Sub FNB_ChangeQty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Highlights the starting quantity, which the first digit or point press replaces.
        txtQty.SelectAll()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtQty.Text = "" Then
            txtQty.Text = 0
        End If
        ' With a String on one side and a number on the other, + adds instead of concatenating, so
        ' "3" becomes "4". In the digit handlers both sides are String, so + appends there.
        txtQty.Text = txtQty.Text + 1
    End Sub
End Class
