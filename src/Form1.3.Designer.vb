Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkSaveFileCName_Flg As CheckBox
    Friend WithEvents chkSaveFileNoName_Flg As CheckBox
    Friend WithEvents numSaveFileNoName_Keta As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents chkSaveFileNewName_Flg As CheckBox
    Friend WithEvents txtSaveFileNewName As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents chkSaveFileNoName_Pos0 As RadioButton
    Friend WithEvents chkSaveFileNoName_Pos1 As RadioButton
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents chkSaveFileCName_Pos1 As RadioButton
    Friend WithEvents chkSaveFileCName_Pos0 As RadioButton
    Friend WithEvents optOutput_Image_Format3 As RadioButton
    Friend WithEvents optOutput_Image_Format2 As RadioButton
    Friend WithEvents optOutput_Image_Format1 As RadioButton
    Friend WithEvents optOutput_Image_Format0 As RadioButton
    Friend WithEvents trkJpg_Quality_Flg As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents chkOutput_Overwrite_Flg As CheckBox
    Friend WithEvents 一括設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WQVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PHDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkNegative_Image_Flg As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents optstr_Inner_Position1 As RadioButton
    Friend WithEvents optstr_Inner_Position0 As RadioButton
    Friend WithEvents optstr_Inner_Position7 As RadioButton
    Friend WithEvents optstr_Inner_Position6 As RadioButton
    Friend WithEvents optstr_Inner_Position5 As RadioButton
    Friend WithEvents optstr_Inner_Position4 As RadioButton
    Friend WithEvents optstr_Inner_Position3 As RadioButton
    Friend WithEvents optstr_Inner_Position2 As RadioButton
    Friend WithEvents Button6 As Button
    Friend WithEvents chkSaveFileCName_Pos2 As RadioButton
    Friend WithEvents Button7 As Button
End Class
