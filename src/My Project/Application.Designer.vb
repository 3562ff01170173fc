Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Form1 の既定のインスタンスを、メイン画面として起動します。
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.画像一括リサイザー.Form1
        End Sub
    End Class
End Namespace
