' Saves an image as a 256-color indexed GIF in which palette index 0 is fully transparent. The
' public sub creates the private saver with a background color, which fills every palette entry at
' first. The saver draws the source onto a 32-bit ARGB bitmap and maps each pixel to a palette
' index. It then writes those index bytes into the locked 8bpp bitmap, assigns the palette and
' saves. Opaque colors are reduced to a 7×7×5 grid stored from index 3 upward.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Module Module_Gif画像保存
    Public Sub 透過gif保存(img As Image, filePath As String, 地色 As Color)
        Dim gifClass As New ClassGif画像保存(地色)
        gifClass.GIF画像ファイル保存256(img, filePath)
    End Sub

    Private Class ClassGif画像保存
        Private 背景色 As Color = Color.White
        Sub New(i背景色 As Color)
            背景色 = i背景色
        End Sub
        Public Sub GIF画像ファイル保存256(image As Image, filename As String)
            Dim format = ImageFormat.Gif
            Dim colorNum = 256
            Dim w = image.Width
            Dim h = image.Height

            '8bppIndexedのBitmapオブジェクトを作成
            Dim bmp As Bitmap = New Bitmap(w, h, PixelFormat.Format8bppIndexed)
            'パレットを取得
            Dim palette As ColorPalette = GetColorPalette(colorNum)
            ' Entries never written below keep this color, including indexes 1 and 2.
            For i As Integer = 0 To colorNum - 1
                palette.Entries(i) = 背景色
            Next
            'ARGBのBitmapに図を描画する
            Dim dst As Bitmap = New Bitmap(w, h, PixelFormat.Format32bppArgb)
            Dim g As Graphics = Graphics.FromImage(dst)
            g.PageUnit = GraphicsUnit.Pixel
            ' Drawing with explicit width and height fixes the copy to the source's pixel size.
            g.DrawImage(image, 0, 0, w, h)
            g.Dispose()
            'dstからパレットを作る
            Dim bmd As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format8bppIndexed)
            Dim ptr = bmd.Scan0
            Dim コピー先頭 As IntPtr
            ' A negative stride means the rows run bottom-up, so the block copy must start at the
            ' last row's address.
            If bmd.Stride > 0 Then
                コピー先頭 = ptr
            Else
                コピー先頭 = ptr + bmd.Stride * (h - 1)
            End If
            Dim s As Integer = Math.Abs(bmd.Stride)
            ''Pixel配列を読み込む
            Dim pixelArray As Byte() = New Byte(h * s) {}

            Dim 透過色 = Color.FromArgb(0, 0, 0, 0)
            palette.Entries(0) = 透過色
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim index = y * s + x
                    Dim c = dst.GetPixel(x, y)
                    ' Only exact ARGB(0,0,0,0) counts as transparent; partly transparent pixels
                    ' become opaque colors.
                    If c = 透過色 Then
                        pixelArray(index) = 0 '透過色
                    Else
                        Dim r = 減色(c)
                        Dim idx = 3 + r '0透過＋顔色
                        ' 減色 has replaced c ByRef with its quantized opaque color, so the entry
                        ' holds that grid color. Example: (200,100,30) gives r=5 (200→212), g=2
                        ' (100→85) and b=0. The index is 5+14+0+3=22, and entry 22 becomes
                        ' (255,212,85,0).
                        palette.Entries(idx) = c
                        pixelArray(index) = CByte(idx)
                    End If
                Next

            Next
            Marshal.Copy(pixelArray, 0, コピー先頭, h * s)
            bmp.UnlockBits(bmd)

            'パレットを設定する
            bmp.Palette = palette
            'ファイルに保存する
            Try
                bmp.Save(filename, format)
            Finally
                dst.Dispose()
                bmp.Dispose()
            End Try
        End Sub

        Private Function 減色(ByRef c As Color) As Integer
            Dim rr As Integer = c.R
            Dim gg As Integer = c.G
            Dim bb As Integer = c.B

            Dim r = 減色sub7(rr)
            Dim g = 減色sub7(gg)
            Dim b = 減色sub5(bb) '青は目立たないりょう
            減色 = r + g * 7 + b * 7 * 7
            c = Color.FromArgb(255, rr, gg, bb)
        End Function
        Private Function 減色sub9(ByRef c As Integer) As Integer
            c += 16
            c = c And &HFFE0
            Dim ret = c \ &H20
            If c = 256 Then c = 255
            減色sub9 = ret
        End Function
        Private Function 減色sub5(ByRef c As Integer) As Integer
            c += 32
            ' Rounds to the nearest multiple of 64, and the step below caps 256 at 255 for the
            ' ByRef result.
            c = c And &HFFC0
            減色sub5 = c \ &H40
            If c = 256 Then c = 255
        End Function
        Private Function 減色sub7(ByRef c As Integer) As Integer
            ' Rounds to the nearest of 7 levels; for example, 100 gives Int(2.35+0.5)=2, and c
            ' becomes 2*255\6=85.
            Dim ret As Integer = CInt(Int(c * 6 / 255 + 0.5))
            c = ret * 255 \ 6
            減色sub7 = ret
        End Function
        Private Function GetColorPalette(nColors As Integer) As ColorPalette
            Dim format As PixelFormat = PixelFormat.Format1bppIndexed

            If nColors > 2 Then
                format = PixelFormat.Format4bppIndexed
            End If
            If nColors > 16 Then
                format = PixelFormat.Format8bppIndexed
            End If

            'Bitmapを作る
            Dim img As Bitmap = New Bitmap(1, 1, format)
            Dim palette As ColorPalette = img.Palette
            img.Dispose()

            Return palette
        End Function
        Public Class Win32API
            Public Declare Auto Sub CopyArrayTo Lib "KERNEL32.DLL" Alias "RtlMoveMemory" (<[In]> <MarshalAs(UnmanagedType.I4)> ByVal hpvDest As Integer, <[In]> <Out()> ByVal hpvSource() As Byte, ByVal cbCopy As Integer)
        End Class
    End Class
End Module
