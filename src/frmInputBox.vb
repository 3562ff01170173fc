' Prompts for one line of text, taking its label, caption and default from shared variables and
' returning the typed text in InputBox_Str, or an empty string on cancel.
Imports 画像一括リサイザー.modINI関係

Public Class frmInputBox
    Private Sub frmInputBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button4_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Escape Then
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub frmInputBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2010_11_03_mem_20
        ' Cleared first so that closing the window without Button4 leaves an empty result.
        InputBox_Str = ""
        Label1.Text = InputBox_text
        Me.Text = InputBox_title
        TextBox1.Text = InputBox_default_str
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        InputBox_Str = TextBox1.Text
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        InputBox_Str = ""
        Me.Close()
    End Sub
End Class
