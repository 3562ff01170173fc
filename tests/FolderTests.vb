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

        ' With the settings in ~/.config, only that folder is kept out of the home folder. Mono reads
        ' the home folder once at its start, and the rule matches path text, so a copy of the home
        ' path inside this test's folder stands for it.
        Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Dim copy As String = Path.Combine(New_Folder("copy"), home.TrimStart("/"c)), settings As String = Path.Combine(copy, ".config", "画像一括リサイザー")
        Directory.CreateDirectory(settings)
        Dim p As String = Make_Picture(Directory.CreateDirectory(Path.Combine(copy, "Pictures")).FullName, "p.png", 10, 10)
        Make_Picture(settings, "s.png", 10, 10)
        Dim config As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(home, ".config"))
        Try
            File_Folder_Files_Ary = New List(Of String)
            Folder_Files_Check(copy, lbl)
            Folder_Files_Check(settings, lbl)
            Assert.Equal({p}, File_Folder_Files_Ary)
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
        End Try
    End Sub
End Class
