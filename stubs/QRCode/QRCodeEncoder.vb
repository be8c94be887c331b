' Stand-in for ThoughtWorks.QRCode's QRCodeEncoder: the members that QRCodeGenerator uses; QRCoder does the encoding.
Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder

        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        ' QRCoder picks the segment mode that fits the text, so the mode is kept only as given.
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeVersion As Integer = 7
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M

        Public Function Encode(ByVal content As String) As Bitmap
            Dim ecc As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString()), QRCodeGenerator.ECCLevel)
            Using gen As New QRCodeGenerator()
                Dim data As QRCodeData
                Try
                    ' The chosen version is used when the text fits it; longer text gets the smallest version that holds it.
                    data = gen.CreateQrCode(content, ecc, False, False, QRCodeGenerator.EciMode.Default, If(QRCodeVersion > 0, QRCodeVersion, -1))
                Catch ex As Exception
                    data = gen.CreateQrCode(content, ecc)
                End Try
                Using code As New QRCoder.QRCode(data)
                    Return code.GetGraphic(Math.Max(1, QRCodeScale))
                End Using
            End Using
        End Function

    End Class

End Namespace
