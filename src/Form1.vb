<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its handle and controls even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone. The container stays Nothing when the designer added no non-visual
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last, after the form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnFolder_search_Stop_Flg As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents optOutput_Resize_Flg5 As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents numOutput_chohen As NumericUpDown
    Friend WithEvents chkExifOrientation_Flg As CheckBox
    Friend WithEvents 補助機能ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 画像を一括してWebPに変換するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents optOutput_Image_Format4 As RadioButton
    Friend WithEvents chkDirect_Bitmpa_File_Create_Flg As CheckBox
    Friend WithEvents Button9 As Button
    Friend WithEvents chkDelMotoImageFile As CheckBox
    Friend WithEvents TabPage5 As TabPage

    ''' <summary>
    ''' Both flags start as False for each new form instance.
    ''' </summary>
    Dim form_Open_Flg As Boolean = False
    Dim ReLoad_Flg As Boolean = False

    ''' <summary>
    ''' The array stays Nothing until it is assigned, so readers must check for Nothing before using
    ''' Length or indexing.
    ''' </summary>
    Dim D_D_GetString() As String
    ''' <summary>
    ''' The field stays Nothing until a Timer is created and assigned.
    ''' </summary>
    Dim D_D_Timer As Timer

    ''' <summary>
    ''' Every WithEvents control field above stays Nothing until InitializeComponent runs, so no
    ''' control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
