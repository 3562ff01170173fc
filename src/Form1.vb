' Main window of an image-resizing tool. At load it puts saved settings onto its controls, and it
' reads them back at close or from the menu. Resizing can start from a file dialog, a folder
' dialog, a list dialog or a file drop. Settings_To_Screen and Screen_To_Settings pair each
' setting with a control, and Radio_Set and Radio_Get map groups of numbered radio buttons to
' integers. Resizing, saving and previewing each call Screen_To_Settings first, so they work on
' what is on screen. Folder and drop input go through Files_Folders_Resize_Start, which fills the
' shared File_Folder_Files_Ary, checks the stop flag set by the stop button and hands the files to
' Resize_Start.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even when disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnFolder_search_Stop_Flg As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents optOutput_Resize_Flg5 As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents numOutput_chohen As NumericUpDown
    Friend WithEvents chkExifOrientation_Flg As CheckBox
    Friend WithEvents 補助機能ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 画像を一括してWebPに変換するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents optOutput_Image_Format4 As RadioButton
    Friend WithEvents chkDirect_Bitmpa_File_Create_Flg As CheckBox
    Friend WithEvents Button9 As Button
    Friend WithEvents chkDelMotoImageFile As CheckBox
    Friend WithEvents TabPage5 As TabPage

    ''' <summary>
    ''' Set to True only as the last step of Load, and read by FormClosing to decide whether to
    ''' save.
    ''' </summary>
    Dim form_Open_Flg As Boolean = False
    Dim ReLoad_Flg As Boolean = False

    ''' <summary>
    ''' Holds the dropped paths from the drop handler until the timer tick uses them, and is cleared
    ''' after that.
    ''' </summary>
    Dim D_D_GetString() As String
    ''' <summary>
    ''' Created anew for each drop and set back to Nothing by the tick or by FormClosed.
    ''' </summary>
    Dim D_D_Timer As Timer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' A failure to set the title or icon is caught, so loading still goes on to read the
        ' settings.
        Try
            Me.Text = System.Windows.Forms.Application.ProductName
            Me.Icon = My.Resources._2010_11_03_mem_20

        Catch ex As Exception
        End Try

        ' The percent and long-side boxes share the place of the size box; only the one that fits
        ' the chosen resize method is shown.
        GroupBox9.Location = GroupBox8.Location
        GroupBox4.Location = GroupBox8.Location

        ' The settings are read first, then the screen is filled from them.
        INI_Save_Load(False)
        ' This runs before any handler reads Webp_dll_x64_flg, which gates .webp in the file
        ' filter, in the folder scan and in Button9.
        Webp_dll_x64_Check()
        Settings_To_Screen()
        form_Open_Flg = True
    End Sub

    ''' <summary>
    ''' Saving happens only after Load filled the screen, so the designer's values never overwrite
    ''' the saved settings.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If form_Open_Flg Then
            ' The screen is copied into the settings before the save, so the saved file holds what
            ' the user last saw.
            Screen_To_Settings()
            INI_Save_Load(True)
        End If
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A drop made just before closing can leave the timer pending, so it is stopped here and
        ' its tick never runs on a closed form.
        If D_D_Timer IsNot Nothing Then
            D_D_Timer.Enabled = False
            D_D_Timer.Dispose()
            D_D_Timer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' 設定値を画面に表示する。範囲外の数値は既定値に置き換えて表示する
    ''' </summary>
    Private Sub Settings_To_Screen()
        ' The last argument is the fallback shown for an out-of-range value, for example 1024 for
        ' the width and 768 for the height.
        Value_Overflow_Range_Check_Set(Output_width, numWidth, 1024)
        Value_Overflow_Range_Check_Set(Output_height, numHeight, 768)
        Value_Overflow_Range_Check_Set(Output_chohen, numOutput_chohen, 1024)
        Value_Overflow_Range_Check_Set(Output_Percent, numOutput_Percent, 50)
        Radio_Set(GroupBox1, "optOutput_Resize_Flg", Output_Resize_Flg)
        txtOutput_Path.Text = Output_Path
        ' Flags are stored as integers, and only 1 checks the box, so 0, 2 or -1 all show
        ' unchecked.
        chkOutput_Path_Flg.Checked = (Output_Path_Flg = 1)

        chkSaveFileNewName_Flg.Checked = (SaveFileNewName_Flg = 1)
        txtSaveFileNewName.Text = SaveFileNewName
        chkSaveFileNoName_Flg.Checked = (SaveFileNoName_Flg = 1)
        Radio_Set(GroupBox3, "chkSaveFileNoName_Pos", SaveFileNoName_Pos)
        Value_Overflow_Range_Check_Set(SaveFileNoName_Keta, numSaveFileNoName_Keta, 3)
        chkSaveFileCName_Flg.Checked = (SaveFileCName_Flg = 1)
        Radio_Set(GroupBox10, "chkSaveFileCName_Pos", SaveFileCName_Pos)
        txtSaveFileCName.Text = SaveFileCName

        chkOutput_Image_Format_Flg.Checked = (Output_Image_Format_Flg = 1)
        Radio_Set(GroupBox2, "optOutput_Image_Format", Output_Image_Format)
        Value_Overflow_Range_Check_Set(Jpg_Quality_Flg, trkJpg_Quality_Flg, 85)
        chkDirect_Bitmpa_File_Create_Flg.Checked = (Direct_Bitmpa_File_Create_Flg = 1)
        chkOutput_Overwrite_Flg.Checked = (Output_Overwrite_Flg = 1)
        chkMsgbox_Show_Flg.Checked = (Msgbox_Show_Flg = 1)
        chkDelMotoImageFile.Checked = (DelMotoImageFile_Flg = 1)

        chkExifOrientation_Flg.Checked = (ExifOrientation_Flg = 1)
        chkNegative_Image_Flg.Checked = (Negative_Image_Flg = 1)
        ' The stored RotateFlipType value is turned into a radio number first. For example, a
        ' stored 6 checks optstr_Inner_Position2.
        Radio_Set(GroupBox7, "optstr_Inner_Position", Inner_Position_Swap(str_Inner_Position))
    End Sub

    ''' <summary>
    ''' 画面の値を設定値に戻す
    ''' </summary>
    Private Sub Screen_To_Settings()
        Output_width = numWidth.Value
        Output_height = numHeight.Value
        Output_chohen = numOutput_chohen.Value
        Output_Percent = numOutput_Percent.Value
        ' The current value is passed as the fallback, so a group with nothing checked leaves the
        ' setting unchanged.
        Output_Resize_Flg = Radio_Get(GroupBox1, "optOutput_Resize_Flg", Output_Resize_Flg)
        Output_Path = txtOutput_Path.Text
        ' A checked box is saved as 1 and an unchecked box as 0, which matches the = 1 test in
        ' Settings_To_Screen.
        Output_Path_Flg = If(chkOutput_Path_Flg.Checked, 1, 0)

        SaveFileNewName_Flg = If(chkSaveFileNewName_Flg.Checked, 1, 0)
        SaveFileNewName = txtSaveFileNewName.Text
        SaveFileNoName_Flg = If(chkSaveFileNoName_Flg.Checked, 1, 0)
        SaveFileNoName_Pos = Radio_Get(GroupBox3, "chkSaveFileNoName_Pos", SaveFileNoName_Pos)
        SaveFileNoName_Keta = numSaveFileNoName_Keta.Value
        SaveFileCName_Flg = If(chkSaveFileCName_Flg.Checked, 1, 0)
        SaveFileCName_Pos = Radio_Get(GroupBox10, "chkSaveFileCName_Pos", SaveFileCName_Pos)
        SaveFileCName = txtSaveFileCName.Text

        Output_Image_Format_Flg = If(chkOutput_Image_Format_Flg.Checked, 1, 0)
        Output_Image_Format = Radio_Get(GroupBox2, "optOutput_Image_Format", Output_Image_Format)
        Jpg_Quality_Flg = trkJpg_Quality_Flg.Value
        Direct_Bitmpa_File_Create_Flg = If(chkDirect_Bitmpa_File_Create_Flg.Checked, 1, 0)
        Output_Overwrite_Flg = If(chkOutput_Overwrite_Flg.Checked, 1, 0)
        Msgbox_Show_Flg = If(chkMsgbox_Show_Flg.Checked, 1, 0)
        DelMotoImageFile_Flg = If(chkDelMotoImageFile.Checked, 1, 0)

        ExifOrientation_Flg = If(chkExifOrientation_Flg.Checked, 1, 0)
        Negative_Image_Flg = If(chkNegative_Image_Flg.Checked, 1, 0)
        ' This is a round trip. A stored 6 gives the fallback radio number 2, and if
        ' optstr_Inner_Position2 is checked, Radio_Get returns 2, which is swapped back to 6.
        str_Inner_Position = Inner_Position_Swap(Radio_Get(GroupBox7, "optstr_Inner_Position", Inner_Position_Swap(str_Inner_Position)))
    End Sub

    ''' <summary>
    ''' Checks the radio button whose name is Name_Head followed by value. No button is checked when
    ''' none has that number.
    ''' </summary>
    Private Sub Radio_Set(Box As Control, Name_Head As String, value As Integer)
        For Each c As Control In Box.Controls
            ' The prefix match ignores radios of other groups inside the same box. For example,
            ' with value 5 only optOutput_Resize_Flg5 ends up checked.
            If TypeOf c Is RadioButton AndAlso c.Name.StartsWith(Name_Head) Then
                CType(c, RadioButton).Checked = (c.Name = Name_Head & value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The number after Name_Head of the checked radio button, or Now_Value when none is checked.
    ''' </summary>
    Private Function Radio_Get(Box As Control, Name_Head As String, Now_Value As Integer) As Integer
        For Each c As Control In Box.Controls
            If TypeOf c Is RadioButton AndAlso c.Name.StartsWith(Name_Head) AndAlso CType(c, RadioButton).Checked Then
                ' The suffix after the prefix is parsed as the number, so optOutput_Image_Format4
                ' gives 4.
                Return CInt(c.Name.Substring(Name_Head.Length))
            End If
        Next
        Return Now_Value
    End Function

    ''' <summary>
    ''' str_Inner_Position is a RotateFlipType. Each radio's number is that value, except 垂直反転
    ''' (number 2, RotateNoneFlipY = 6) and 水平＆垂直反転 (number 6, RotateNoneFlipXY = 2), so those
    ''' two are swapped both ways.
    ''' </summary>
    Private Function Inner_Position_Swap(value As Integer) As Integer
        ' Values other than 2 and 6 pass through unchanged, so applying the swap twice gives back
        ' the original value.
        Return If(value = 2, 6, If(value = 6, 2, value))
    End Function

    Private Sub optOutput_Resize_Flg_CheckedChanged(sender As Object, e As System.EventArgs) Handles optOutput_Resize_Flg0.CheckedChanged, optOutput_Resize_Flg1.CheckedChanged, optOutput_Resize_Flg2.CheckedChanged, optOutput_Resize_Flg3.CheckedChanged, optOutput_Resize_Flg4.CheckedChanged, optOutput_Resize_Flg5.CheckedChanged
        ' Load put the three boxes at one location. Radio 1 shows GroupBox9, radio 5 shows
        ' GroupBox4, and any other radio shows GroupBox8, so only one is visible at a time.
        GroupBox9.Visible = optOutput_Resize_Flg1.Checked
        GroupBox4.Visible = optOutput_Resize_Flg5.Checked
        GroupBox8.Visible = Not (optOutput_Resize_Flg1.Checked OrElse optOutput_Resize_Flg5.Checked)
    End Sub

    ''' <summary>
    ''' Every preset item names its size in its text, as in "XGA（1024×768）".
    ''' </summary>
    Private Sub PHDToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PHDToolStripMenuItem.Click, XGAToolStripMenuItem.Click, SVGAToolStripMenuItem.Click, VGAToolStripMenuItem.Click, WQVGAToolStripMenuItem.Click, QVGAToolStripMenuItem.Click
        ' "XGA（1024×768）" splits on the full-width brackets and × into "XGA", "1024", "768" and
        ' "", so index 1 is the width and index 2 is the height. sender.Text is resolved
        ' late-bound.
        Dim Size_Str() As String = sender.Text.Split("（"c, "×"c, "）"c)
        numWidth.Value = CDec(Size_Str(1))
        numHeight.Value = CDec(Size_Str(2))
    End Sub

    Private Sub 現在の設定を保存するToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 現在の設定を保存するToolStripMenuItem.Click
        ' This is the same order as closing, so the menu save stores the on-screen values.
        Screen_To_Settings()
        INI_Save_Load(True)
    End Sub

    Private Sub 保存した設定を読み込むToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 保存した設定を読み込むToolStripMenuItem.Click
        ' The reverse order: the file is read into the settings, and then the controls are
        ' refreshed from them.
        INI_Save_Load(False)
        Settings_To_Screen()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog_Sub()
    End Sub

    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        txtSaveFileCName.Text = SaveFileCName_Nado_Change(txtSaveFileCName.Text, "ファイル名に付加する文字列を入力してください。", "付加する文字列")
    End Sub

    Private Sub Button5_Click(sender As Object, e As System.EventArgs) Handles Button5.Click
        txtSaveFileNewName.Text = SaveFileCName_Nado_Change(txtSaveFileNewName.Text, "新しいファイル名を入力してください。", "新しいファイル名")
    End Sub

    ''' <summary>
    ''' 画面の値を設定にしてから、リサイズを始める
    ''' </summary>
    Private Sub Resize_Start(FilePath() As String)
        Screen_To_Settings()
        File_Resize_Check_and_Start(FilePath)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click, ファイル選択ToolStripMenuItem.Click
        Using MyDialog As New OpenFileDialog()
            With MyDialog
                ' .webp is offered only when Webp_dll_x64_flg is set, which matches the extension
                ' check in Files_Folders_Resize_Start.
                .Filter = "画像ファイル|*.jpg;*.jpeg;*.bmp;*.gif;*.png" & If(Webp_dll_x64_flg, ";*.webp", "")
                .Multiselect = True
                If System.IO.Directory.Exists(Last_Input_Path) Then
                    .InitialDirectory = Last_Input_Path
                End If
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The folder of the first selected file is remembered, and only after OK, so a
                    ' cancel keeps the previous folder.
                    Last_Input_Path = System.IO.Path.GetDirectoryName(.FileName)
                    Resize_Start(.FileNames)
                End If
            End With
        End Using
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click, フォルダ内の画像を選択ToolStripMenuItem.Click
        Dim Folder_Name As String = Input_Folder_Select("リサイズする画像があるフォルダを指定してください。")
        ' An empty name means the dialog was cancelled, and nothing starts.
        If Folder_Name <> "" Then
            Files_Folders_Resize_Start({Folder_Name})
        End If
    End Sub

    ''' <summary>
    ''' A folder dialog that opens at Last_Input_Path and remembers the chosen folder there. Returns
    ''' the folder, or "" after a cancel.
    ''' </summary>
    Private Function Input_Folder_Select(Description As String) As String
        Using MyDialog2 As New FolderBrowserDialog()
            MyDialog2.Description = Description
            If System.IO.Directory.Exists(Last_Input_Path) Then
                MyDialog2.SelectedPath = Last_Input_Path
            End If
            MyDialog2.ShowNewFolderButton = False
            ' A cancel returns "" before Last_Input_Path is touched.
            If MyDialog2.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return ""
            Last_Input_Path = MyDialog2.SelectedPath
            Return Last_Input_Path
        End Using
    End Function

    ''' <summary>
    ''' Collects the image files among Paths and in the folders among them, subfolders included,
    ''' and resizes them unless the search was stopped.
    ''' </summary>
    Private Sub Files_Folders_Resize_Start(Paths() As String)
        ' The list is created fresh for each run, and Folder_Files_Check is given only the folder
        ' and Label13, so the list is shared state for the length of this call.
        File_Folder_Files_Ary = New List(Of String)
        Folder_search_Stop_Flg = False
        ' Called with True before the scan and with False after it, bracketing the search.
        Folder_Files_Check_control(True)
        For Each buff As String In Paths
            ' A path is scanned as a folder only if it is not also a file.
            If Not IO.File.Exists(buff) AndAlso IO.Directory.Exists(buff) Then
                Folder_Files_Check(buff, Label13)
            Else
                ' The extension is lowercased before comparing, so "photo.JPG" is accepted.
                ' "notes.txt" is skipped, and ".webp" is accepted only when the WebP flag is set.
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
            ' The flag is checked after each path. A stop during one folder's scan therefore skips
            ' the remaining paths and, below, the resize.
            If Folder_search_Stop_Flg Then Exit For
        Next
        Folder_Files_Check_control(False)
        If Not Folder_search_Stop_Flg Then
            Resize_Start(File_Folder_Files_Ary.ToArray)
        End If
        ' The list is emptied and released once the run ends, whether it resized or was stopped.
        File_Folder_Files_Ary.Clear()
        File_Folder_Files_Ary = Nothing
    End Sub

    Private Sub btnFolder_search_Stop_Flg_Click(sender As Object, e As EventArgs) Handles btnFolder_search_Stop_Flg.Click
        If MessageBox.Show("ファイルの検索を中止しますか？", "検索中止の確認",
    MessageBoxButtons.YesNo,
    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            btnFolder_search_Stop_Flg.Enabled = False
            ' The button is disabled so that a second confirmation cannot be asked during the same
            ' search.
            Folder_search_Stop_Flg = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog's OK fills Resize_Image_FilePath_List and its cancel leaves it Nothing.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click, 詳細リストから作成ToolStripMenuItem.Click
        ' The list is reset first, so a list left over from an earlier run is not resized after a
        ' cancel.
        Resize_Image_FilePath_List = Nothing
        frmListUpDlg.ShowDialog(Me)
        If Resize_Image_FilePath_List IsNot Nothing Then
            ' File_Resize_Check_and_Start rebuilds the list, so its files are passed as a copy.
            Resize_Start(CType(Resize_Image_FilePath_List.ToArray(GetType(String)), String()))
        End If
    End Sub

    Private Sub Form1_DragEnter(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.DragEventArgs) _
            Handles MyBase.DragEnter
        ' Any error while inspecting the drag data falls through to L_END and refuses the drop.
        On Error GoTo L_END
        ' Files are accepted only while the form is enabled, so nothing can be dropped while it is
        ' disabled.
        If e.Data.GetDataPresent(DataFormats.FileDrop) AndAlso Me.Enabled Then
            e.Effect = DragDropEffects.Copy
            Exit Sub
        End If
L_END:
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub Form1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            ' GetData gives Nothing for data that is not a file list. The tick checks for that
            ' before searching.
            D_D_GetString = CType(e.Data.GetData(DataFormats.FileDrop), String())

            ' The search runs from a timer tick so the drop handler returns first. The tick disposes
            ' the timer at once, so it runs only once per drop.
            D_D_Timer = New Timer
            AddHandler D_D_Timer.Tick, AddressOf Do_D_D_Timer_Tick_Sub
            ' The interval is 10 milliseconds, long enough for DragDrop to return before the
            ' search starts.
            D_D_Timer.Interval = 10
            D_D_Timer.Enabled = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Do_D_D_Timer_Tick_Sub()
        ' The timer is stopped and disposed before the search, since a long search would otherwise
        ' leave the timer running and let it tick again.
        D_D_Timer.Enabled = False
        D_D_Timer.Dispose()
        D_D_Timer = Nothing

        If D_D_GetString IsNot Nothing Then
            Files_Folders_Resize_Start(D_D_GetString)
        End If
        ' The paths are cleared after use, so the next drop starts empty.
        D_D_GetString = Nothing
    End Sub

    ''' <summary>
    ''' Button7 previews the current settings, Button6 only the rotation, both with the values on
    ''' screen.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click, Button6.Click
        Screen_To_Settings()
        ' Button6 sets Preview_Flg to 1 and Button7 sets it to 0, so frmPreview can tell which
        ' preview was asked for.
        Preview_Flg = If(sender.Equals(Button6), 1, 0)
        ' Using disposes the preview form once its modal dialog closes.
        Using frm As New frmPreview
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ReadmeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ReadmeToolStripMenuItem.Click
        Help_File_txt_Open("readme.txt")
    End Sub

    Private Sub ご利用者様向けの説明書ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ご利用者様向けの説明書ToolStripMenuItem.Click
        Help_File_txt_Open("ご利用者様向けの説明書.txt")
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click, 画像を一括してWebPに変換するToolStripMenuItem.Click
        ' Without the WebP library the user is warned, and no folder is asked for.
        If Webp_dll_x64_flg = False Then
            MessageBox.Show("WebPへの変換に使うlibwebpが読み込めないため、変換できません。", "WebP変換不可", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim Folder_Name As String = Input_Folder_Select("WebPに変換する画像があるフォルダを指定してください。")
        If Folder_Name <> "" Then
            ' The count returned by Folder_Webp_Convert is shown to the user as the number of
            ' images converted.
            Dim Convert_Count As Integer = Folder_Webp_Convert(Folder_Name)
            MessageBox.Show(Convert_Count & "個の画像を、WebPに変換しました。", "WebP変換終了", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
