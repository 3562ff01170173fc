Public Class frm処理進行表示

    Private Sub frm処理進行表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2010_11_03_mem_20
    End Sub

    ''' <summary>
    ''' The resize loop reads the flag between files, so the file being written is finished first.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Output_Image_Make_Cancel_Flg = True
    End Sub
End Class
