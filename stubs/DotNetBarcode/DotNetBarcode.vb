' Stand-in for the DotNetBarcode library (class DotNetBarcode in the global namespace), compiled
' into the app from source. Only what 公函 calls is here: Type (4 = QR code), QRQuitZone (blank
' modules around the code) and QRWriteBar(text, x, y, size, g), which draws the QR code of text
' onto g with its top-left corner at (x, y) and each module size × size units wide. The encoding
' is done by ZXing.Net's encoder; the modules are drawn here with FillRectangle.
Imports ZXing.QrCode.Internal

Public Class DotNetBarcode
    Public Property Type As Integer = 4
    Public Property QRQuitZone As Integer = 4

    Public Sub QRWriteBar(text As String, x As Single, y As Single, size As Single, g As Graphics)
        Dim hints As New Dictionary(Of ZXing.EncodeHintType, Object) From {{ZXing.EncodeHintType.CHARACTER_SET, "UTF-8"}}
        Dim matrix = Encoder.encode(text, ErrorCorrectionLevel.M, hints).Matrix
        Dim q = QRQuitZone
        g.FillRectangle(Brushes.White, x, y, (matrix.Width + 2 * q) * size, (matrix.Height + 2 * q) * size)
        For r = 0 To matrix.Height - 1
            For c = 0 To matrix.Width - 1
                If matrix(c, r) = 1 Then g.FillRectangle(Brushes.Black, x + (c + q) * size, y + (r + q) * size, size, size)
            Next
        Next
    End Sub
End Class
