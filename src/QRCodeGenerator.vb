Imports ThoughtWorks.QRCode.Codec
Imports System.Text

Public Class QRCodeGenerator

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sFName As String

        If QRCode.ShowDialog = DialogResult.OK Then
            sFName = QRCode.FileName
        End If

        ' A cancelled dialog leaves sFName as Nothing, which VB compares equal to "", so nothing
        ' is saved.
        If sFName <> "" Then
            PictureEdit1.Image.Save(sFName)
        End If
    End Sub

    Private Sub btngenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngenerate.Click

        ' Empty content is rejected before encoding, and the previous image and Save state stay as
        ' they were.
        If txtContent.Text = "" Then
            MsgBox("Please Fill In Content", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim sData As String = txtContent.Text

        Dim oQRCodeEncoder As New QRCodeEncoder
        'Set the QR-Code encoding mode (Numeric, Alpha-numeric or Byte)
        oQRCodeEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
        'Set the Pixel scale per dot
        oQRCodeEncoder.QRCodeScale = 3
        'Set the Version (levels 1-40, Higher version equals more data)
        oQRCodeEncoder.QRCodeVersion = 5
        'Set the Error Correction Level (Highest to lowest: H, Q, M, L)
        oQRCodeEncoder.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
        'Actually create the QR-Code
        Dim image As Image
        Try
            image = oQRCodeEncoder.Encode(sData)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        'Pass the QR-Code into the PictureBox
        Dim bitmap As New Bitmap(image)

        PictureEdit1.Image = bitmap

        ' Save starts disabled, so enabling it only here means PictureEdit1.Image is set whenever
        ' btnSave_Click runs.
        btnSave.Enabled = True
    End Sub

    Private Sub QRCodeGenerator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        moPublicFunction.LoadIcon(Me)
    End Sub
End Class
