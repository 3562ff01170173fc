''' <summary>
''' Tests the list-up dialog's saved list. The tests check what the dialog lists when it opens, what
''' Button3 puts into Resize_Image_FilePath_List, and that Button5 leaves that list Nothing. They
''' also check that the previous selection's preview image is released. List_Up reads the list right
''' after Show and only then replaces it, so each call returns what the previous confirmation saved.
''' </summary>
Public Class ListUpTests
    Inherits TestEnv

    ''' <summary>
    ''' Opens the list-up dialog, lets it load the saved list, replaces the list with files when
    ''' they are given, and returns what it listed.
    ''' </summary>
    Private Shared Function List_Up(Optional files() As String = Nothing) As String()
        Dim dlg As New frmListUpDlg
        dlg.Show()
        ' This is read before anything is changed, so it is the list loaded at opening.
        Dim listed() As String = dlg.ListBox1.Items.Cast(Of String).ToArray
        If files Is Nothing Then
            dlg.Close()
        Else
            dlg.ListBox1.Items.Clear()
            dlg.ListBox1.Items.AddRange(files)
            dlg.Button3.PerformClick()
        End If
        Return listed
    End Function

    <Fact>
    Public Sub The_saved_list_comes_back_at_the_next_opening()
        Dim src As String = New_Folder("in")
        Dim a As String = Make_Picture(src, "a.png", 10, 10), b As String = Make_Picture(src, "b.png", 10, 10)
        Dim c As String = Make_Picture(src, "c.png", 10, 10), d As String = Make_Picture(src, "d.png", 10, 10)

        List_Up({c, a, b, d})
        Assert.Equal({c, a, b, d}, Resize_Image_FilePath_List.Cast(Of String).ToArray)
        File.Delete(a)
        ' a was deleted, so the saved c, a, b, d comes back without it.
        Assert.Equal({c, b, d}, List_Up({d, b}))

        ' The longer list saved before does not come back after the shorter one.
        Assert.Equal({d, b}, List_Up())
    End Sub

    <Fact>
    Public Sub Choosing_another_file_releases_the_preview_before()
        Dim src As String = New_Folder("in")
        Dim dlg As New frmListUpDlg
        dlg.Show()
        dlg.ListBox1.Items.Clear()
        dlg.ListBox1.Items.AddRange({Make_Picture(src, "a.png", 10, 10), Make_Picture(src, "b.png", 20, 10)})
        dlg.ListBox1.SelectedIndex = 0
        Dim first As Image = dlg.PictureBox1.Image
        dlg.ListBox1.ClearSelected()
        dlg.ListBox1.SelectedIndex = 1

        Assert.Equal(20, dlg.PictureBox1.Image.Width)
        ' Reading Width of a disposed Image throws ArgumentException, so this shows the first
        ' preview was disposed.
        Assert.Throws(Of ArgumentException)(Function() first.Width)
        dlg.Close()
    End Sub

    <Fact>
    Public Sub Cancel_leaves_no_list_and_keeps_the_saved_one()
        Dim src As String = New_Folder("in")
        Dim a As String = Make_Picture(src, "a.png", 10, 10)
        List_Up({a})

        Dim dlg As New frmListUpDlg
        dlg.Show()
        dlg.ListBox1.Items.Clear()
        dlg.Button5.PerformClick()

        ' Cancelling sets the list to Nothing, even though the earlier List_Up had filled it.
        Assert.Null(Resize_Image_FilePath_List)
        Assert.Equal({a}, List_Up())
    End Sub
End Class
