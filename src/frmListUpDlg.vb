' Lets the user build and reorder the list of image files that a later resize step processes in
' list order. The list is restored from the List_Item section of the ini file on load and written
' back, with a copy put in the shared Resize_Image_FilePath_List, when OK is chosen. Files come in
' through an open-file dialog, a folder picker (top level only) or dropping onto the form. A drop
' is handled in two stages: the DragDrop handler stores the paths and starts a one-shot timer, and
' the timer tick scans them while the stop button can set Folder_search_Stop_Flg. Selecting an
' entry shows a preview, and List_Label keeps the count and position labels and that preview in
' step with every change.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class frmListUpDlg

#Region " フレームスタイルの変更・API定義 "
    ''' <summary>
    ''' Index -20 asks GetWindowLong/SetWindowLong for the extended window style; the two bits below
    ''' are OR-ed into it for the list box in the Load handler.
    ''' </summary>
    Const GWL_EXSTYLE As Integer = -20
    Const WS_EX_RIGHT As Integer = &H1000          ' 右寄せ
    Const WS_EX_RTLREADING As Integer = &H2000      ' 右横書き

    <DllImport("user32.dll", EntryPoint:="GetWindowLongA", _
          SetLastError:=True, CharSet:=CharSet.Ansi, _
          ExactSpelling:=True)> _
    Private Shared Function GetWindowLong(ByVal hwnd As IntPtr, _
                                          ByVal nIndex As Integer) _
                                          As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="SetWindowLongA", _
            SetLastError:=True, CharSet:=CharSet.Ansi, _
            ExactSpelling:=True)> _
         Private Shared Function SetWindowLong(ByVal hwnd As IntPtr, _
                                               ByVal nIndex As Integer, _
                                               ByVal dwNewLong As Integer) _
                                               As Integer
    End Function
#End Region

    ''' <summary>
    ''' Marks the end of the saved list and is also the default returned for a missing key, so
    ''' reading stops either at the written marker or at the first absent index.
    ''' </summary>
    Private Const item_stop_str As String = "***"

    Private Sub frmListUpDlg_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.DestroyHandle()
        Dispose()
    End Sub

    ''' <summary>
    ''' Stops a pending timer first, so Do_D_D_Timer_Tick_Sub cannot fire on controls that are
    ''' disposed in the following steps.
    ''' </summary>
    Private Sub frmListUpDlg_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If D_D_Timer IsNot Nothing Then
            D_D_Timer.Enabled = False
            D_D_Timer.Dispose()
            D_D_Timer = Nothing
        End If
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If
        If PictureBox1 IsNot Nothing Then
            PictureBox1.Dispose()
            PictureBox1 = Nothing
        End If

        ListBox1.Dispose()
        ListBox1 = Nothing

        Button1.Dispose()
        Button1 = Nothing

    End Sub
    ''' <summary>
    ''' Holds the dropped paths from the DragDrop event until the timer tick scans them; it is reset
    ''' to Nothing once they are processed.
    ''' </summary>
    Private D_D_GetString() As String
    ''' <summary>
    ''' Only records the drop and locks the UI; the scan is deferred to the timer tick so the drop
    ''' event returns at once.
    ''' </summary>
    Private Sub frmListUpDlg_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            ' Each drop starts with a fresh result list and a cleared stop flag, so results and a
            ' stop request from an earlier drop do not carry over.
            If File_Folder_Files_Ary IsNot Nothing Then
                File_Folder_Files_Ary.Clear()
            End If
            File_Folder_Files_Ary = Nothing
            File_Folder_Files_Ary = New List(Of String)
            D_D_GetString = Nothing
            Folder_search_Stop_Flg = False
            D_D_GetString = CType(e.Data.GetData(DataFormats.FileDrop), String())

            Panel1.Visible = False
            ListBox1.Enabled = False
            MenuStrip1.Enabled = False
            btnFolder_search_Stop_Flg.Visible = True
            ' Paired with EndUpdate at the end of Do_D_D_Timer_Tick_Sub, which runs whether or not
            ' the scan throws.
            ListBox1.BeginUpdate()

            ' A 10 ms timer runs the scan on the UI thread shortly after the drop completes.
            D_D_Timer = New Timer
            AddHandler D_D_Timer.Tick, AddressOf Do_D_D_Timer_Tick_Sub
            D_D_Timer.Interval = 10
            D_D_Timer.Enabled = True

        Catch ex As Exception
        End Try
    End Sub
    Private D_D_Timer As Timer
    ''' <summary>
    ''' Runs once per drop: the timer disables and disposes itself first, then each dropped path is
    ''' scanned and the matches are merged into the list box.
    ''' </summary>
    Private Sub Do_D_D_Timer_Tick_Sub()
        Try
            D_D_Timer.Enabled = False
            D_D_Timer.Dispose()
            D_D_Timer = Nothing

            If D_D_GetString.Length > 0 Then
                For Each buff As String In D_D_GetString
                    ' A path that is not a file but is an existing directory is treated as a
                    ' folder; anything else is kept only if its extension is an accepted image
                    ' type.
                    If Not IO.File.Exists(buff) AndAlso IO.Directory.Exists(buff) Then
                        'サブフォルダを検索するメソッドを呼び出す
                        Folder_Files_Check(buff, Label5)
                    Else
                        ' The extension is lower-cased first, so for example "B.JPG" gives ".jpg"
                        ' and is accepted; ".webp" counts only when Webp_dll_x64_flg is set.
                        Dim ex As String = System.IO.Path.GetExtension(buff).ToLower()
                        If ex = ".jpg" OrElse _
                            ex = ".jpeg" OrElse _
                            ex = ".bmp" OrElse _
                            ex = ".gif" OrElse _
                            ex = ".png" OrElse _
                            (ex = ".webp" AndAlso Webp_dll_x64_flg) Then
                            File_Folder_Files_Ary.Add(buff)
                        End If
                    End If

                    ' The stop flag is checked after each dropped path, so a stop request ends the
                    ' loop over the remaining paths.
                    If Folder_search_Stop_Flg Then Exit For
                Next
                ' Found files are added only when the scan was not stopped; after a stop, nothing
                ' collected by this drop reaches the list box.
                If File_Folder_Files_Ary.Count > 0 AndAlso Folder_search_Stop_Flg = False Then

                    For Each File_Path As String In File_Folder_Files_Ary
                        ' Paths already in the list box are skipped, so dropping the same file
                        ' twice leaves a single entry.
                        If ListBox1.Items.IndexOf(File_Path) < 0 Then
                            ListBox1.Items.Add(File_Path)
                        End If
                        If Folder_search_Stop_Flg Then
                            MessageBox.Show("検索が中止されました。", "検索中止", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

                            Exit For
                        End If
                    Next

                Else
                    If Folder_search_Stop_Flg Then
                        MessageBox.Show("検索が中止されました。", "検索中止", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
                    End If
                End If
                If File_Folder_Files_Ary IsNot Nothing Then
                    File_Folder_Files_Ary.Clear()
                End If
                File_Folder_Files_Ary = Nothing
            End If
            D_D_GetString = Nothing
            ' Passing True also clears any preview, because the position labels are refreshed
            ' after the list changed.
            List_Label(True)

        Catch ex As Exception
        End Try

        ' These restore steps sit outside the Try, so the UI is unlocked and the stop button reset
        ' even when the scan throws.
        ListBox1.EndUpdate()
        Panel1.Visible = True
        ListBox1.Enabled = True
        MenuStrip1.Enabled = True
        Label5.Text = "■この窓へ、ファイル・フォルダの、D＆Dも、可能です"
        btnFolder_search_Stop_Flg.Visible = False
        btnFolder_search_Stop_Flg.Enabled = True
    End Sub
    Private Sub frmListUpDlg_DragEnter(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.DragEventArgs) _
            Handles MyBase.DragEnter
        'ファイルがドラッグされている場合、カーソルを変更する*************
        On Error GoTo L_END
        ' Only a file drop on an enabled form shows the copy cursor; the form is disabled while
        ' previewing, sorting or saving, so drops are refused then.
        If e.Data.GetDataPresent(DataFormats.FileDrop) AndAlso Me.Enabled Then
            e.Effect = DragDropEffects.Copy
            Exit Sub
        End If
' Any error while checking the data also falls through to no effect.
L_END:
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub frmListUpDlg_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim u As Integer
        ' Title and icon are set inside their own Try so that a failure there does not prevent the
        ' list from loading.
        Try
            Me.Text = System.Windows.Forms.Application.ProductName & " " & "リストアップ画面"
            Me.Icon = My.Resources._2010_11_03_mem_20

        Catch ex As Exception
        End Try

        ' ラベル表示
        Label1.Text = "リサイズ一覧対象リスト"
        Label4.Text = "●ここでのリストの並びの順番で、リサイズ処理を行います"
        Label6.Text = ""

        ' リストクリア
        ListBox1.Items.Clear()
        ' Reads keys "0", "1", ... in turn; saved entries whose files no longer exist are skipped,
        ' but reading continues with the next index.
        Dim loop_cnt As Integer = 0
        Dim Buf2 As String
        Do
            Buf2 = GetIni("List_Item", loop_cnt.ToString, item_stop_str, ini_FileName)
            If Buf2 = item_stop_str OrElse Buf2 = "" Then
                Exit Do
            End If
            If IO.File.Exists(Buf2) Then
                ListBox1.Items.Add(Buf2)
            End If
            loop_cnt += 1
        Loop
        List_Label(True)

        Button2.BackColor = Color.Linen

        '右詰め＋読み方：右から左
        u = GetWindowLong(ListBox1.Handle, GWL_EXSTYLE)
        u = u Or WS_EX_RTLREADING Or WS_EX_RIGHT
        SetWindowLong(ListBox1.Handle, GWL_EXSTYLE, u)

    End Sub

    ''' <summary>
    ''' Shuffles in place by swapping from the end: with 3 items, i=2 swaps index 2 with a random
    ''' index 0..2, then i=1 swaps index 1 with 0..1, and the loop stops at i=1.
    ''' </summary>
    Public Sub RandomOrder(ByRef arrList As ArrayList)
        Dim rnd As New Random()
        Dim i As Integer
        Dim tmp As Object
        Dim n As Integer

        i = arrList.Count
        While i > 1
            ' カウントを 1 減らす
            i -= 1
            ' 0 から i までの整数乱数を発生させる
            n = rnd.Next(i + 1)

            ' 配列要素の入れ替え
            tmp = arrList(n)
            arrList(n) = arrList(i)
            arrList(i) = tmp
        End While
    End Sub

    ''' <summary>
    ''' Set while several items are removed, so each removal does not trigger loading a preview.
    ''' </summary>
    Private ListBox1_SuspendLayout_Flg As Boolean = False
    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1_SuspendLayout_Flg = True Then Return
        Try
            ' Shows the 1-based position; with no selection, -1 + 1 shows 0.
            Label3.Text = ListBox1.SelectedIndex + 1
            If ListBox1.SelectedIndex >= 0 AndAlso IO.File.Exists(CStr(ListBox1.SelectedItem)) Then
                Label6.Text = CStr(ListBox1.SelectedItem)
                ' The form is disabled while the image loads, and DoEvents lets that disabled
                ' state paint before the possibly slow decode.
                Me.Enabled = False
                Application.DoEvents()
                Try
                    ' The previous file's preview is released first.
                    If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()

                    If ListBox1.SelectedItem.ToString.ToLower.EndsWith(".webp") Then
                        'WebP変換 基本コード
                        PictureBox1.Image = Webp_Convert_Decode(ListBox1.SelectedItem.ToString, Nothing)

                    Else
                        ' Image.FromFile keeps the file open until the image is disposed.
                        ' The next preview, List_Label and FormClosing dispose it.
                        PictureBox1.Image = Image.FromFile(CStr(ListBox1.SelectedItem))
                    End If
                Catch ex As Exception
                    ' Any load or decode failure shows the placeholder image from the resources
                    ' instead of leaving the box empty.
                    PictureBox1.Image = My.Resources.読み込めなかったファイル標識
                End Try
                Me.Enabled = True
                Application.DoEvents()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Selected files are appended without checking for duplicates, unlike the drop path.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Using MyDialog As New OpenFileDialog()
            With MyDialog
                '開くダイアログボックスのフィルタを設定します
                '    ［ファイルの種類］に表示される選択肢を指定します
                .Filter = "画像ファイル|*.jpg;*.jpeg;*.bmp;*.gif;*.png" & If(Webp_dll_x64_flg, ";*.webp", "")

                '複数のファイルを選択する場合は True を設定する デフォルトは False
                .Multiselect = True
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Try
                        ListBox1.Items.AddRange(.FileNames)
                    Catch ex As Exception
                    End Try

                End If
            End With
        End Using
        List_Label(True)
        Exit Sub

    End Sub


    ''' <summary>
    ''' Clears the list only after a Yes in the confirmation box.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If MessageBox.Show("リストをクリアしますか？", "消去確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = System.Windows.Forms.DialogResult.Yes Then
            ListBox1.Items.Clear()
            List_Label(True)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the "/ count" label and the 1-based position; with pic_Flg True it also disposes
    ''' the preview image, which releases the file that Image.FromFile holds open.
    ''' </summary>
    Private Sub List_Label(pic_Flg As Boolean)

        Try
            Label2.Text = "/ " & ListBox1.Items.Count
            If ListBox1.SelectedIndex < 0 Then
                Label3.Text = "0"
            Else
                Label3.Text = ListBox1.SelectedIndex + 1
            End If

            If pic_Flg AndAlso PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
                Label6.Text = ""
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Cancel leaves Resize_Image_FilePath_List as Nothing, whereas Button3_Click fills it before
    ''' closing, so the two outcomes can be told apart after the dialog.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click, キャンセルToolStripMenuItem.Click
        If Resize_Image_FilePath_List IsNot Nothing Then
            Resize_Image_FilePath_List.Clear()
        End If
        Resize_Image_FilePath_List = Nothing
        Me.Close()
    End Sub


    ''' <summary>
    ''' Double-clicking an entry goes through the same confirmation and deletion as the button.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click, ListBox1.DoubleClick
        '■ボタン６ 構成(リスト削除ボタン)

        If MessageBox.Show("選択項目を削除しますか？", "消去確認", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button1, _
                MessageBoxOptions.DefaultDesktopOnly) = System.Windows.Forms.DialogResult.Yes Then
            ' The selection is copied first because removing items changes ListBox1.SelectedItems
            ' while the loop runs.
            Dim Del_List As New ArrayList
            Del_List.AddRange(ListBox1.SelectedItems)
            If Del_List.Count > 0 Then
                ListBox1.SuspendLayout()
                ListBox1_SuspendLayout_Flg = True
                For loop_cnt As Integer = Del_List.Count - 1 To 0 Step -1
                    ' Removal is by value, so with duplicate paths the first matching entry in the
                    ' list is the one removed.
                    ListBox1.Items.Remove(Del_List(loop_cnt))
                Next
                ListBox1.ResumeLayout()
                ListBox1_SuspendLayout_Flg = False
                List_Label(True)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adds the image files directly inside the chosen folder; subfolders are not searched here and
    ''' duplicates are not filtered.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Using MyDialog2 As New FolderBrowserDialog()
            MyDialog2.Description = "リサイズする画像があるフォルダを指定してください。"
            ' The dialog opens at the previously used folder when that folder still exists.
            If System.IO.Directory.Exists(Last_Input_Path) Then
                MyDialog2.SelectedPath = Last_Input_Path
            End If
            MyDialog2.ShowNewFolderButton = False
            If MyDialog2.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim chosen_folder As String = MyDialog2.SelectedPath
                Try
                    For Each f As String In System.IO.Directory.GetFiles(chosen_folder)
                        Dim ex As String = System.IO.Path.GetExtension(f).ToLower()
                        If ex <> ".jpg" AndAlso _
                                ex <> ".jpeg" AndAlso _
                                ex <> ".bmp" AndAlso _
                                ex <> ".gif" AndAlso _
                                ex <> ".png" AndAlso _
                                ex <> ".webp" Then
                            Continue For
                        End If
                        ' .webp passes the extension test above but is still skipped unless
                        ' Webp_dll_x64_flg is set.
                        If Webp_dll_x64_flg = False AndAlso ex = ".webp" Then
                            Continue For
                        End If
                        ListBox1.Items.Add(f)
                    Next

                Catch ex As Exception

                End Try
                ' Stored after the Try, so the folder is remembered even if listing it failed
                ' partway, and files added before the failure stay in the list.
                Last_Input_Path = chosen_folder
            End If
        End Using
        List_Label(True)
    End Sub


    ''' <summary>
    ''' Moves the selected entry one place: for example, Up at index 2 removes it, inserts it at 1
    ''' and selects 1; the first entry cannot move up and the last cannot move down.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click, Button7.Click
        Dim idx As Integer = ListBox1.SelectedIndex
        If 0 > idx Then Exit Sub
        If sender.Equals(Button8) Then 'Sender is Button8 way Up
            If idx = 0 Then Exit Sub
            Dim temp As String = CStr(ListBox1.SelectedItem)
            ListBox1.Items.RemoveAt(idx)
            ListBox1.Items.Insert(idx - 1, temp)
            ListBox1.SelectedIndex = idx - 1
        ElseIf sender.Equals(Button7) Then 'Sender is Button7 way Down
            If idx = ListBox1.Items.Count - 1 Then Exit Sub
            Dim temp As String = CStr(ListBox1.SelectedItem)
            ListBox1.Items.RemoveAt(idx)
            ListBox1.Items.Insert(idx + 1, temp)
            ListBox1.SelectedIndex = idx + 1
        End If
        ' False keeps the preview, since the selection still points at the same file.
        List_Label(False)
    End Sub

    ''' <summary>
    ''' Copies the list in its current order into Resize_Image_FilePath_List, then saves it to the
    ''' ini file before closing.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click, ＯＫToolStripMenuItem.Click

        If Resize_Image_FilePath_List IsNot Nothing Then
            Resize_Image_FilePath_List.Clear()
        End If
        Resize_Image_FilePath_List = Nothing
        Resize_Image_FilePath_List = New ArrayList

        Resize_Image_FilePath_List.AddRange(ListBox1.Items)
        '処理中の画面に切り替えます

        Me.Enabled = False
        Me.Text = "リスト保存中..."
        Label1.Text = "■■■リスト出力中...■■■"
        Try
            ' Clears the List_Item section before the list is rewritten.
            NativeMethods.WritePrivateProfileString("List_Item", Nothing, Nothing, ini_FileName)
            If ListBox1.Items.Count > 0 Then
                Dim loop_cnt As Integer = 0
                For loop_cnt = 0 To ListBox1.Items.Count - 1
                    PutIni("List_Item", loop_cnt.ToString, ListBox1.Items.Item(loop_cnt).ToString, ini_FileName)
                    Application.DoEvents()
                Next
                ' Writes the end marker at index Count: 3 items give keys "0" to "2" plus "3" =
                ' "***", which is where the loader stops.
                PutIni("List_Item", ListBox1.Items.Count, item_stop_str, ini_FileName)
            Else
                ' An empty list saves only the marker at "0", so the next load starts with an
                ' empty list.
                PutIni("List_Item", "0", item_stop_str, ini_FileName)
            End If
        Catch ex As Exception
        End Try
        ' Mono does not end ShowDialog for a form closed while disabled.
        Me.Enabled = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shared by the three sort menu items; the prompt text is taken from the clicked item's name
    ''' with "ToolStripMenuItem" removed.
    ''' </summary>
    Private Sub 昇順ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 乱順ToolStripMenuItem.Click, 昇順ToolStripMenuItem.Click, 降順ToolStripMenuItem.Click
        If ListBox1.Items.Count < 2 Then Exit Sub
        If MessageBox.Show(sender.name.replace("ToolStripMenuItem", "") & System.Environment.NewLine & "に、並べ替えますか？", "並べ替え",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ListBox1.BeginUpdate()
        Me.Enabled = False
        Dim lst_new As New ArrayList
        lst_new.AddRange(ListBox1.Items)
        ListBox1.Items.Clear()
        Select Case True
            Case sender.Equals(昇順ToolStripMenuItem), sender.Equals(降順ToolStripMenuItem)
                ' ArrayList.Sort compares the path strings with the default comparer; descending
                ' order is the ascending result reversed.
                lst_new.Sort()
                If sender.Equals(降順ToolStripMenuItem) Then
                    lst_new.Reverse()
                End If
            Case sender.Equals(乱順ToolStripMenuItem)
                RandomOrder(lst_new)

        End Select
        ListBox1.Items.AddRange(lst_new.ToArray)
        lst_new.Clear()
        lst_new = Nothing
        ' The selection is lost when the items are replaced, so the preview is cleared with it.
        List_Label(True)
        ListBox1.EndUpdate()
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Only sets the shared stop flag that the timer scan checks; the button stays disabled until
    ''' the scan finishes and re-enables it.
    ''' </summary>
    Private Sub btnFolder_search_Stop_Flg_Click(sender As Object, e As EventArgs) Handles btnFolder_search_Stop_Flg.Click
        If MessageBox.Show("ファイルの検索を中止しますか？", "検索中止の確認",
    MessageBoxButtons.YesNo,
    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            btnFolder_search_Stop_Flg.Enabled = False
            Folder_search_Stop_Flg = True
        End If
    End Sub
End Class
