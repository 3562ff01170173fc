''' <summary>
''' Tests the WebP encoder and decoder, the resize of a .webp input, and Folder_Webp_Convert.
''' Webp_dll_x64_Check runs before any WebP work and sets Webp_dll_x64_flg. Folder_Webp_Convert
''' returns how many pictures it wrote. Its output depends on three settings:
''' Convert_SubDir_WebP_Flg, Output_WebP_Overwrite_Flg and Delete_After_WebP_Flg.
''' </summary>
Public Class WebPTests
    Inherits TestEnv

    <Fact>
    Public Sub An_encoded_picture_decodes_to_the_same_size()
        Webp_dll_x64_Check()
        Assert.True(Webp_dll_x64_flg)
        Dim file As String = Path.Combine(New_Folder("webp"), "a.webp")
        Using bmp As New Bitmap(123, 45)
            Webp_Convert_Encode(bmp, file)
            ' The encoder gives the picture back unlocked.
            bmp.UnlockBits(bmp.LockBits(New Rectangle(0, 0, 123, 45), Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat))
        End Using

        Using result As Bitmap = Webp_Convert_Decode(file, Nothing)
            Assert.Equal(New Size(123, 45), result.Size)
        End Using

        ' Whole headers with the picture data cut short decode to nothing.
        Dim cut As String = Path.Combine(Path.GetDirectoryName(file), "cut.webp")
        ' Only the first 60 bytes of the encoded file are kept.
        IO.File.WriteAllBytes(cut, IO.File.ReadAllBytes(file).Take(60).ToArray)
        Assert.Null(Webp_Convert_Decode(cut, Nothing))
    End Sub

    <Fact>
    Public Sub A_webp_input_is_resized_to_webp()
        Dim out As String = New_Folder("out")
        Dim frm As Form1 = Main_Form(out)
        Dim src As String = Make_Picture(New_Folder("in"), "a.webp", 200, 100)
        ' Closing hands the screen's values to the settings.
        frm.Close()
        ' These two are set after the close, because the close copies the screen's values over the
        ' settings.
        Msgbox_Show_Flg = 0
        Output_Path = out

        Assert.Equal(1, File_Resize_Check_and_Start({src}))

        Assert.Equal({"a_convert.webp"}, File_Names(out))
        Assert.Equal(New Size(100, 50), Picture_Size(Path.Combine(out, "a_convert.webp")))
    End Sub

    <Fact>
    Public Sub Folder_conversion_follows_the_subfolder_overwrite_and_delete_settings()
        Webp_dll_x64_Check()
        Dim top As String = New_Folder("top"), subfolder As String = Path.Combine(top, "sub")
        Directory.CreateDirectory(subfolder)
        Make_Picture(top, "a.png", 30, 20)
        Make_Picture(top, "b.jpg", 30, 20)
        Make_Picture(subfolder, "c.gif", 20, 30)
        File.WriteAllText(Path.Combine(top, "d.txt"), "")
        Convert_SubDir_WebP_Flg = 0
        Output_WebP_Overwrite_Flg = 0
        Delete_After_WebP_Flg = 0

        ' Only the two pictures in top are converted. The text file and the subfolder's picture
        ' are left alone, and the sources are kept.
        Assert.Equal(2, Folder_Webp_Convert(top))
        Assert.Equal({"a.png", "a.webp", "b.jpg", "b.webp", "d.txt"}, File_Names(top))
        Assert.Equal(New Size(30, 20), Picture_Size(Path.Combine(top, "a.webp")))

        ' Existing .webp files are kept; only the subfolder's picture is new.
        Convert_SubDir_WebP_Flg = 1
        File.WriteAllText(Path.Combine(top, "b.webp"), "kept")
        ' Only c.gif in the subfolder is new: a.webp and b.webp already exist and are not
        ' overwritten.
        Assert.Equal(1, Folder_Webp_Convert(top))
        Assert.Equal("kept", File.ReadAllText(Path.Combine(top, "b.webp")))
        Assert.Equal(New Size(20, 30), Picture_Size(Path.Combine(subfolder, "c.webp")))

        ' Overwriting and deleting the sources.
        Output_WebP_Overwrite_Flg = 1
        Delete_After_WebP_Flg = 1
        ' All three pictures are written again, and their sources are deleted. b.webp is now a
        ' real 30×20 picture instead of the text.
        Assert.Equal(3, Folder_Webp_Convert(top))
        Assert.Equal({"a.webp", "b.webp", "d.txt"}, File_Names(top))
        Assert.Equal({"c.webp"}, File_Names(subfolder))
        Assert.Equal(New Size(30, 20), Picture_Size(Path.Combine(top, "b.webp")))
    End Sub
End Class
