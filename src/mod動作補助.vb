' Shared helpers for an image tool's main form: a prompt that checks a new prefix, in-place
' negative and rotation of images, choice of output folder, opening a help file, and a recursive
' search that gathers image paths. Get_Rotate_Info turns an EXIF orientation number into a
' RotateFlipType that Rotate_Image then applies, with the two plain flips built from two steps.
' Folder_Files_Check appends into File_Folder_Files_Ary and stops early once
' Folder_search_Stop_Flg is set, while Folder_Files_Check_control locks and unlocks the form
' around such a search. Several routines read and write Form1 and Output_Path directly.
Option Explicit On
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Module mod動作補助
    ''' <summary>
    ''' Collected image paths. Folder_Files_Check only appends, so the caller must create or clear
    ''' the list before a search.
    ''' </summary>
    Public File_Folder_Files_Ary As List(Of String)
    Public Preview_Flg As Byte = 0
    ''' <summary>
    ''' Checked after each file and after each subfolder in Folder_Files_Check. Setting it during a
    ''' search ends the search and unwinds the recursion, and the search yields through
    ''' Application.DoEvents so this can happen.
    ''' </summary>
    Public Folder_search_Stop_Flg As Boolean
    ''' <summary>
    ''' True when the lower-cased runtime directory contains "\mono\" after its first character. It
    ''' is computed once, when the module loads.
    ''' </summary>
    Public Mono_Runtime_Flg As Boolean = System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory().ToLower().IndexOf("\mono\") > 0
    ''' <summary>
    ''' Asks for a new value, with bf_str as the default, and returns it only if it is non-empty, at
    ''' most 20 characters and free of every banned piece. Any failure shows a warning and returns
    ''' bf_str unchanged, so the caller can always assign the result.
    ''' </summary>
    Public Function SaveFileCName_Nado_Change(ByVal bf_str As String, ByVal Bun As String, ByVal Title As String) As String
        Try

            Dim Prohibition_character As String = "\a/a,a;a:a*a?a" & Convert.ToChar(34) & "a<a>a" & Convert.ToChar(124) & "a$a%a#a!a& " & Convert.ToChar(39) & "a@a" & Convert.ToChar(13) & "a" & Convert.ToChar(10) & "a" & Convert.ToChar(0) & "a：a" & Convert.ToChar(255) & "a~a" & Convert.ToChar(254) & "a'a" & Convert.ToChar(63)
            Dim Input As String = modINI関係.InputBox_Show(Bun, Title, bf_str)
            ' The letter "a" is the separator. Pieces come out as single characters, except where
            ' two characters sit together between separators; such a pair matches only as that
            ' pair.
            Dim kinsi_char() As String = Prohibition_character.Split("a")


            If Input = "" Then
                '未入力。今まで通り...
                Return bf_str

            End If

            ' Length counts UTF-16 units, so a 20-character Japanese entry passes and a
            ' 21-character one is refused.
            If Input.Length > 20 Then
                MessageBox.Show(Input & Environment.NewLine & "は、長すぎます。" & Environment.NewLine & "20文字以内で、お願いします。", "文字超過", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Return bf_str

            End If

            For Each wk_name As String In kinsi_char
                ' The comparison is ordinal, so each piece is matched by exact code unit, whatever
                ' the culture.
                If Input.IndexOf(wk_name, StringComparison.Ordinal) >= 0 Then
                    MessageBox.Show(Input & Environment.NewLine & "に、不正な文字『" & wk_name & "』がありました。この文字は、接頭語に使用できません。", "不正文字", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return bf_str

                End If

            Next

            Return Input

        Catch ex As Exception
            MessageBox.Show("接頭文字の変更に失敗しました", "変更失敗", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return bf_str

        End Try
    End Function

    ''' <summary>
    ''' イメージに対して、ネガポジ反転処理を行います。
    ''' </summary>
    ''' <param name="img">処理を行うイメージを指定します。</param>
    ''' <remarks>
    ''' ネガポジ反転したイメージは<paramref name="img"/>に返されます。
    ''' </remarks>
    Public Sub CreateNegativeImage(ByRef img As Image)
        Using Working_img As New Bitmap(img.Width, img.Height)
            Dim canvas As Graphics = Graphics.FromImage(Working_img)
            ' Each colour channel becomes 1 minus itself while alpha is kept. For example, a red
            ' of 0.2 (byte 51) becomes 0.8 (byte 204).
            Dim colorMatrix As New ColorMatrix
            With colorMatrix
                .Matrix00 = -1 'R
                .Matrix11 = -1 'G
                .Matrix22 = -1 'B
                .Matrix33 = 1  'A
                .Matrix40 = 1  'Red
                .Matrix41 = 1  'Green
                .Matrix42 = 1  'Blue
                .Matrix44 = 1  'Alpha
            End With

            '属性を設定する
            Dim attributes As New ImageAttributes
            attributes.SetColorMatrix(colorMatrix)

            '結果を描画する
            canvas.DrawImage(img, _
                               New Rectangle(0, 0, img.Width, img.Height), _
                               0, 0, img.Width, img.Height, _
                               GraphicsUnit.Pixel, _
                               attributes)
            canvas.Dispose()

            ' The caller's original image is disposed and the ByRef variable is pointed at a
            ' clone. Any other reference to the old image is left holding a disposed object.
            If img IsNot Nothing Then img.Dispose()
            img = Nothing

            ' The clone is taken before the Using block ends, so the returned image outlives
            ' Working_img.
            img = CType(Working_img.Clone, Image)
            If Working_img IsNot Nothing Then Working_img.Dispose()

        End Using
    End Sub

    ''' <summary>
    ''' 実際にイメージを回転させます
    ''' </summary>
    ''' <param name="img"></param>
    ''' <param name="Rotate">画像設定の回転（str_Inner_Position）か、EXIFの回転</param>
    ''' <remarks></remarks>
    Public Sub Rotate_Image(ByRef img As Image, ByVal Rotate As System.Drawing.RotateFlipType)
        Select Case Rotate
            Case RotateFlipType.RotateNoneFlipX, RotateFlipType.RotateNoneFlipY
                ' Mono's libgdiplus leaves a 32bpp ARGB picture unflipped by these two, so each is
                ' made of a quarter turn back and the turn-and-flip one number above it.
                img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                ' RotateNoneFlipX is 4, so this step applies 5 (Rotate90FlipX); RotateNoneFlipY is
                ' 6, giving 7 (Rotate270FlipX). The pair runs on every runtime, not only when
                ' Mono_Runtime_Flg is set.
                img.RotateFlip(Rotate + 1)
            Case Else
                img.RotateFlip(Rotate)
        End Select
    End Sub

    Public Sub FolderBrowserDialog_Sub()
        Using FolderDialog1 As New System.Windows.Forms.FolderBrowserDialog()
            FolderDialog1.Description = "出力先フォルダを指定してください。"
            ' Output_Path seeds the dialog only when it names an existing folder; otherwise the
            ' dialog opens at its default.
            If System.IO.Directory.Exists(Output_Path) = True Then
                FolderDialog1.SelectedPath = Output_Path
            End If

            If FolderDialog1.ShowDialog(Form1) = Windows.Forms.DialogResult.OK Then
                Form1.txtOutput_Path.Text = FolderDialog1.SelectedPath
                ' On OK the text box is updated first and Output_Path is read back from it.
                ' Cancelling leaves both unchanged.
                Output_Path = Form1.txtOutput_Path.Text
            End If

        End Using
    End Sub

    ''' <summary>
    ''' ヘルプファイルを開きます
    ''' </summary>
    ''' <param name="Help_FilePath"></param>
    ''' <remarks></remarks>
    Public Sub Help_File_txt_Open(ByVal Help_FilePath As String)
        ' The help file is looked up beside the running assembly, with a backslash joining folder
        ' and name.
        Dim Help_File_Path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\" & Help_FilePath

        If System.IO.File.Exists(Help_File_Path) = True Then
            Dim app As New System.Diagnostics.ProcessStartInfo(Help_File_Path)
            app.UseShellExecute = True
            ' Mono's shell execute on Linux fails before it reaches the desktop's opener, so the file
            ' is handed to xdg-open itself.
            If Environment.OSVersion.Platform = PlatformID.Unix Then app = New System.Diagnostics.ProcessStartInfo("xdg-open", """" & Help_File_Path.Replace("\", "/") & """")
            System.Diagnostics.Process.Start(app)

        Else
            MessageBox.Show("残念ながら、" & Help_FilePath & "ファイルが、見つかりません。", Help_FilePath & "の喪失", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

    ''' <summary>
    ''' JPEGのEXIFの、Orientation情報から、回転用の列挙型を返します。
    ''' </summary>
    ''' <param name="rotate_flg"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Rotate_Info(rotate_flg As Integer) As System.Drawing.RotateFlipType
        ' Maps the EXIF Orientation tag (1 to 8) to the turn that makes the picture upright; for
        ' example, 6 yields Rotate90FlipNone. The value 9 is handled like 8, and 2 and 4 give the
        ' two flips that Rotate_Image builds from two steps.
        Select Case rotate_flg
            Case 3
                Return System.Drawing.RotateFlipType.RotateNoneFlipXY

            Case 6
                Return System.Drawing.RotateFlipType.Rotate90FlipNone

            Case 8, 9
                Return System.Drawing.RotateFlipType.Rotate270FlipNone

            Case 2
                Return System.Drawing.RotateFlipType.RotateNoneFlipX

            Case 4
                Return System.Drawing.RotateFlipType.RotateNoneFlipY

            Case 5
                Return System.Drawing.RotateFlipType.Rotate270FlipY

            Case 7
                Return System.Drawing.RotateFlipType.Rotate90FlipY

            Case Else
                '0(無効値)、1(標準)は、何もしない
                Return System.Drawing.RotateFlipType.RotateNoneFlipNone

        End Select

    End Function

    Public Sub Folder_Files_Check(ByVal FolderName As String, ByRef lbl As Label)
        ' Skips any path containing the Windows folder (where the system has one), the AppData
        ' folder, System Volume Information or $RECYCLE.BIN, along with the whole subtree. These are
        ' case-sensitive substring matches. Where the application-data folder's parent is the home
        ' folder (~/.config on Linux), only the application-data folder itself is skipped.
        Dim AppData_Folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' When the application-data folder's parent is not the profile folder, as on Windows, the
        ' whole parent folder is excluded instead.
        If System.IO.Directory.GetParent(AppData_Folder).ToString <> Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) Then AppData_Folder = System.IO.Directory.GetParent(AppData_Folder).ToString
        ' The excluded folder is the parent of the system folder, so a system folder of
        ' C:\Windows\System32 excludes all of C:\Windows. An empty system-folder path skips that
        ' test.
        If FolderName <> "" AndAlso System.IO.Directory.Exists(FolderName) AndAlso Folder_search_Stop_Flg = False AndAlso _
              (Environment.GetFolderPath(Environment.SpecialFolder.System) = "" OrElse FolderName.IndexOf(System.IO.Directory.GetParent(Environment.GetFolderPath(Environment.SpecialFolder.System)).ToString) < 0) AndAlso _
              FolderName.IndexOf(AppData_Folder) < 0 AndAlso _
              FolderName.IndexOf("System Volume Information") < 0 AndAlso _
              FolderName.IndexOf("$RECYCLE.BIN") < 0 Then
            Dim FolderInfo As New System.IO.DirectoryInfo(FolderName)
            ' Hidden or system folders are skipped together with everything under them. A drive root
            ' reports both and is searched.
            If FolderInfo.Parent IsNot Nothing AndAlso (CBool(FolderInfo.Attributes And FileAttributes.System) = True OrElse _
                      CBool(FolderInfo.Attributes And FileAttributes.Hidden) = True) Then
                FolderInfo = Nothing
                Exit Sub
            End If
            FolderInfo = Nothing

            Dim SearchFolder As New StringBuilder(1023)
            ' The label is updated only when GetShortPathName reports success, and it shows the
            ' text placed in the buffer. An error while setting the label is ignored, so the
            ' search goes on.
            If NativeMethods.GetShortPathName(FolderName, SearchFolder, SearchFolder.Capacity) Then
                Try
                    lbl.Text = SearchFolder.ToString & " を検索中 ..."
                Catch ex As Exception
                End Try
            End If

            ' Yields to the message loop once per folder, so the label repaints and a stop click
            ' can set Folder_search_Stop_Flg.
            Application.DoEvents()
            For Each FilePath As String In System.IO.Directory.GetFiles(FolderName)
                ' The extension is lower-cased, so .JPG and .jpg match alike. A .webp file is
                ' collected only when Webp_dll_x64_flg is set.
                Dim fi As String = System.IO.Path.GetExtension(FilePath).ToLower
                Select Case fi
                    Case ".jpg", ".png", ".gif", ".bmp", ".jpeg"
                        File_Folder_Files_Ary.Add(FilePath)
                    Case ".webp"
                        If Webp_dll_x64_flg = True Then
                            File_Folder_Files_Ary.Add(FilePath)
                        End If
                End Select

                If Folder_search_Stop_Flg = True Then Exit For

            Next
            ' Subfolders are searched depth-first, after all files of this folder have been added,
            ' so the list holds a folder's own images before those of its children.
            For Each FilePath As String In System.IO.Directory.GetDirectories(FolderName)
                Folder_Files_Check(FilePath, lbl)

                If Folder_search_Stop_Flg = True Then Exit For

            Next
        End If

    End Sub

    ''' <summary>
    ''' Start_Enabled True means a search is starting: the stop button shows, and the tabs, the menu
    ''' and three buttons are locked. False hides the stop button and restores the locked controls.
    ''' It also resets the hint label and re-enables the stop button for the next run.
    ''' </summary>
    Public Sub Folder_Files_Check_control(Start_Enabled As Boolean)
        With Form1
            .btnFolder_search_Stop_Flg.Visible = Start_Enabled
            If Start_Enabled = False Then
                .Label13.Text = "※画像ファイル・フォルダを、この画面にＤ＆Ｄしても、処理できます。"
                .btnFolder_search_Stop_Flg.Enabled = True
            End If

            .TabControl1.Enabled = Not (Start_Enabled)
            .MenuStrip1.Enabled = Not (Start_Enabled)
            .Button1.Enabled = Not (Start_Enabled)
            .Button4.Enabled = Not (Start_Enabled)
            .Button8.Enabled = Not (Start_Enabled)
        End With
    End Sub
End Module
