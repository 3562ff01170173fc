Imports System.Reflection

' The program's settings and its windows are shared by the whole process, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points the settings folder and the desktop at temporary folders before the program's modules
''' first run, so no test touches the real user's files. Each test class derives from this.
''' </summary>
Public MustInherit Class TestEnv
    Private Shared ReadOnly Data_Root As String = Init()

    Private Shared Function Init() As String
        ' The folders of the last run are cleared first.
        Dim root As String = Path.Combine(Path.GetTempPath(), "resizer-tests")
        For Each folder As String In {root, root & "-settings"}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        ' The settings live outside root: Folder_Files_Check skips everything under the parent of
        ' the settings folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(root & "-settings", "config"))
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(root & "-settings", "desktop"))
        Directory.CreateDirectory(Path.Combine(root & "-settings", "desktop"))
        Return root
    End Function

    ''' <summary>
    ''' A new empty folder of this test's own.
    ''' </summary>
    Protected Shared Function New_Folder(ParamArray parts() As String) As String
        Dim folder As String = Path.Combine(Data_Root, Guid.NewGuid().ToString("N"), Path.Combine(parts))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Saves a picture whose top half is red and bottom half blue.
    ''' </summary>
    Protected Shared Function Make_Picture(folder As String, name As String, width As Integer, height As Integer) As String
        Dim file As String = Path.Combine(folder, name)
        Using bmp As New Bitmap(width, height)
            Using gr As Graphics = Graphics.FromImage(bmp)
                gr.Clear(Color.Red)
                gr.FillRectangle(Brushes.Blue, 0, height \ 2, width, height - height \ 2)
            End Using
            Select Case Path.GetExtension(name).ToLower
                Case ".webp"
                    Webp_dll_x64_Check()
                    Webp_Convert_Encode(bmp, file)
                Case ".jpg", ".jpeg"
                    bmp.Save(file, Imaging.ImageFormat.Jpeg)
                Case ".gif"
                    bmp.Save(file, Imaging.ImageFormat.Gif)
                Case ".bmp"
                    bmp.Save(file, Imaging.ImageFormat.Bmp)
                Case Else
                    bmp.Save(file, Imaging.ImageFormat.Png)
            End Select
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Width and height of a picture file, .webp included.
    ''' </summary>
    Protected Shared Function Picture_Size(file As String) As Size
        If file.ToLower.EndsWith(".webp") Then
            Using bmp As Bitmap = Webp_Convert_Decode(file, Nothing)
                Return bmp.Size
            End Using
        End If
        Using img As Image = Image.FromFile(file)
            Return img.Size
        End Using
    End Function

    ''' <summary>
    ''' The names of the files in folder, sorted.
    ''' </summary>
    Protected Shared Function File_Names(folder As String) As String()
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray
    End Function

    ''' <summary>
    ''' Runs the message loop until done is True (or 30 seconds pass).
    ''' </summary>
    Protected Shared Sub Pump_Until(done As Func(Of Boolean))
        Dim limit As DateTime = DateTime.Now.AddSeconds(30)
        Do Until done() OrElse DateTime.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The program's main window (Form1's default instance), shown, with a screen that resizes to
    ''' Out_Folder without asking: width 100 with the aspect ratio kept, the source format, and
    ''' "_convert" at the end of the name.
    ''' </summary>
    Protected Shared Function Main_Form(Out_Folder As String) As Form1
        Dim frm As Form1 = 画像一括リサイザー.My.MyProject.Forms.Form1
        frm.Show()
        frm.txtOutput_Path.Text = Out_Folder
        frm.chkOutput_Path_Flg.Checked = False
        frm.chkMsgbox_Show_Flg.Checked = False
        frm.chkOutput_Image_Format_Flg.Checked = False
        frm.chkDelMotoImageFile.Checked = False
        frm.optOutput_Resize_Flg2.Checked = True
        frm.numWidth.Value = 100
        frm.optstr_Inner_Position0.Checked = True
        frm.chkNegative_Image_Flg.Checked = False
        frm.chkSaveFileNewName_Flg.Checked = False
        frm.chkSaveFileNoName_Flg.Checked = False
        frm.chkSaveFileCName_Flg.Checked = True
        frm.chkSaveFileCName_Pos1.Checked = True
        frm.txtSaveFileCName.Text = "_convert"
        Return frm
    End Function

    ''' <summary>
    ''' Calls a private event handler of a form the way its event would.
    ''' </summary>
    Protected Shared Sub Raise(frm As Form, Method_Name As String, e As EventArgs)
        frm.GetType().GetMethod(Method_Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {e})
    End Sub
End Class
