Public Class ResizeTests
    Inherits TestEnv

    ''' <summary>
    ''' The program loads its settings with the main window, before any resize; here they are the
    ''' defaults, without the questions, into out at width 100.
    ''' </summary>
    Private Shared Sub Default_Settings(out As String)
        画像一括リサイザー.My.MyProject.Forms.Form1.Show()
        File.Delete(ini_FileName)
        INI_Save_Load(False)
        Msgbox_Show_Flg = 0
        Output_Path = out
        Output_Resize_Flg = 2
        Output_width = 100
    End Sub

    <Fact>
    Public Sub Resizes_each_picture_into_the_output_folder()
        Dim src As String = New_Folder("in"), out As String = New_Folder("out")
        Dim files() As String = {Make_Picture(src, "a.png", 200, 100), Make_Picture(src, "b.jpg", 300, 600)}
        Default_Settings(out)

        Assert.Equal(2, File_Resize_Check_and_Start(files))

        Assert.Equal({"a_convert.png", "b_convert.jpg"}, File_Names(out))
        Assert.Equal(New Size(100, 50), Picture_Size(Path.Combine(out, "a_convert.png")))
        Assert.Equal(New Size(100, 200), Picture_Size(Path.Combine(out, "b_convert.jpg")))
    End Sub

    <Fact>
    Public Sub A_second_run_keeps_the_first_output_unless_overwriting()
        Dim src As String = Make_Picture(New_Folder("in"), "a.png", 200, 100), out As String = New_Folder("out")
        Default_Settings(out)

        File_Resize_Check_and_Start({src})
        File_Resize_Check_and_Start({src})
        Assert.Equal({"a_convert.png", "a_convert[000].png"}, File_Names(out))

        Output_Overwrite_Flg = 1
        Output_width = 40
        File_Resize_Check_and_Start({src})
        Assert.Equal({"a_convert.png", "a_convert[000].png"}, File_Names(out))
        Assert.Equal(New Size(40, 20), Picture_Size(Path.Combine(out, "a_convert.png")))
    End Sub

    <Fact>
    Public Sub The_exif_orientation_and_the_negative_are_applied()
        Dim src As String = Make_Picture(New_Folder("in"), "a.jpg", 200, 100), out As String = New_Folder("out")
        ' An APP1 Exif block right after the JPEG start: little-endian TIFF header, one IFD entry,
        ' orientation (0x0112) = 6, a quarter turn to the right.
        Dim exif() As Byte = {&HFF, &HE1, 0, 34, &H45, &H78, &H69, &H66, 0, 0,
                              &H49, &H49, &H2A, 0, 8, 0, 0, 0,
                              1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0,
                              0, 0, 0, 0}
        Dim jpeg As New List(Of Byte)(File.ReadAllBytes(src))
        jpeg.InsertRange(2, exif)
        File.WriteAllBytes(src, jpeg.ToArray)
        Default_Settings(out)
        Negative_Image_Flg = 1

        File_Resize_Check_and_Start({src})

        Using result As New Bitmap(Path.Combine(out, "a_convert.jpg"))
            Assert.Equal(New Size(100, 200), result.Size)
            ' The red top half is turned to the right side and negated to cyan; the left is yellow.
            Dim right As Color = result.GetPixel(75, 100), left As Color = result.GetPixel(25, 100)
            Assert.True(right.R < 60 AndAlso right.G > 200 AndAlso right.B > 200, right.ToString)
            Assert.True(left.R > 200 AndAlso left.G > 200 AndAlso left.B < 60, left.ToString)
        End Using
    End Sub
End Class
