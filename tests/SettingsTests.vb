''' <summary>
''' Checks how settings move between the module's variables, ini_FileName and the main window.
''' INI_Save_Load(True) writes the variables and INI_Save_Load(False) reads them back. One
''' unreadable value makes a load restore all the defaults and write them to the file. The main
''' window loads the settings when shown and saves them when closed, and its menu items save and
''' reload them on demand. Other tests cover a size preset, which size box is shown for each resize
''' method, and a vertical flip applied by Resize_Image_Make.
''' </summary>
Public Class SettingsTests
    Inherits TestEnv

    <Fact>
    Public Sub Saved_settings_are_read_back()
        ' Loading first puts every setting in the file's state, so only the four values set next
        ' differ.
        INI_Save_Load(False)
        Output_width = 640
        Output_Path = New_Folder("出力先")
        SaveFileCName = "_縮小"
        str_Inner_Position = 6
        Dim Saved_Path As String = Output_Path
        INI_Save_Load(True)

        ' The values are spoiled between save and load, so the asserts can pass only if the load
        ' reads the file.
        Output_width = 1
        Output_Path = ""
        SaveFileCName = ""
        str_Inner_Position = 0
        INI_Save_Load(False)

        Assert.Equal(640, Output_width)
        Assert.Equal(Saved_Path, Output_Path)
        Assert.Equal("_縮小", SaveFileCName)
        Assert.Equal(6, str_Inner_Position)
    End Sub

    <Fact>
    Public Sub A_broken_number_brings_back_every_default()
        Output_height = 500
        SaveFileCName = "_x"
        INI_Save_Load(True)
        ' A value that is not a number is put into the Output_Percent key of section Data.
        PutIni("Data", "Output_Percent", "abc", ini_FileName)

        INI_Save_Load(False)

        ' The bad percent resets the other settings too: the saved height of 500 becomes 768, and
        ' "_x" becomes "_convert".
        Assert.Equal(768, Output_height)
        Assert.Equal(50, Output_Percent)
        Assert.Equal("_convert", SaveFileCName)
        ' The defaults are written back, so the next load reads them.
        Assert.Equal("50", GetIni("Data", "Output_Percent", "", ini_FileName))
    End Sub

    <Fact>
    Public Sub The_main_window_shows_what_it_saved_at_closing()
        Dim frm As Form1 = Main_Form(New_Folder("out"))
        frm.numWidth.Value = 640
        frm.optOutput_Resize_Flg5.Checked = True
        frm.numOutput_chohen.Value = 800
        frm.chkSaveFileNoName_Flg.Checked = True
        frm.chkSaveFileNoName_Pos0.Checked = True
        frm.chkOutput_Image_Format_Flg.Checked = True
        frm.optOutput_Image_Format3.Checked = True
        frm.trkJpg_Quality_Flg.Value = 60
        frm.chkNegative_Image_Flg.Checked = True
        frm.optstr_Inner_Position6.Checked = True
        frm.Close()

        ' The closed form was disposed, so the default instance is a new window, and its values
        ' can only come from the saved settings.
        frm = 画像一括リサイザー.My.MyProject.Forms.Form1
        frm.Show()

        Assert.Equal(640D, frm.numWidth.Value)
        Assert.True(frm.optOutput_Resize_Flg5.Checked)
        Assert.Equal(800D, frm.numOutput_chohen.Value)
        Assert.True(frm.chkSaveFileNoName_Flg.Checked)
        Assert.True(frm.chkSaveFileNoName_Pos0.Checked)
        Assert.True(frm.chkOutput_Image_Format_Flg.Checked)
        Assert.True(frm.optOutput_Image_Format3.Checked)
        Assert.Equal(60D, frm.trkJpg_Quality_Flg.Value)
        Assert.True(frm.chkNegative_Image_Flg.Checked)
        Assert.True(frm.optstr_Inner_Position6.Checked)
        ' 水平＆垂直反転 is RotateNoneFlipXY.
        Assert.Equal(CByte(RotateFlipType.RotateNoneFlipXY), str_Inner_Position)
        frm.Close()
    End Sub

    <Fact>
    Public Sub An_out_of_range_saved_width_shows_as_the_default()
        Main_Form(New_Folder("out")).Close()
        PutIni("Data", "Output_width", "99999", ini_FileName)

        Dim frm As Form1 = 画像一括リサイザー.My.MyProject.Forms.Form1
        frm.Show()

        ' The saved width the box cannot take shows as 1024, and Output_width is set to match.
        Assert.Equal(1024D, frm.numWidth.Value)
        Assert.Equal(1024, Output_width)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Menu_reload_brings_back_the_saved_settings()
        Dim frm As Form1 = Main_Form(New_Folder("out"))
        frm.numHeight.Value = 333
        frm.現在の設定を保存するToolStripMenuItem.PerformClick()
        frm.numHeight.Value = 444

        ' The reload replaces the unsaved 444 with the 333 saved by the menu.
        frm.保存した設定を読み込むToolStripMenuItem.PerformClick()

        Assert.Equal(333D, frm.numHeight.Value)
    End Sub

    <Fact>
    Public Sub A_preset_sets_both_sizes()
        Dim frm As Form1 = Main_Form(New_Folder("out"))

        frm.PHDToolStripMenuItem.PerformClick()

        Assert.Equal(1280D, frm.numWidth.Value)
        Assert.Equal(720D, frm.numHeight.Value)
    End Sub

    <Fact>
    Public Sub Only_the_box_of_the_chosen_method_shows_in_the_size_box_place()
        Dim frm As Form1 = Main_Form(New_Folder("out"))

        frm.optOutput_Resize_Flg1.Checked = True

        ' The box of method 1 takes the place of GroupBox8, and the other size boxes are hidden.
        Assert.True(frm.GroupBox9.Visible)
        Assert.Equal(frm.GroupBox8.Location, frm.GroupBox9.Location)
        Assert.False(frm.GroupBox8.Visible)
        Assert.False(frm.GroupBox4.Visible)
        frm.optOutput_Resize_Flg0.Checked = True
        Assert.True(frm.GroupBox8.Visible)
        Assert.False(frm.GroupBox9.Visible)
    End Sub

    <Fact>
    Public Sub A_vertical_flip_on_screen_turns_the_picture_upside_down()
        Dim frm As Form1 = Main_Form(New_Folder("out"))
        frm.optOutput_Resize_Flg4.Checked = True
        frm.optstr_Inner_Position2.Checked = True
        ' The save moves this screen's choices into the settings that Resize_Image_Make reads,
        ' since it is given only the picture.
        frm.現在の設定を保存するToolStripMenuItem.PerformClick()

        Using src As Bitmap = Image.FromFile(Make_Picture(New_Folder("in"), "a.png", 40, 40)),
              result As Bitmap = Resize_Image_Make(src)
            ' The red top half is now at the bottom.
            Assert.Equal(Color.Blue.ToArgb, result.GetPixel(20, 5).ToArgb)
            ' Make_Picture paints red above and blue below, so after the flip row 5 is blue and
            ' row 35 is red.
            Assert.Equal(Color.Red.ToArgb, result.GetPixel(20, 35).ToArgb)
        End Using
    End Sub
End Class
