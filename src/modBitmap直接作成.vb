' Writes a Bitmap straight to an uncompressed 24-bit BMP file by building the 54-byte header by
' hand and copying pixel bytes out of LockBits data, instead of cloning the whole image to 24
' bits. Images in 24- or 32-bit formats are read as they are, and any other format is converted
' first. The header goes out in one write, then each row is written separately, bottom row first,
' padded to four bytes. The result is 1 on success, -1 if the file cannot be opened or written,
' and -99 on any other exception.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Module modBitmap直接作成

    ''' <summary>
    ''' Header pieces are copied in order into FileData; bmp_zero_4bytes supplies each all-zero
    ''' four-byte field: reserved, compression and the four trailing info-header fields.
    ''' </summary>
    Private ReadOnly bmp_header_start() As Byte = {&H42, &H4D}
    Private ReadOnly bmp_zero_4bytes(3) As Byte
    Private ReadOnly bmp_pixel_offset() As Byte = {&H36, 0, 0, 0}
    Private ReadOnly bmp_info_header_size() As Byte = {&H28, 0, 0, 0}
    Private ReadOnly bmp_planes_bit_count() As Byte = {1, 0, &H18, 0}

    ''' <summary>
    ''' bm is ByRef so a converted copy can replace it and the Finally can dispose it and clear the
    ''' caller's variable, whatever the outcome.
    ''' </summary>
    Public Function Direct_Bitmpa_File_Create(ByRef bm As Bitmap, ByVal Output_bmp_Path As String) As Integer
        '### 20241120	Ver.0.2.11.0	bm = bm.Clone(New Rectangle(0, 0, bm.Width, bm.Height), PixelFormat.Format24bppRgb)
        '	で"膨大で不要な処理"が入っているので、それを回避するため
        '	処理に負担がかなりかかっていると思われる↑の方法だと
        '	画像が大きいと頻繁に "メモリ不足例外" が出て落ちるので対策！

        Dim Error_Number As Integer = 0

        Try
            'PixelFormat.Format24bppRgb
            Dim Bytes_Per_Pixel As Integer = 3
            ' In 32-bit formats the fourth byte of each pixel in the locked data is skipped.
            ' Any other format is converted to 24 bits first.
            Select Case bm.PixelFormat
                Case PixelFormat.Format24bppRgb
                    Bytes_Per_Pixel = 3
                Case PixelFormat.Format32bppArgb, PixelFormat.Format32bppRgb
                    Bytes_Per_Pixel = 4
                Case Else
                    ' A copy is made so the original can be disposed before cloning; bm then
                    ' refers to the 24-bit clone, so Bytes_Per_Pixel stays 3 and LockBits below
                    ' locks it as 24-bit.
                    Using b = New Bitmap(bm)
                        bm?.Dispose() : bm = Nothing
                        bm = b.Clone(New Rectangle(0, 0, b.Width, b.Height), PixelFormat.Format24bppRgb)

                        '###20240801   Ver.0.1.9.1で「アルファ付きのPngをbitmapで開き(...Format32bppArgb)
                        '	+ .webpにしようとすると"他のプロセスが使用中"で操作を完了できない」の対策
                        b.Dispose()

                    End Using
            End Select

            ' Locking in the bitmap's own format makes the byte layout match Bytes_Per_Pixel; the
            ' whole buffer, Stride bytes per row including any row padding, is copied into ary.
            Dim bd As BitmapData = bm.LockBits(New Rectangle(0, 0, bm.Width, bm.Height), ImageLockMode.ReadWrite, bm.PixelFormat)

            Dim Bitmap_Scan0 As IntPtr = bd.Scan0
            Dim ary(bd.Stride * bm.Height - 1) As Byte
            Marshal.Copy(Bitmap_Scan0, ary, 0, ary.Length)


            ' Each output row is Width*3 rounded up to a multiple of four: width 5 gives 15,
            ' rounded to 16, so a height of 2 gives 32 bytes of pixel data and a file size of 86.
            Dim v_3times As Integer = bm.Width * 3 '３倍した値を一時的に記憶
            '### 3倍の横幅で不足があれば4の倍数にするために補填 and 縦×横幅.Height掛けて、画像1枚を形成する全てのデータ
            Dim img_data_size As Integer = ((v_3times + 3) \ 4) * 4 * bm.Height
            ' 54 is the 14-byte file header plus the 40-byte info header, the same offset written
            ' from bmp_pixel_offset.
            Dim bmpdatasize As Integer = img_data_size + (4 * 13 + 2)
            Dim FileData As New List(Of Byte)
            Dim byteData As New List(Of Byte)

            Dim s As System.IO.FileStream = Nothing
            Try
                ' If the file cannot be created, s stays Nothing, so the null-conditional Close at
                ' Stride_Close is skipped while the bits are still unlocked.
                s = New System.IO.FileStream(Output_bmp_Path, IO.FileMode.Create, IO.FileAccess.Write)
            Catch ex As Exception
                Error_Number = -1
                GoTo Stream_Close
            End Try
            FileData.AddRange(bmp_header_start)
            ' BitConverter uses the platform's byte order, little-endian on Windows, which is the
            ' order BMP fields are stored in.
            byteData.AddRange(BitConverter.GetBytes(bmpdatasize))
            If byteData.Count < 4 Then
                For p = byteData.Count + 1 To 4
                    byteData.Add(0)
                Next
            End If
            FileData.AddRange(byteData) : byteData.Clear()
            FileData.AddRange(bmp_zero_4bytes)
            FileData.AddRange(bmp_pixel_offset)
            FileData.AddRange(bmp_info_header_size)
            byteData.AddRange(BitConverter.GetBytes(bm.Width))
            If byteData.Count < 4 Then
                For p = byteData.Count + 1 To 4
                    byteData.Add(0)
                Next
            End If
            FileData.AddRange(byteData) : byteData.Clear()
            byteData.AddRange(BitConverter.GetBytes(bm.Height))
            If byteData.Count < 4 Then
                For p = byteData.Count + 1 To 4
                    byteData.Add(0)
                Next
            End If
            FileData.AddRange(byteData) : byteData.Clear()
            FileData.AddRange(bmp_planes_bit_count)
            FileData.AddRange(bmp_zero_4bytes)
            byteData.AddRange(BitConverter.GetBytes(img_data_size))
            If byteData.Count < 4 Then
                For p = byteData.Count + 1 To 4
                    byteData.Add(0)
                Next
            End If
            FileData.AddRange(byteData) : byteData.Clear()
            ' Four zero fields complete the 40-byte info header: horizontal and vertical
            ' resolution, colours used and important colours.
            For p = 1 To 4
                FileData.AddRange(bmp_zero_4bytes)
            Next

            Try
                s.Write(FileData.ToArray, 0, FileData.Count)
            Catch ex As Exception
                Error_Number = -1
                GoTo Stream_Close
            End Try
            FileData.Clear()

            ' Rows go from last to first because a BMP with a positive height stores the bottom
            ' row first.
            For iy = bm.Height - 1 To 0 Step -1
                '↑逆順指定 bm.Height のY値から0までループしカウントダウン
                For inx = 0 To bm.Width - 1
                    ' Rows are located by Stride rather than Width times Bytes_Per_Pixel. Bytes sit in
                    ' memory as blue, green, red, the same order BMP uses.
                    Dim Pixel_Index As Long = iy * bd.Stride + inx * Bytes_Per_Pixel
                    FileData.Add(ary(Pixel_Index)) '青
                    FileData.Add(ary(Pixel_Index + 1)) '緑
                    FileData.Add(ary(Pixel_Index + 2)) '赤
                Next

                'bmp形式で出力する際
                'アライメントは4byte単位と決められている。
                '4の倍数が行末でない場合 データを補完する必要がある。
                If FileData.Count Mod 4 Then
                    '余白があった場合のみ 余っている画素を0パディング。
                    '（黒）にする為のカウントループ
                    Dim Num = FileData.Count
                    ' FileData holds only this row after each Clear, so Num is the row length: for
                    ' a 5-pixel row Num is 15 and the loop runs from 15 to 15, adding one zero to
                    ' reach 16.
                    For i = Num To (((Num \ 4) + 1) * 4) - 1
                        FileData.Add(0)
                    Next
                End If

                Try
                    s.Write(FileData.ToArray, 0, FileData.Count)
                Catch ex As Exception
                    Error_Number = -1
                    GoTo Stream_Close
                End Try

                FileData.Clear()

            Next

            ' Reached only when every row has been written; each error path jumps past it, leaving
            ' -1.
            Error_Number = 1

' Shared by the success and -1 paths: the file is closed and the bits unlocked before the Finally
' disposes bm.
Stream_Close:
            s?.Close()
            s = Nothing

            FileData.Clear()
            FileData = Nothing
            byteData.Clear()
            byteData = Nothing

            bm.UnlockBits(bd)
            bd = Nothing
            ary = Nothing

            Bitmap_Scan0 = Nothing

        Catch ex As Exception
            ' Any other exception, such as a Nothing bm or a failed LockBits, returns -99; the
            ' Finally still runs first.
            Return -99
        Finally
            '###   20241120	Ver.0.2.11.0 初めての変更点
            If bm IsNot Nothing Then
                bm.Dispose() : bm = Nothing
            End If

            ' Lets the form process pending window messages after each call.
            System.Windows.Forms.Application.DoEvents()
        End Try
        Return Error_Number
    End Function

End Module
