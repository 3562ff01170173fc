''' <summary>
''' Drives the main window as a user would, after Main_Form has set a known screen, and then checks
''' the files in the output folder or what an opened dialog showed. Drop calls the private
''' drag-and-drop handler by reflection and pumps messages until the form's D_D_Timer field is
''' cleared, so the asserts run only after the search and resize. With_Dialog serves windows opened
''' modally: its timer ticks inside the dialog's message loop and hands the visible dialog to
''' answer, which must end the dialog or click never returns.
''' </summary>
Public Class Form1Tests
    Inherits TestEnv

    ''' <summary>
    ''' Drops paths on the main window as a drag and drop would, and waits until its search and
    ''' resize are over.
    ''' </summary>
    Private Shared Sub Drop(frm As Form1, ParamArray paths() As String)
        ' Key state and drop point are zero; the data carries the paths in the FileDrop format
        ' that dropped files use.
        Raise(frm, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        ' The drop hands its paths to a timer, which clears D_D_Timer when it starts its work.
        Dim Timer_Field As Reflection.FieldInfo = GetType(Form1).GetField("D_D_Timer", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' Pump_Until gives up after 30 seconds, so a drop that never starts its work ends in
        ' failed asserts, not a hung test.
        Pump_Until(Function() Timer_Field.GetValue(frm) Is Nothing)
    End Sub

    ''' <summary>
    ''' Runs click while a timer answers the modal window of type T that it opens with answer.
    ''' </summary>
    Private Shared Sub With_Dialog(Of T As Form)(click As Action, answer As Action(Of T))
        ' The timer has to run before click, because a click that opens a modal window returns
        ' only when that window closes, and the modal loop still delivers these ticks.
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                     If dlg IsNot Nothing AndAlso dlg.Visible Then
                                         ' Stopping first keeps a later tick from answering the
                                         ' same dialog again while answer is still running.
                                         tmr.Stop()
                                         answer(dlg)
                                     End If
                                 End Sub
            tmr.Start()
            click()
        End Using
    End Sub

    <Fact>
    Public Sub Dropped_files_and_folders_are_resized()
        Dim out As String = New_Folder("out"), src As String = New_Folder("in")
        Dim nested As String = New_Folder("folder", "nested")
        Make_Picture(nested, "c.gif", 300, 150)
        Dim frm As Form1 = Main_Form(out)

        ' The folder holding nested is dropped, so c.gif is found one level below the dropped
        ' folder.
        Drop(frm, Make_Picture(src, "a.png", 200, 100), Make_Picture(src, "b.jpg", 400, 800), Path.GetDirectoryName(nested))

        Assert.Equal({"a_convert.png", "b_convert.jpg", "c_convert.gif"}, File_Names(out))
        ' 300×150 at width 100 with the ratio kept gives 100×50, and the 400×800 picture becomes
        ' 100×200: it is scaled by width although it is taller than wide.
        Assert.Equal(New Size(100, 50), Picture_Size(Path.Combine(out, "c_convert.gif")))
        Assert.Equal(New Size(100, 200), Picture_Size(Path.Combine(out, "b_convert.jpg")))
    End Sub

    <Fact>
    Public Sub A_stopped_folder_search_resizes_nothing()
        Dim out As String = New_Folder("out"), folder As String = New_Folder("folder")
        Make_Picture(folder, "a.png", 50, 50)
        Dim frm As Form1 = Main_Form(out)
        ' The stop comes while the search shows the folder it searches.
        Dim stopper As EventHandler = Sub() If frm.Label13.Text.Contains(folder) Then Folder_search_Stop_Flg = True
        ' The handler raises the stop flag once Label13 shows the dropped folder's path, which
        ' happens during the search.
        AddHandler frm.Label13.TextChanged, stopper

        Drop(frm, folder)

        RemoveHandler frm.Label13.TextChanged, stopper
        ' The folder held a picture, so an empty output shows that the stopped search led to no
        ' resize.
        Assert.Empty(File_Names(out))
    End Sub

    <Fact>
    Public Sub The_list_up_dialog_resizes_its_list_in_order()
        Dim out As String = New_Folder("out"), src As String = New_Folder("in")
        Dim files() As String = {Make_Picture(src, "b.png", 200, 100), Make_Picture(src, "a.png", 200, 100)}
        Dim frm As Form1 = Main_Form(out)
        ' There is no added text, and a two-digit number goes before the name, so b.png, listed
        ' first, becomes 01b.png.
        frm.chkSaveFileCName_Flg.Checked = False
        frm.chkSaveFileNoName_Flg.Checked = True
        frm.chkSaveFileNoName_Pos0.Checked = True
        frm.numSaveFileNoName_Keta.Value = 2

        With_Dialog(Of frmListUpDlg)(AddressOf frm.Button8.PerformClick,
                                     Sub(dlg)
                                         dlg.ListBox1.Items.Clear()
                                         dlg.ListBox1.Items.AddRange(files)
                                         dlg.Button3.PerformClick()
                                     End Sub)

        ' The numbers follow the list's order, not the order of the names.
        Assert.Equal({"01b.png", "02a.png"}, File_Names(out))
    End Sub

    <Fact>
    Public Sub The_model_preview_shows_the_result_size_and_file_name()
        Dim frm As Form1 = Main_Form(New_Folder("out"))
        frm.optOutput_Resize_Flg0.Checked = True
        frm.numWidth.Value = 320
        frm.numHeight.Value = 200
        frm.chkOutput_Image_Format_Flg.Checked = True
        frm.optOutput_Image_Format3.Checked = True
        Dim title As String = "", shown As Size

        With_Dialog(Of frmPreview)(AddressOf frm.Button7.PerformClick,
                                   Sub(dlg)
                                       title = dlg.Text
                                       shown = dlg.PictureBox1.Image.Size
                                       dlg.Close()
                                   End Sub)

        ' The 640×480 model comes out exactly 320×200, so this method does not keep the 4:3 shape.
        Assert.Equal(New Size(320, 200), shown)
        ' The prefix comes from the same Save_FileName_Get call that the preview uses, so this
        ' checks only the extension that the format setting chose.
        Assert.StartsWith(Save_FileName_Get("sample.jpg", 1) & ".png", title)
        Assert.Contains("320×200", title)
    End Sub

    <Fact>
    Public Sub The_rotation_preview_of_a_quarter_turn_swaps_width_and_height()
        Dim frm As Form1 = Main_Form(New_Folder("out"))
        ' PerformClick only clicks a button that can be selected, and a button on a hidden tab
        ' page cannot be; this page is brought forward for Button6.
        frm.TabControl1.SelectedTab = frm.TabPage4
        Dim sizes As New List(Of Size)

        For Each radio As RadioButton In {frm.optstr_Inner_Position0, frm.optstr_Inner_Position1}
            radio.Checked = True
            With_Dialog(Of frmPreview)(AddressOf frm.Button6.PerformClick,
                                       Sub(dlg)
                                           sizes.Add(dlg.PictureBox1.Image.Size)
                                           dlg.Close()
                                       End Sub)
        Next

        Assert.NotEqual(sizes(0).Width, sizes(0).Height)
        ' A quarter turn swaps the model's sides, for example 640×480 into 480×640; the check
        ' before this one makes sure that the first preview is not square.
        Assert.Equal(New Size(sizes(0).Height, sizes(0).Width), sizes(1))
    End Sub

    <Fact>
    Public Sub The_help_files_lie_beside_the_program()
        Dim folder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        Assert.True(File.Exists(Path.Combine(folder, "readme.txt")))
        Assert.True(File.Exists(Path.Combine(folder, "ご利用者様向けの説明書.txt")))
    End Sub
End Class
