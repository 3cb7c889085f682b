' Stand-in for MessagingToolkit.QRCode's QRCodeEncoder (no registry serves that library).
' Only the members frmVirman calls; the encoding itself is handed on to the QRCoder package.
Imports QRCoder

Namespace Codec

    Public Class QRCodeEncoder

        Public Enum ENCODE_MODE
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            M = QRCodeGenerator.ECCLevel.M
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION
        ''' <summary>0 takes the smallest version the text fits in.</summary>
        Public Property QRCodeVersion As Integer
        ''' <summary>Pixels per module.</summary>
        Public Property QRCodeScale As Integer = 1

        ''' <summary>The text as UTF-8 bytes in byte mode.</summary>
        Public Function Encode(content As String) As System.Drawing.Bitmap
            Dim version As Integer = If(QRCodeVersion = 0, -1, QRCodeVersion)
            Using generator As New QRCodeGenerator()
                Using data As QRCodeData = generator.CreateQrCode(content, CType(QRCodeErrorCorrect, QRCodeGenerator.ECCLevel), True, False, QRCodeGenerator.EciMode.Default, version)
                    ' QRCoder's own System.Drawing renderer misplaces small modules under libgdiplus.
                    Return New System.Drawing.Bitmap(New IO.MemoryStream(New BitmapByteQRCode(data).GetGraphic(QRCodeScale)))
                End Using
            End Using
        End Function

    End Class

End Namespace
