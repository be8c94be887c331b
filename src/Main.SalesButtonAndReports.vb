' Routes main-window clicks to the sales and report forms. The sales button first makes sure a
' default sales panel is set: if the saved setting is empty, it asks for one in a modal dialog and
' copies the setting into cboDefaultSales. It then opens the form that matches the combo's value.
' Cash bill and invoice forms open as MDI children and reuse an open window, while POS opens
' modally. The GST03 and GAF items only show a fixed message.
Partial Public Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSales.Click
        ' After the dialog closes, the setting is read again into the combo, so the Select Case
        ' below uses whatever the dialog left saved.
        If My.Settings.DefaultSalesPanel = "" Then
            Dim o As New DefaultSalesPanel
            o.ShowDialog()
            o.Dispose()

            cboDefaultSales.EditValue = My.Settings.DefaultSalesPanel
        End If

        ' Any value other than these three matches no case, so nothing opens.
        Select Case cboDefaultSales.EditValue
            Case "CASH BILL"
                ' Keeps a single cash bill window: an existing one is restored and focused instead
                ' of creating another.
                For Each f As Form In Me.MdiChildren
                    If TypeOf f Is CASHBILL Then
                        f.WindowState = FormWindowState.Normal
                        f.Focus()
                        Exit Sub
                    End If
                Next

                Dim o As New CASHBILL
                o.Action = "ADD"
                o.MdiParent = Me
                o.Show()
            Case "INVOICE"
                For Each f As Form In Me.MdiChildren
                    If TypeOf f Is INVOICE Then
                        f.WindowState = FormWindowState.Normal
                        f.Focus()
                        Exit Sub
                    End If
                Next

                Dim o As New INVOICE
                o.Action = "ADD"
                o.MdiParent = Me
                o.Show()
            Case "POS"
                For Each f As Form In Me.MdiChildren
                    If TypeOf f Is POSSALE Then
                        f.WindowState = FormWindowState.Normal
                        f.Focus()
                        Exit Sub
                    End If
                Next

                ' Unlike the other two, POS opens as a modal dialog with no MDI parent and is
                ' disposed once closed.
                Dim o As New POSSALE
                o.Action = "ADD"
                o.ShowDialog()
                o.Dispose()
        End Select


    End Sub

    Private Sub btnReportTranList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportTranList.ItemClick
        ' Each click opens a new listing window, with no check for one already open.
        Dim o As New GSTListing
        o.MdiParent = Me
        o.Show()

    End Sub

    Private Sub btnGST03_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGST03.ItemClick
        MsgBox("Release On 5/4/2015")
    End Sub

    Private Sub btnGAF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGAF.ItemClick
        MsgBox("Release On 5/4/2015")
    End Sub
End Class
