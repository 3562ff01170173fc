Public Class frmPreview

    ''' <summary>
    ''' Preview_Flg 0 shows the model as the current settings resize it, with the output file name
    ''' and size in the title; 1 shows the model turned by the rotation setting only.
    ''' </summary>
    Private Sub frmPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2010_11_03_mem_20
        Dim Model_Image As Bitmap = Model_Image_Make()
        If Preview_Flg = 0 Then
            Dim bmpResult As Bitmap = Resize_Image_Make(Model_Image)
            Model_Image.Dispose()
            Me.Text = Save_FileName_Get("sample.jpg", 1) & Preview_Extension() & "　（" & bmpResult.Width & "×" & bmpResult.Height & "）"
            PictureBox1.Image = bmpResult
        Else
            Rotate_Image(Model_Image, str_Inner_Position)
            Me.Text = "回転プレビュー"
            PictureBox1.Image = Model_Image
        End If
    End Sub

    Private Sub frmPreview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' 見本の画像（4:3）。上端の左寄りに印があるので、回転や反転の向きがわかる
    ''' </summary>
    Private Function Model_Image_Make() As Bitmap
        Dim bmp As New Bitmap(640, 480)
        Using gr As Graphics = Graphics.FromImage(bmp)
            gr.Clear(Color.LightSkyBlue)
            gr.FillRectangle(Brushes.SeaGreen, 0, 360, 640, 120)
            gr.FillPolygon(Brushes.Red, {New Point(160, 10), New Point(80, 130), New Point(240, 130)})
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The extension that File_Resize_Check_and_Start gives a .jpg source.
    ''' </summary>
    Private Function Preview_Extension() As String
        If Output_Image_Format_Flg = 0 Then Return ".jpg"
        Select Case Output_Image_Format
            Case 1
                Return ".jpg"
            Case 2
                Return ".gif"
            Case 3
                Return ".png"
            Case 4
                Return ".webp"
            Case Else
                Return ".bmp"
        End Select
    End Function
End Class
