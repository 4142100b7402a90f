' Stand-in for the outside library Ean13Barcode2005, which no registry serves: only the members
' that Form1 calls. CreateBitmap hands the drawing on to ZXing.Net, which refuses a number whose
' check digit is wrong.
Namespace Ean13Barcode2005

    Public Class Ean13

        Public Property CountryCode As String
        Public Property ManufacturerCode As String
        Public Property ProductCode As String
        Public Property ChecksumDigit As String

        ''' <summary>
        ''' Draws the EAN-13 of CountryCode, ManufacturerCode, ProductCode and ChecksumDigit.
        ''' </summary>
        Public Function CreateBitmap() As System.Drawing.Bitmap
            Dim writer As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.EAN_13}
            ' The size of the picture box that Form1 shows the barcode in.
            writer.Options.Width = 142
            writer.Options.Height = 107
            Return writer.Write(CountryCode & ManufacturerCode & ProductCode & ChecksumDigit)
        End Function

    End Class

End Namespace
