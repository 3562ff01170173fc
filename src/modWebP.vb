' Binds four libwebp functions by P/Invoke and wraps them to write a Bitmap as a WebP file, to
' decode a WebP file or stream into a Bitmap, and to convert a folder of images to WebP.
' Webp_dll_x64_Check has to run first: it sets Webp_dll_x64_flg, and while that flag is False,
' encoding does nothing and decoding returns Nothing. File_Resize_Check_and_Start also reads the
' flag to decide whether .webp inputs are accepted.
Imports System.IO
Imports System.Runtime.InteropServices

Module modWebP
    ''' <summary>
    ''' Returns the size of the encoded data in bytes and sets output to memory owned by libwebp,
    ''' which has to be given back through WebPFree.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("libwebp.dll", EntryPoint:="WebPEncodeBGRA", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Function WebPEncodeBGRA(rgba As IntPtr, width As Integer, height As Integer,
                    stride As Integer, quality_factor As Single,
                    <System.Runtime.InteropServices.Out()>
                     ByRef output As IntPtr) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("libwebp.dll", EntryPoint:="WebPFree", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Function WebPFree(p As IntPtr) As Integer
        'この関数で、署名で返されたメモリ・は使用後に開放しなくてはいけない。
    End Function

    ''' <summary>
    ''' Decodes into a buffer the caller supplies, with the given size and stride, as 3-byte B,G,R
    ''' pixels, which matches how Format24bppRgb lays out its bytes.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("libwebp.dll", EntryPoint:="WebPDecodeBGRInto", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Function WebPDecodeBGRInto(data As IntPtr, dataSize As Integer, outputBuffer As IntPtr, outputBufferSize As Integer, Stride As Integer) As IntPtr

    End Function

    ''' <summary>
    ''' Returns nonzero for a valid header and fills in width and height; the decoder treats only 1
    ''' as success.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("libwebp.dll", EntryPoint:="WebPGetInfo", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Function WebPGetInfo(data As IntPtr, dataSize As Integer, ByRef width As Integer, ByRef height As Integer) As Integer
    End Function
    ''' <summary>
    ''' True only when the library loaded and the process is 64-bit.
    ''' </summary>
    Public Webp_dll_x64_flg As Boolean = False
    ''' <summary>
    ''' libwebpが64bitのプロセスで読み込めるかを調べて、Webp_dll_x64_flgを設定する
    ''' </summary>
    Public Sub Webp_dll_x64_Check()
        ' If libwebp.dll cannot be found or loaded, the call throws, and the flag is set to False.
        Try
            ' Data of length 0 is refused by the library without being read; only loading it counts.
            WebPGetInfo(IntPtr.Zero, 0, 0, 0)
            Webp_dll_x64_flg = Environment.Is64BitProcess
        Catch ex As Exception
            Webp_dll_x64_flg = False
        End Try
    End Sub
    ''' <summary>
    ''' WebPへ変換する（DLLが64bitでないとエラー）
    ''' </summary>
    ''' <param name="source">入力Bitmap</param>
    ''' <param name="Output_FileName">WebPファイル名</param>
    Public Sub Webp_Convert_Encode(ByRef source As Bitmap, Output_FileName As String)
        If Webp_dll_x64_flg = False Then Exit Sub
        ' Pixels are locked as 32-bit ARGB, which lies in memory as B,G,R,A bytes, the order
        ' WebPEncodeBGRA expects.
        Dim info As System.Drawing.Imaging.BitmapData = source.LockBits(New Rectangle(0, 0, source.Width, source.Height), Drawing.Imaging.ImageLockMode.ReadOnly, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Application.DoEvents()

        Dim output As IntPtr
        '出力された画像データのバイト数が返る
        'フォーマットは、BGRA ですね。WEBPへの変換でフォーマットが適合しないとエラーになる。
        Dim outputSize As Integer = WebPEncodeBGRA(info.Scan0, source.Width, source.Height, info.Stride, 80.0F, output)
        source.UnlockBits(info)

        ' The encoded bytes are copied from native memory into a managed array, written to the
        ' file, and only then is the native buffer released.
        Dim data(outputSize - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(output, data, 0, outputSize)
        IO.File.WriteAllBytes(Output_FileName, data)
        WebPFree(output)

    End Sub
    ''' <summary>
    ''' WebPを標準のBitmapへ変換する（WebPが64bitでないとエラー）
    ''' </summary>
    ''' <param name="Input_FileName">入力ファイルのフルパス（ストリームの場合はNothing）</param>
    ''' <param name="st">入力ストリーム</param>
    Public Function Webp_Convert_Decode(Input_FileName As String, st As Stream) As Bitmap
        If Webp_dll_x64_flg = False Then Return Nothing
        Dim byWeBP As Byte() = Nothing

        If Not Input_FileName Is Nothing Then
            If IO.File.Exists(Input_FileName) Then
                byWeBP = IO.File.ReadAllBytes(Input_FileName)
            End If
        ElseIf Not st Is Nothing Then
            Using stMemory As New System.IO.MemoryStream()
                ' The stream is copied from its current position to its end.
                st.CopyTo(stMemory)
                byWeBP = stMemory.ToArray
            End Using
        End If

        If byWeBP Is Nothing Then Return Nothing

        ' Pinning keeps the array in place while native code reads it through p; every return path
        ' below frees the handle.
        Dim handle = System.Runtime.InteropServices.GCHandle.Alloc(byWeBP, System.Runtime.InteropServices.GCHandleType.Pinned)
        Dim p = handle.AddrOfPinnedObject()
        Dim length = byWeBP.Length
        Dim width As Integer, height As Integer
        '幅と高さを返す
        Dim success = WebPGetInfo(p, length, width, height)
        If success = 1 Then
            Dim bitmap = New Bitmap(width, height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            Dim data = bitmap.LockBits(New Rectangle(0, 0, bitmap.Width, bitmap.Height), Drawing.Imaging.ImageLockMode.WriteOnly, bitmap.PixelFormat)
            ' The buffer is stride × height; for example, width 101 gives 303 bytes per row, and
            ' the stride rounds that up to 304.
            Dim bufferSize As Integer = data.Stride * height
            '出力するバッファを確保する
            Dim output = Runtime.InteropServices.Marshal.AllocHGlobal(bufferSize)
            ' The buffer passed in comes back, or a null pointer when the picture data is corrupt;
            ' then everything is released and Nothing returned, as for an unreadable header.
            If WebPDecodeBGRInto(p, length, output, bufferSize, data.Stride) = IntPtr.Zero Then
                bitmap.UnlockBits(data)
                bitmap.Dispose()
                Runtime.InteropServices.Marshal.FreeHGlobal(output)
                handle.Free()
                Return Nothing
            End If
            Dim xTemporary_Array(bufferSize - 1) As Byte

            '素直にこのようにする必要があった。例のごとく何が原因かよくわからんわい！！
            Marshal.Copy(output, xTemporary_Array, 0, bufferSize)
            Marshal.Copy(xTemporary_Array, 0, data.Scan0, bufferSize)
            bitmap.UnlockBits(data)
            handle.Free()
            '解放が必要
            Runtime.InteropServices.Marshal.FreeHGlobal(output)
            Return bitmap
        End If
        ' Reached when WebPGetInfo rejects the data as a WebP header.
        handle.Free()
        Return Nothing
    End Function

    ''' <summary>
    ''' フォルダ内（Convert_SubDir_WebP_Flg = 1 ならサブフォルダも）の画像を、同じ名前の.webpに変換する
    ''' </summary>
    ''' <returns>変換した画像の数</returns>
    Public Function Folder_Webp_Convert(FolderName As String) As Integer
        Dim Convert_Count As Integer = 0
        ' Every file is listed and the extension picks what is converted, so existing .webp files
        ' and other types are passed over.
        For Each sFile As String In Directory.GetFiles(FolderName, "*", If(Convert_SubDir_WebP_Flg = 1, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
            Select Case Path.GetExtension(sFile).ToLower
                Case ".jpg", ".jpeg", ".png", ".gif", ".bmp"
                    ' The output is the same path with a .webp extension, so a.png and a.jpg in
                    ' one folder both map to a.webp, and the second is written only when
                    ' overwriting is allowed.
                    Dim Output_FileName As String = Path.ChangeExtension(sFile, ".webp")
                    ' An existing .webp is kept unless overwriting is chosen.
                    If File.Exists(Output_FileName) AndAlso Output_WebP_Overwrite_Flg <> 1 Then Continue For
                    Dim bmpSource As Bitmap = Nothing
                    Try
                        bmpSource = New Bitmap(sFile)
                        Webp_Convert_Encode(bmpSource, Output_FileName)
                    Catch ex As Exception
                        ' A file that cannot be loaded or encoded is skipped, not counted and not
                        ' deleted, while Finally still disposes any bitmap that was loaded.
                        Continue For
                    Finally
                        If bmpSource IsNot Nothing Then bmpSource.Dispose()
                    End Try
                    Convert_Count += 1
                    ' The source goes only after its .webp was written.
                    If Delete_After_WebP_Flg = 1 Then
                        Try
                            File.Delete(sFile)
                        Catch
                        End Try
                    End If
            End Select
            ' DoEvents after each file keeps the window responsive during a long conversion.
            Application.DoEvents()
        Next
        Return Convert_Count
    End Function
End Module
