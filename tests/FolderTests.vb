Public Class FolderTests
    Inherits TestEnv

    <Fact>
    Public Sub Folder_search_finds_pictures_at_every_depth()
        Dim top As String = New_Folder("top")
        Dim deep As String = Path.Combine(top, "one", "two")
        Directory.CreateDirectory(deep)
        Dim a As String = Make_Picture(top, "a.JPG", 10, 10)
        Dim b As String = Make_Picture(Path.Combine(top, "one"), "b.png", 10, 10)
        Dim c As String = Make_Picture(deep, "c.bmp", 10, 10)
        Dim w As String = Make_Picture(deep, "w.webp", 10, 10)
        File.WriteAllText(Path.Combine(deep, "notes.txt"), "")
        Dim lbl As New Label

        For Each webp As Boolean In {True, False}
            Webp_dll_x64_flg = webp
            File_Folder_Files_Ary = New List(Of String)
            Folder_search_Stop_Flg = False
            Folder_Files_Check(top, lbl)

            Dim expected As New List(Of String) From {a, b, c}
            If webp Then expected.Add(w)
            Assert.Equal(expected.OrderBy(Function(f) f), File_Folder_Files_Ary.OrderBy(Function(f) f))
        Next
        Assert.Contains(deep, lbl.Text)
    End Sub
End Class
