<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputBox
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        TextBox1 = New TextBox()
        Button4 = New Button()
        Button1 = New Button()
        Label1 = New Label()
        SuspendLayout()
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.Location = New Point(22, 74)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(432, 22)
        TextBox1.TabIndex = 0
        TextBox1.Text = "44444444444444"
        ' 
        ' Button4
        ' 
        Button4.Location = New Point(380, 6)
        Button4.Name = "Button4"
        Button4.Size = New Size(74, 24)
        Button4.TabIndex = 5
        Button4.Text = "OK"
        Button4.UseVisualStyleBackColor = True
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(380, 36)
        Button1.Name = "Button1"
        Button1.Size = New Size(74, 26)
        Button1.TabIndex = 5
        Button1.Text = "キャンセル"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("MS UI Gothic", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label1.Location = New Point(20, 12)
        Label1.Name = "Label1"
        Label1.Size = New Size(48, 15)
        Label1.TabIndex = 6
        Label1.Text = "Label1"
        ' 
        ' frmInputBox
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(472, 113)
        Controls.Add(Label1)
        Controls.Add(Button1)
        Controls.Add(Button4)
        Controls.Add(TextBox1)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmInputBox"
        StartPosition = FormStartPosition.CenterScreen
        Text = "URLの直接入力"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
