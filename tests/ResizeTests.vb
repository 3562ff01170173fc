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
        Dim files() As String = {Make_Picture(src, "a.png", 200, 100), Make_Picture(src, "b.jpg", 300, 600), Make_Picture(src, "c.bmp", 200, 100)}
        Default_Settings(out)
        Direct_Bitmpa_File_Create_Flg = 1

        Assert.Equal(3, File_Resize_Check_and_Start(files))

        Assert.Equal({"a_convert.png", "b_convert.jpg", "c_convert.bmp"}, File_Names(out))
        Assert.Equal(New Size(100, 50), Picture_Size(Path.Combine(out, "a_convert.png")))
        Assert.Equal(New Size(100, 200), Picture_Size(Path.Combine(out, "b_convert.jpg")))
        Assert.Equal(New Size(100, 50), Picture_Size(Path.Combine(out, "c_convert.bmp")))
        ' The BMP header's file size is the file's length.
        Dim bmp() As Byte = IO.File.ReadAllBytes(Path.Combine(out, "c_convert.bmp"))
        Assert.Equal(bmp.Length, BitConverter.ToInt32(bmp, 2))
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
        Dim src As String = Path.Combine(New_Folder("in"), "a.jpg"), out As String = New_Folder("out")
        Default_Settings(out)
        Negative_Image_Flg = 1
        Output_Overwrite_Flg = 1
        ' Orientation 6 is a quarter turn to the right, 2 a mirror left-right and 4 top-bottom. Each
        ' case gives the result's size, a point in the turned white corner mark (negated to black)
        ' and one in the rest of the red top half (negated to cyan).
        For Each c In {(6, New Size(100, 200), New Point(80, 40), New Point(75, 140)),
                       (2, New Size(100, 50), New Point(80, 10), New Point(30, 12)),
                       (4, New Size(100, 50), New Point(20, 40), New Point(70, 37))}
            Dim jpeg As New List(Of Byte)
            Using bmp As New Bitmap(200, 100), gr As Graphics = Graphics.FromImage(bmp), ms As New MemoryStream
                gr.Clear(Color.Red)
                gr.FillRectangle(Brushes.Blue, 0, 50, 200, 50)
                gr.FillRectangle(Brushes.White, 0, 0, 80, 40)
                bmp.Save(ms, Imaging.ImageFormat.Jpeg)
                jpeg.AddRange(ms.ToArray)
            End Using
            ' An APP1 Exif block right after the JPEG start: little-endian TIFF header and one IFD
            ' entry, orientation (0x0112).
            jpeg.InsertRange(2, {&HFF, &HE1, 0, 34, &H45, &H78, &H69, &H66, 0, 0,
                                 &H49, &H49, &H2A, 0, 8, 0, 0, 0,
                                 1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, CByte(c.Item1), 0, 0, 0,
                                 0, 0, 0, 0})
            File.WriteAllBytes(src, jpeg.ToArray)

            File_Resize_Check_and_Start({src})

            Using result As New Bitmap(Path.Combine(out, "a_convert.jpg"))
                Assert.Equal(c.Item2, result.Size)
                Dim mark As Color = result.GetPixel(c.Item3.X, c.Item3.Y), red As Color = result.GetPixel(c.Item4.X, c.Item4.Y)
                Assert.True(mark.R < 60 AndAlso mark.G < 60 AndAlso mark.B < 60, c.Item1 & " " & mark.ToString)
                Assert.True(red.R < 60 AndAlso red.G > 200 AndAlso red.B > 200, c.Item1 & " " & red.ToString)
            End Using
        Next
    End Sub
End Class
