' Takes a list of paths, keeps the image files it can handle, and for each one loads it, turns it
' upright from its JPEG Exif orientation tag if that option is on, resizes it by the configured
' rule, and writes it under a generated name in the chosen format. Moving_Flg stops a second run
' from starting while one is in progress. Resize_Image_FilePath_List holds the work list for one
' run and is set to Nothing at the end. Resize_Image_Make works out the target size,
' Save_FileName_Get and Output_Overwrite_Check build the output path, and Get_Jpg_EncoderInfo
' supplies the JPEG codec for saves at a set quality. A progress form replaces the main form while
' the loop runs.
Imports System.IO

Module modMain
    ''' <summary>
    ''' 選択されたファイルからリサイズをする
    ''' </summary>
    ''' <returns>正常終了なら・処理した画像枚数</returns>
    Public Function File_Resize_Check_and_Start(FilePath() As String) As Integer
        ' Returns -99 without changing anything when a run is already going; each other early exit
        ' clears the flag and returns -1.
        If Moving_Flg = True Then Return -99

        Moving_Flg = True
        If FilePath Is Nothing OrElse FilePath.Length < 1 Then
            Moving_Flg = False
            Return -1
        End If

        'Output_Path設定ファイルがあったとき、そのフォルダが存在しないときは・設定をやり直しをしてもらう
        If Output_Path_Flg <> 1 AndAlso Not Directory.Exists(Output_Path) Then
            '存在しないとき
            If MessageBox.Show("「リサイズ画像の出力先パス」に設定されているフォルダ" & Environment.NewLine _
            & Output_Path & Environment.NewLine _
            & "が、存在しません。" & Environment.NewLine _
            & "再度、設定しなおしてください", "出力先フォルダがありません",
            MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation,
            MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = DialogResult.OK Then
                ' Whether or not a new folder is picked, this call ends here with -1, so the
                ' resize has to be started again.
                FolderBrowserDialog_Sub()
            End If
            Moving_Flg = False
            Return -1
        End If

        ' A list left from an earlier call is emptied and replaced, so each run starts from an
        ' empty list.
        If Resize_Image_FilePath_List IsNot Nothing Then Resize_Image_FilePath_List.Clear() : Resize_Image_FilePath_List = Nothing
        Resize_Image_FilePath_List = New ArrayList()
        ' The cancel flag is reset so that a cancel from an earlier run does not stop this one.
        Output_Image_Make_Cancel_Flg = False
        ' Paths that are not existing files, such as folders or missing entries, are skipped
        ' silently; extensions are compared in lower case, so ".JPG" matches.
        For Each sFile As String In FilePath
            If File.Exists(sFile) Then
                Select Case Path.GetExtension(sFile).ToLower
                    Case ".jpg", ".png", ".gif", ".bmp", ".jpeg"
                        Resize_Image_FilePath_List.Add(sFile)
                    Case ".webp"
                        ' WebP files are accepted only when Webp_dll_x64_Check has set the library
                        ' flag, because they can only be decoded through libwebp.
                        If Webp_dll_x64_flg Then Resize_Image_FilePath_List.Add(sFile)
                End Select
            End If
        Next

        If Resize_Image_FilePath_List.Count < 1 Then
            MessageBox.Show("今回処理できる対応ファイルが見つかりませんでした。", "対象ファイル0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
            MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Moving_Flg = False
            Return -1
        End If

        ' The start confirmation here and the summary at the end appear only when Msgbox_Show_Flg
        ' is 1.
        If Msgbox_Show_Flg = 1 Then
            If MessageBox.Show(Resize_Image_FilePath_List.Count & "個の画像のリサイズを開始します。" & Environment.NewLine _
            & "よろしいですか？", "処理開始の確認",
            MessageBoxButtons.YesNo, MessageBoxIcon.Question,
            MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = DialogResult.No Then
                Moving_Flg = False
                Return -1
            End If
        End If

        ' DoEvents after each step lets the hidden main form and the progress window repaint
        ' before the loop keeps the UI thread busy.
        Form1.Visible = False
        Application.DoEvents()
        frm処理進行表示.Show()
        Application.DoEvents()
        frm処理進行表示.BringToFront()
        Application.DoEvents()
        With frm処理進行表示.ProgressBar1
            .Minimum = 0
            ' Maximum is the file count, so Value rises from 0 to that count as files finish.
            .Maximum = Resize_Image_FilePath_List.Count
            .Value = 0
            frm処理進行表示.Label1.Text = "処理ページ数：" & .Value.ToString & "／" & .Maximum.ToString
        End With

        ' st_counter starts at 1: it numbers the output names in Save_FileName_Get and, less one,
        ' counts the files handled so far.
        Dim st_counter As Integer = 1
        Dim Save_Failed_Count As Integer = 0
        For Each sFile As String In Resize_Image_FilePath_List
            Dim bmpOriginal As Bitmap = Nothing
            Dim flg_Success As Boolean = False
            Try
                ' The file is opened read-only with read sharing; for WebP the decoder reads from
                ' this stream, and when ExifOrientation_Flg is 1 it is read again for the header
                ' bytes.
                Using stFile As New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.Read)
                    If sFile.ToLower.EndsWith(".webp") Then
                        ' Webp_Convert_Decode returns Nothing for unreadable data;
                        ' Resize_Image_Make then fails on the missing bitmap and returns the
                        ' unreadable-file marker image, which is saved in its place.
                        bmpOriginal = Webp_Convert_Decode(Nothing, stFile)
                    Else
                        ' A bitmap reads its stream as long as it lives, so it gets a copy of the file
                        ' in memory that stays open after stFile is closed.
                        bmpOriginal = New Bitmap(New MemoryStream(File.ReadAllBytes(sFile)))
                    End If
                    'Exif情報から回転情報を取得して回転する（JPEGのコメント情報後なら）
                    Try
                        ' Only the first 1001 bytes are examined, so any out-of-range index in the
                        ' parsing below ends in the empty Catch and leaves the picture as loaded.
                        If ExifOrientation_Flg = 1 Then
                            Dim bExif(1000) As Byte
                            Dim Img_Exif_Result As Short = 0
                            Dim Out_RotateFlipType As System.Drawing.RotateFlipType = RotateFlipType.RotateNoneFlipNone    'RotatenoneFlipnone 
                            ' Decoding a WebP moved the stream position, so it is rewound before
                            ' the header bytes are read.
                            stFile.Seek(0, SeekOrigin.Begin)
                            stFile.Read(bExif, 0, bExif.Length)
                            ' bmpOriginal no longer needs the stream here: it holds either its own
                            ' memory copy of the file or decoded pixels.
                            stFile.Close()
                            '最初の2バイト（FF D8）ならjpeg
                            If bExif(0) = &HFF And bExif(1) = &HD8 Then
                                ' The scan looks for an FF E1 (APP1) marker at the first 51
                                ' offsets; the two-byte segment length follows the marker, so
                                ' "Exif" starts at marker + 4.
                                For stCheck_Pos = 0 To 50
                                    'メーカー情報を捜す（0xE1に続いて"Exif"という単語が見つかる）
                                    If bExif(stCheck_Pos) = &HFF And bExif(stCheck_Pos + 1) = &HE1 Then

                                        Dim baIsExif(3) As Byte
                                        Dim objExif As Short

                                        Array.Copy(bExif, stCheck_Pos + 4, baIsExif, 0, baIsExif.Length)
                                        If System.Text.Encoding.UTF8.GetString(baIsExif) = "Exif" Then

                                            ' Offsets are counted from the TIFF header at marker +
                                            ' 10 (2 marker bytes, 2 length bytes, 6 for "Exif" and
                                            ' its two padding bytes); for example, with APP1 at
                                            ' offset 2 the TIFF header starts at byte 12, and
                                            ' every IFD offset is added to 12.
                                            Dim intExifAddr As Integer
                                            Dim blnMotorolla As Boolean

                                            'Exif Header位置から始まるAPP1データの先頭位置を算出
                                            intExifAddr = stCheck_Pos + 10

                                            'Exif Header直後の6バイトを非圧縮TIFFヘッダとしてアクセス
                                            '(Exif Header + 6 = TIFFヘッダの先頭となる)

                                            'TIFFヘッダ（リトルエンディアンは[49][49]、ビッグエンディアンは[4D][4D]から始まる）
                                            blnMotorolla = Not (bExif(intExifAddr) = &H49 And bExif(intExifAddr + 1) = &H49)

                                            ' Bytes 4 to 7 of the TIFF header hold the offset of
                                            ' the first IFD; for a big-endian "MM" header they are
                                            ' reversed so that BitConverter, which reads in the
                                            ' machine's little-endian order, gets the right value.
                                            baIsExif = New Byte(3) {}
                                            Array.Copy(bExif, intExifAddr + 4, baIsExif, 0, baIsExif.Length)
                                            If blnMotorolla = True Then
                                                Array.Reverse(baIsExif)
                                            End If

                                            'IFDまでのオフセット取得
                                            intExifAddr += BitConverter.ToInt32(baIsExif, 0)

                                            'IFD数取得
                                            baIsExif = New Byte(1) {}
                                            ' The first two bytes of the IFD give how many 12-byte
                                            ' entries follow.
                                            Array.Copy(bExif, intExifAddr, baIsExif, 0, baIsExif.Length)
                                            If blnMotorolla Then
                                                Array.Reverse(baIsExif)
                                            End If

                                            objExif = BitConverter.ToInt16(baIsExif, 0)

                                            'IFD個数からIFDの位置を算出
                                            intExifAddr += 2

                                            'IFD内から回転情報を捜す
                                            For stLoop As Integer = intExifAddr To intExifAddr + objExif * 12 Step 12
                                                '2バイトを取得してIFDタグを得る
                                                baIsExif = New Byte(1) {}
                                                ' Each IFD entry is 12 bytes (2 tag, 2 type, 4
                                                ' count, 4 value), so the loop steps from one tag
                                                ' field to the next.
                                                Array.Copy(bExif, stLoop, baIsExif, 0, baIsExif.Length)

                                                If blnMotorolla Then
                                                    Array.Reverse(baIsExif)
                                                End If

                                                ' Tag 0x112 is Orientation; its SHORT value sits 8
                                                ' bytes into the entry, so an entry at byte 22 has
                                                ' its value at byte 30.
                                                If BitConverter.ToInt16(baIsExif, 0) = &H112 Then
                                                    stLoop += 2 + 2 + 4
                                                    '2バイトを取得して回転情報を得る
                                                    baIsExif = New Byte(1) {}
                                                    Array.Copy(bExif, stLoop, baIsExif, 0, baIsExif.Length)

                                                    If blnMotorolla Then
                                                        Array.Reverse(baIsExif)
                                                    End If
                                                    ' If no Orientation tag is found, Img_Exif_Result
                                                    ' stays 0 when it reaches Get_Rotate_Info.
                                                    Img_Exif_Result = BitConverter.ToInt16(baIsExif, 0)
                                                    Exit For
                                                End If

                                            Next stLoop
                                            'Exif情報回転角度より・システム規定の角度を得る
                                            Out_RotateFlipType = Get_Rotate_Info(Img_Exif_Result)
                                            ' The marker scan stops at the first Exif APP1
                                            ' segment, whether or not that segment held an
                                            ' orientation tag.
                                            Exit For
                                        End If
                                    End If
                                Next stCheck_Pos
                                'ここに回転処理をかく
                                If Out_RotateFlipType <> RotateFlipType.RotateNoneFlipNone Then
                                    ' The rotation is done on a copy, the original is disposed,
                                    ' and a clone of the rotated copy becomes bmpOriginal before
                                    ' the Using block disposes the copy.
                                    Using bmpRotate As New Bitmap(bmpOriginal)
                                        Rotate_Image(bmpRotate, Out_RotateFlipType)
                                        bmpOriginal.Dispose()
                                        bmpOriginal = Nothing
                                        bmpOriginal = bmpRotate.Clone
                                    End Using
                                End If
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End Using

                ' Resize_Image_Make catches its own errors and returns the marker image instead,
                ' so this line does not throw for a bad source.
                Dim bmpResult As Bitmap = Resize_Image_Make(bmpOriginal)

                'bmpResultを画像にする
                Dim sSavePath As String = Save_FileName_Get(sFile, st_counter)
                ' With Output_Path_Flg at 1 the output goes next to the source, otherwise into
                ' Output_Path; the extension is added later for each format.
                Dim SaveFile As String = Path.Combine(If(Output_Path_Flg = 1, Path.GetDirectoryName(sFile), Output_Path), sSavePath)
                Try

                    ' Format codes are 0 BMP, 1 JPEG, 2 GIF, 3 PNG and 4 WebP; with
                    ' Output_Image_Format_Flg at 0 the source extension decides, so .bmp and any
                    ' unlisted extension give BMP, as does a fixed Output_Image_Format outside 1
                    ' to 4.
                    Dim Result_Output_Image_Formart As Byte = 0
                    If Output_Image_Format_Flg = 0 Then
                        Select Case Path.GetExtension(sFile).ToLower
                            Case ".jpg", ".jpeg"
                                Result_Output_Image_Formart = 1
                            Case ".gif"
                                Result_Output_Image_Formart = 2
                            Case ".png"
                                Result_Output_Image_Formart = 3
                            Case ".webp"
                                Result_Output_Image_Formart = 4
                            Case Else
                                Result_Output_Image_Formart = 0
                        End Select
                    Else
                        Result_Output_Image_Formart = Output_Image_Format
                    End If
                    Select Case Result_Output_Image_Formart
                        Case 1
                            ' Output_Overwrite_Check may return a different name to avoid an
                            ' existing file, so SaveFile is replaced before the save and before
                            ' the delete check below.
                            SaveFile = Output_Overwrite_Check(SaveFile & ".jpg")
                            ' A quality setting of 0 or less, or over 100, is replaced by 85, and
                            ' the shared setting keeps that value afterwards.
                            If Jpg_Quality_Flg <= 0 OrElse 100 < Jpg_Quality_Flg Then Jpg_Quality_Flg = 85
                            Dim Jpeg_Encoder_Parameter As New System.Drawing.Imaging.EncoderParameters(1)
                            Dim Jpeg_Quality As New System.Drawing.Imaging.EncoderParameter(Drawing.Imaging.Encoder.Quality,
                                                                                            CLng(Jpg_Quality_Flg))
                            Jpeg_Encoder_Parameter.Param(0) = Jpeg_Quality
                            'jpegで保存
                            Dim ImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo = Get_Jpg_EncoderInfo()
                            ' When no JPEG encoder is found, the image is saved with the default
                            ' JPEG quality instead.
                            If ImageCodecInfo IsNot Nothing Then
                                bmpResult.Save(SaveFile, ImageCodecInfo, Jpeg_Encoder_Parameter)
                            Else
                                bmpResult.Save(SaveFile, System.Drawing.Imaging.ImageFormat.Jpeg)
                            End If
                        Case 2
                            SaveFile = Output_Overwrite_Check(SaveFile & ".gif")
                            'gifで保存
                            bmpResult.Save(SaveFile, System.Drawing.Imaging.ImageFormat.Gif)
                        Case 3
                            SaveFile = Output_Overwrite_Check(SaveFile & ".png")
                            'pngで保存
                            bmpResult.Save(SaveFile, System.Drawing.Imaging.ImageFormat.Png)
                        Case 4
                            SaveFile = Output_Overwrite_Check(SaveFile & ".webp")
                            'webpで保存
                            Webp_Convert_Encode(bmpResult, SaveFile)
                        Case Else
                            SaveFile = Output_Overwrite_Check(SaveFile & ".bmp")
                            'bmpで保存
                            If Mono_Runtime_Flg OrElse Direct_Bitmpa_File_Create_Flg = 1 Then
                                Dim bmpDirect_Bitmpa_File_Create As New Bitmap(bmpResult)
                                Direct_Bitmpa_File_Create(bmpDirect_Bitmpa_File_Create, SaveFile)
                            Else
                                bmpResult.Save(SaveFile, System.Drawing.Imaging.ImageFormat.Bmp)
                            End If
                    End Select
                    ' Reached only when no save step threw; this flag controls whether the source
                    ' may be deleted.
                    flg_Success = True
                Catch
                    ' A failed save still advances st_counter below, so it is counted here and
                    ' taken off the totals shown and returned.
                    Save_Failed_Count += 1
                End Try

                If bmpOriginal IsNot Nothing Then bmpOriginal.Dispose()
                bmpOriginal = Nothing
                If bmpResult IsNot Nothing Then bmpResult.Dispose()
                bmpResult = Nothing
                ' The source is deleted only after a successful save, when the setting asks for
                ' it, and when the output path differs from it; for example, photo.jpg resized
                ' into its own folder under its own name with overwriting on gives SaveFile equal
                ' to sFile, so the file is kept.
                If flg_Success AndAlso sFile <> SaveFile AndAlso DelMotoImageFile_Flg = 1 Then
                    Try
                        File.Delete(sFile)
                    Catch

                    End Try
                End If

                st_counter += 1
                ' Cancel is checked once each file is finished, so the file in hand is always
                ' completed first, and the progress bar is not updated for it.
                If Output_Image_Make_Cancel_Flg Then Exit For

                Try
                    With frm処理進行表示.ProgressBar1
                        .Value = st_counter - 1
                        frm処理進行表示.Label1.Text = "処理ページ数：" & .Value.ToString & "／" & .Maximum.ToString
                    End With
                Catch ex As Exception
                End Try
            Catch
                ' An error outside the inner handlers, such as failing to open or read the file,
                ' skips it before st_counter is raised, so it is neither numbered nor counted.
                Continue For
            End Try
            Application.DoEvents()
        Next

        ' The main form comes back and the progress form closes whether or not the summary dialog
        ' follows.
        Form1.Visible = True
        frm処理進行表示.Close()
        Application.DoEvents()

        If Msgbox_Show_Flg = 1 Then
            ' TopMost is switched on and off around SetForegroundWindow so that the summary comes
            ' up in front of other windows.
            Form1.Activate()
            Form1.TopMost = True
            NativeMethods.SetForegroundWindow(Form1.Handle)
            Form1.TopMost = False
            ' st_counter starts at 1, so st_counter - 1 is the number of files counted; those whose
            ' save failed are taken off.
            If MessageBox.Show(Form1, st_counter - 1 - Save_Failed_Count & "個の画像のリサイズが終了しました。" &
                If(Output_Path_Flg = 0, Environment.NewLine & Output_Path & Environment.NewLine & "に、出力しました。", "") &
                Environment.NewLine & "出力先のフォルダを開きますか？", "処理終了",
                MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' When outputs go next to their sources, the folder of the first listed file is
                ' opened; otherwise Output_Path is opened.
                If Resize_Image_FilePath_List IsNot Nothing Then
                    Dim st_Folder As String = Resize_Image_FilePath_List(0)
                    If File.Exists(st_Folder) OrElse Not Directory.Exists(st_Folder) Then
                        If File.Exists(st_Folder) Then
                            st_Folder = Path.GetDirectoryName(st_Folder)
                        End If
                    End If

                    ' On Unix the path is quoted so that xdg-open receives it as one argument;
                    ' elsewhere UseShellExecute lets the shell open the folder path.
                    If Environment.OSVersion.Platform = PlatformID.Unix Then
                        ' As in Help_File_txt_Open, Mono on Linux needs xdg-open started itself.
                        System.Diagnostics.Process.Start("xdg-open", """" & If(Output_Path_Flg = 1, st_Folder, Output_Path) & """")
                    Else
                        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(If(Output_Path_Flg = 1, st_Folder, Output_Path)) With {
                        .UseShellExecute = True
                        })
                    End If
                End If
            End If
        End If
        ' The list is set to Nothing at the end, so it is Nothing between runs.
        If Resize_Image_FilePath_List IsNot Nothing Then
            Resize_Image_FilePath_List.Clear()
            Resize_Image_FilePath_List = Nothing
        End If
        Moving_Flg = False
        ' For example, with five files where one cannot be opened and one fails to save,
        ' st_counter ends at 5 and the result is 5 - 1 - 1 = 3.
        Return st_counter - 1 - Save_Failed_Count
    End Function
    ''' <summary>
    ''' 画像のリサイズを行う
    ''' </summary>
    ''' <param name="Moto_Image">リサイズする元画像</param>
    ''' <returns>リサイズ後の画像・失敗なら読み込めなかったファイルの標識画像</returns>
    Public Function Resize_Image_Make(Moto_Image As Bitmap) As Bitmap
        Try
            Dim Out_Wid As Integer, Out_Hei As Integer
            ' Modes are 5 long side, 1 percent, 2 width, 3 height, 4 unchanged, and any other
            ' value a fixed width and height; for example, 4000×3000 with a long side of 1600
            ' gives width 1600 and height 3000*1600\4000 = 1200.
            Select Case Output_Resize_Flg
                Case 5 '長辺指定
                    If Moto_Image.Width >= Moto_Image.Height Then
                        Out_Wid = Output_chohen
                    Else
                        Out_Hei = Output_chohen
                        ' For a portrait picture the long side is the height, so the jump skips
                        ' height_shitei and only works out the width from the height.
                        GoTo height_ritsu_tukaukyoushi
                    End If
                Case 1 'パーセント
                    ' Multiplying before the integer division keeps precision: 1920*50\100 = 960.
                    Out_Wid = Moto_Image.Width * Output_Percent \ 100
                    Out_Hei = Moto_Image.Height * Output_Percent \ 100
                    GoTo kijuni_wa_high_desu
                Case 2 '幅
                    Out_Wid = Output_width
                Case 3 '高さ
                    GoTo height_shitei
                Case 4 '触らない
                    Out_Wid = Moto_Image.Width
                    Out_Hei = Moto_Image.Height
                    GoTo kijuni_wa_high_desu
                Case Else '幅と高さをそのまま指定
                    GoTo width_height_shitei
            End Select

            '幅から縦横比を維持して高さを求める
            Out_Hei = Moto_Image.Height * Out_Wid \ Moto_Image.Width
            ' Only width mode and landscape long-side mode reach this point, with the height
            ' derived from the width.
            GoTo kijuni_wa_high_desu
' Height mode takes the height from settings and then falls through to work out the width.
height_shitei:
            Out_Hei = Output_height
height_ritsu_tukaukyoushi:
            '高さから縦横比を維持して幅を求める
            Out_Wid = Moto_Image.Width * Out_Hei \ Moto_Image.Height
            GoTo kijuni_wa_high_desu
width_height_shitei:
            Out_Wid = Output_width
            Out_Hei = Output_height
kijuni_wa_high_desu:

            ' Each side is kept at 3 pixels or more; for example, a 10×1000 picture at 10 percent
            ' gives 1×100, which becomes 3×100.
            If Out_Wid <= 2 Then
                Out_Wid = 3
            End If
            If Out_Hei <= 2 Then
                Out_Hei = 3
            End If
            ' The canvas starts as the base resource stretched to the target size, and the picture
            ' is then drawn over it.
            ' Each read of the resource gives a new bitmap, which is released once copied.
            Dim bmpBase As Bitmap = My.Resources.下地データ_透過_
            Dim bmpNewImage As New Bitmap(bmpBase, Out_Wid, Out_Hei)
            bmpBase.Dispose()
            ' The whole source is drawn scaled to fill the canvas, so in the fixed
            ' width-and-height mode it is stretched to exactly that size.
            Using grRewrite As Graphics = Graphics.FromImage(bmpNewImage)

                '画像品質の設定をする
                grRewrite.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality '画像を滑らかに描画する
                grRewrite.PixelOffsetMode = System.Drawing.Drawing2D.PixelOffsetMode.HighQuality 'ピクセルオフセットモードを高品質に設定する
                grRewrite.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic '補間方法として高品質双三次補間を指定する
                '指定点（ここで挟まれる処理がない方が画像が乱れない）
                grRewrite.DrawImage(Moto_Image, 0, 0, bmpNewImage.Width, bmpNewImage.Height)
                If grRewrite IsNot Nothing Then grRewrite.Dispose()
            End Using

            ' A nonzero value rotates or flips the resized picture; 0 is RotateNoneFlipNone and
            ' leaves it as drawn.
            If str_Inner_Position <> 0 Then
                Rotate_Image(bmpNewImage, str_Inner_Position)
            End If

            If Negative_Image_Flg = 1 Then
                CreateNegativeImage(bmpNewImage)
            End If

            Return bmpNewImage

        Catch ex As Exception
            ' Any failure, including a source of Nothing, gives this marker resource for the
            ' caller to save in place of throwing.
            Return My.Resources.読み込めなかったファイル標識
        End Try
    End Function

    ''' <summary>
    ''' Holds the paths taken for the current run; it is Nothing outside a run.
    ''' </summary>
    Public Resize_Image_FilePath_List As ArrayList
    ''' <summary>
    ''' Read after each file in the resize loop; when True, the run ends after the file in hand.
    ''' </summary>
    Public Output_Image_Make_Cancel_Flg As Boolean = False
    ''' <summary>
    ''' True while File_Resize_Check_and_Start is running; a call made during that time returns -99.
    ''' </summary>
    Private Moving_Flg As Boolean = False
    ''' <summary>
    ''' 出力保存するファイル名（ファイル名のないファイル名用の残量態様）を決定する
    ''' </summary>
    ''' <param name="FineName">元画像のフルパス</param>
    ''' <param name="counter">番号（ファイル名のないファイル名用）</param>
    Public Function Save_FileName_Get(FineName As String, counter As Integer) As String
        ' The name is joined from: the counter first (NoName_Pos 0), custom text first (CName_Pos
        ' 0), the new name or the source name, custom text after (CName_Pos 1), the date with
        ' slashes turned into underscores (CName_Pos 2), an underscore between the date and a
        ' trailing counter, and the counter last (NoName_Pos 1); for example, with 3 digits,
        ' counter 7 and NoName_Pos 1, "IMG_01.jpg" gives "IMG_01007".
        Return (If(SaveFileNoName_Flg = 1 And SaveFileNoName_Pos = 0,
                   counter.ToString(New String("0"c, SaveFileNoName_Keta)), "")) _
        & (If(SaveFileCName_Flg = 1 And SaveFileCName_Pos = 0, SaveFileCName, "")) _
        & (If(SaveFileNewName_Flg = 1, SaveFileNewName, Path.GetFileNameWithoutExtension(FineName))) _
        & (If(SaveFileCName_Flg = 1 And SaveFileCName_Pos = 1, SaveFileCName, "")) _
        & (If(SaveFileCName_Flg = 1 And SaveFileCName_Pos = 2, "_" & DateTime.Now.ToShortDateString.Replace("/", "_"), "")) _
        & (If(SaveFileNoName_Flg = 1 And SaveFileNoName_Pos = 1 And SaveFileCName_Flg = 1 And SaveFileCName_Pos = 2, "_", "")) _
        & (If(SaveFileNoName_Flg = 1 And SaveFileNoName_Pos = 1, counter.ToString(New String("0"c, SaveFileNoName_Keta)), ""))
    End Function
    ''' <summary>
    ''' 上書きチェックされているときは上書き、されていないときは上書き対策システムを適用して返す
    ''' </summary>
    ''' <param name="FileName">保存するファイル名</param>
    ''' <returns>今回のファイル保存での最善ファイル名</returns>
    Public Function Output_Overwrite_Check(FileName As String) As String
        ' A unique name is used when overwriting is off, or when a fixed new name has no counter,
        ' because every file would then get the same name.
        If (SaveFileNewName_Flg = 1 AndAlso SaveFileNoName_Flg = 0) _
            OrElse Output_Overwrite_Flg <> 1 Then
            '上書きOFF
            If Not File.Exists(FileName) Then Return FileName

            '上書き回避のため・同名ファイルを作成して回避
            Dim counter As Integer = 0
            Dim str_First As String = Path.Combine(Path.GetDirectoryName(FileName),
                                                   Path.GetFileNameWithoutExtension(FileName) & "[")
            Dim sTmp As String = ""
            Try
                Do
                    ' For example, when out.jpg exists, out[000].jpg, out[001].jpg and so on are
                    ' tried, and the first that does not exist is returned.
                    sTmp = str_First & counter.ToString("000") & "]" & Path.GetExtension(FileName)
                    counter += 1
                Loop While File.Exists(sTmp)
            Catch ex As Exception
            End Try
            Return sTmp
        Else
            '上書きON
            Return FileName
        End If
    End Function
    ''' <summary>
    ''' Jpegのエンコーダー定義情報を取得する
    ''' </summary>
    Public Function Get_Jpg_EncoderInfo() As System.Drawing.Imaging.ImageCodecInfo
        ' Returns the first installed encoder whose format is JPEG, or Nothing, in which case the
        ' caller saves with ImageFormat.Jpeg.
        Dim encorder As Imaging.ImageCodecInfo() = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        For Each e As System.Drawing.Imaging.ImageCodecInfo In encorder
            If e.FormatID = Imaging.ImageFormat.Jpeg.Guid Then
                Return e
            End If
        Next
        Return Nothing
    End Function
End Module
