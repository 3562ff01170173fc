' Keeps the program's settings as public module fields and saves or loads them as strings in the
' Data section of an INI file under the user's roaming AppData folder, in a company and product
' subfolder. PutIni and GetIni wrap the Windows profile-string calls with directory creation and
' length limits, and INI_Save_Load writes every field or reads every field back, falling back to
' defaults and rewriting the file when it is missing or a value fails to convert. The remaining
' helpers range-check a value into a control, convert digits to full-width and show an input box.
Imports System.IO

Module modINI関係

	''' <summary>
	''' PutIni and GetIni create this folder on first use; ini_FileName is derived from it once when
	''' the module starts, so changing App_Path later does not move the INI file.
	''' </summary>
	Public App_Path As String = System.IO.Path.Combine(System.Environment.GetFolderPath(
				Environment.SpecialFolder.ApplicationData), System.IO.Path.Combine(Application.CompanyName, Application.ProductName))
	Public ReadOnly desktop_path As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
	Public Const ini_FileName2 As String = "画像一括リサイザー2.ini"
	Public ReadOnly ini_FileName As String = Path.Combine(App_Path, ini_FileName2)

	''' <summary>
	''' Each setting's default appears in three places that must agree: this initializer, its GetIni
	''' default in INI_Save_Load and the reset block at L2; a new setting also needs a PutIni line
	''' in the save list.
	''' </summary>
	Public Output_width As Integer = 1024
	Public Output_height As Integer = 768
	Public Output_chohen As Integer = 1024
	Public Output_Percent As Integer = 50
	Public Output_Resize_Flg As Byte = 0
	Public Output_Path As String = desktop_path ' 最終デスクトップ
	Public Output_Path_Flg As Byte = 0
	Public Last_Input_Path As String = desktop_path

	Public SaveFileCName As String = "_convert"
	Public SaveFileCName_Flg As Byte = 1
	Public SaveFileCName_Pos As Byte = 1
	Public SaveFileNoName_Flg As Byte = 0
	Public SaveFileNoName_Pos As Byte = 1
	Public SaveFileNoName_Keta As Integer = 3
	Public SaveFileNewName_Flg As Byte = 0
	Public SaveFileNewName As String = "NewResizeImage"
	Public Output_Image_Format_Flg As Byte = 0
	Public Output_Image_Format As Byte = 1
	Public Jpg_Quality_Flg As Integer = 85
	Public Output_Overwrite_Flg As Byte = 0
	Public Msgbox_Show_Flg As Byte = 1
	Public Negative_Image_Flg As Byte = 0
	Public str_Inner_Position As Byte = 0
	Public ExifOrientation_Flg As Byte = 1
	Public Direct_Bitmpa_File_Create_Flg As Byte = 0

	Public DelMotoImageFile_Flg As Byte = 0
	Public Convert_SubDir_WebP_Flg As Byte = 1
	Public Delete_After_WebP_Flg As Byte = 0
	Public Output_WebP_Overwrite_Flg As Byte = 0


	''' <summary>
	''' Limit in characters for section, key, default and file name; a longer argument makes PutIni
	''' skip the write and GetIni return the default.
	''' </summary>
	Dim max_ini_length As Integer = 5120
	Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)

		' The write happens only when all three name arguments fit the limit; Param is not
		' checked, and the API result is ignored, so a failed write is silent.
		If Not Directory.Exists(App_Path) Then Directory.CreateDirectory(App_Path)
		If Directory.Exists(Path.GetDirectoryName(App_Path)) Then
			If ApName.Length > max_ini_length OrElse _
						KeyName.Length > max_ini_length OrElse _
						Filename.Length > max_ini_length Then
				Exit Sub
			End If
			NativeMethods.WritePrivateProfileString(ApName, KeyName, Param, Filename)
		End If

	End Sub

	' iniファイルから読み込み
	Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String

		Try
			If Not Directory.Exists(App_Path) Then Directory.CreateDirectory(App_Path)

			' Defaults is measured too; numeric defaults from INI_Save_Load arrive here already
			' converted to strings.
			If Not Directory.Exists(Path.GetDirectoryName(Filename)) OrElse _
				ApName.Length > max_ini_length OrElse _
				KeyName.Length > max_ini_length OrElse _
				Defaults.Length > max_ini_length OrElse
				Filename.Length > max_ini_length Then

				' Exit Try skips the API call and falls through to return Defaults.
				Exit Try

			End If

			Dim rnd As New Random()
			' Capacity is passed as nSize, so the API writes no more characters than the buffer
			' holds; it is at least max_ini_length and up to 49 more.
			Dim Returned_String As New System.Text.StringBuilder(max_ini_length + rnd.Next(50))
			rnd = Nothing

			Call NativeMethods.GetPrivateProfileString(ApName, KeyName, Defaults, Returned_String, Returned_String.Capacity, Filename)

			' The buffer is copied back up to the first null character. An empty value also returns
			' Defaults.
			If Returned_String.Length > 0 Then
				Return Returned_String.ToString
			End If
		Catch ex As Exception

		End Try
		' Reached after an early exit, an empty result, or any exception, such as Nothing passed
		' for a name.
		Return Defaults
	End Function


	' iniファイルへの保存・読み込み
	Sub INI_Save_Load(ByVal Save_Flg As Boolean)

		' A runtime error while loading jumps to L2. This includes non-numeric text, or a value over
		' 255 for a Byte setting.
		On Error GoTo L2

		' True writes every field; False reads them, and a missing file or failed read resets all
		' fields and then saves them through L0, so the file is created or repaired.
		If Save_Flg Then
			' A failed save reaches the caller and leaves the settings in memory as they are.
			On Error GoTo 0
' Also reached from L2 once defaults are set; the Soft_Name entry in section ID records the INI
' file name.
L0:

			PutIni("ID", "Soft_Name", ini_FileName2, ini_FileName)
			PutIni("Data", "Output_width", Output_width.ToString, ini_FileName)
			PutIni("Data", "Output_height", Output_height.ToString, ini_FileName)
			PutIni("Data", "Output_chohen", Output_chohen.ToString, ini_FileName)
			PutIni("Data", "Output_Percent", Output_Percent.ToString, ini_FileName)
			PutIni("Data", "Output_Resize_Flg", Output_Resize_Flg.ToString, ini_FileName)
			PutIni("Data", "Output_Path", Output_Path, ini_FileName)
			PutIni("Data", "Output_Path_Flg", Output_Path_Flg.ToString, ini_FileName)
			PutIni("Data", "Last_Input_Path", Last_Input_Path, ini_FileName)

			PutIni("Data", "SaveFileCName", SaveFileCName, ini_FileName)
			PutIni("Data", "SaveFileCName_Flg", SaveFileCName_Flg.ToString, ini_FileName)
			PutIni("Data", "SaveFileCName_Pos", SaveFileCName_Pos.ToString, ini_FileName)
			PutIni("Data", "SaveFileNoName_Flg", SaveFileNoName_Flg.ToString, ini_FileName)
			PutIni("Data", "SaveFileNoName_Pos", SaveFileNoName_Pos.ToString, ini_FileName)
			PutIni("Data", "SaveFileNoName_Keta", SaveFileNoName_Keta.ToString, ini_FileName)
			PutIni("Data", "SaveFileNewName_Flg", SaveFileNewName_Flg.ToString, ini_FileName)
			PutIni("Data", "SaveFileNewName", SaveFileNewName, ini_FileName)

			PutIni("Data", "Output_Image_Format_Flg", Output_Image_Format_Flg.ToString, ini_FileName)
			PutIni("Data", "Output_Image_Format", Output_Image_Format.ToString, ini_FileName)
			PutIni("Data", "Jpg_Quality_Flg", Jpg_Quality_Flg.ToString, ini_FileName)
			PutIni("Data", "Output_Overwrite_Flg", Output_Overwrite_Flg.ToString, ini_FileName)
			PutIni("Data", "DelMotoImageFile_Flg", DelMotoImageFile_Flg.ToString, ini_FileName)

			PutIni("Data", "Msgbox_Show_Flg", Msgbox_Show_Flg.ToString, ini_FileName)
			PutIni("Data", "Negative_Image_Flg", Negative_Image_Flg.ToString, ini_FileName)
			PutIni("Data", "str_Inner_Position", str_Inner_Position.ToString, ini_FileName)
			PutIni("Data", "ExifOrientation_Flg", ExifOrientation_Flg.ToString, ini_FileName)
			PutIni("Data", "Direct_Bitmpa_File_Create_Flg", Direct_Bitmpa_File_Create_Flg.ToString, ini_FileName)

			PutIni("Data", "Convert_SubDir_WebP_Flg", Convert_SubDir_WebP_Flg.ToString, ini_FileName)
			PutIni("Data", "Delete_After_WebP_Flg", Delete_After_WebP_Flg.ToString, ini_FileName)
			PutIni("Data", "Output_WebP_Overwrite_Flg", Output_WebP_Overwrite_Flg.ToString, ini_FileName)

		Else
L1:
			' A missing file drops straight to L2, so a first run writes a file full of defaults.
			If File.Exists(ini_FileName) Then

				' Each string from GetIni is converted on assignment to the field's type; text
				' such as "abc", or "300" for a Byte field, raises an error that jumps to L2 and
				' discards every value read so far.
				Output_width = GetIni("Data", "Output_width", 1024, ini_FileName)
				Output_height = GetIni("Data", "Output_height", 768, ini_FileName)
				Output_chohen = GetIni("Data", "Output_chohen", 1024, ini_FileName)
				Output_Percent = GetIni("Data", "Output_Percent", 50, ini_FileName)
				Output_Resize_Flg = GetIni("Data", "Output_Resize_Flg", 0, ini_FileName)
				Output_Path = GetIni("Data", "Output_Path", desktop_path, ini_FileName)
				Output_Path_Flg = GetIni("Data", "Output_Path_Flg", 0, ini_FileName)
				Last_Input_Path = GetIni("Data", "Last_Input_Path", desktop_path, ini_FileName)

				SaveFileCName = GetIni("Data", "SaveFileCName", "_convert", ini_FileName)
				SaveFileCName_Flg = GetIni("Data", "SaveFileCName_Flg", 1, ini_FileName)
				SaveFileCName_Pos = GetIni("Data", "SaveFileCName_Pos", 1, ini_FileName)
				SaveFileNoName_Flg = GetIni("Data", "SaveFileNoName_Flg", 0, ini_FileName)
				SaveFileNoName_Pos = GetIni("Data", "SaveFileNoName_Pos", 1, ini_FileName)
				' CByte limits this Integer setting to 0 through 255; a larger stored value jumps
				' to L2.
				SaveFileNoName_Keta = CByte(GetIni("Data", "SaveFileNoName_Keta", 3, ini_FileName))
				SaveFileNewName_Flg = GetIni("Data", "SaveFileNewName_Flg", 0, ini_FileName)
				SaveFileNewName = GetIni("Data", "SaveFileNewName", "NewResizeImage", ini_FileName)

				Output_Image_Format_Flg = GetIni("Data", "Output_Image_Format_Flg", 0, ini_FileName)
				Output_Image_Format = GetIni("Data", "Output_Image_Format", 1, ini_FileName)
				Jpg_Quality_Flg = GetIni("Data", "Jpg_Quality_Flg", 85, ini_FileName)
				Output_Overwrite_Flg = GetIni("Data", "Output_Overwrite_Flg", 0, ini_FileName)
				DelMotoImageFile_Flg = GetIni("Data", "DelMotoImageFile_Flg", 0, ini_FileName)

				Msgbox_Show_Flg = GetIni("Data", "Msgbox_Show_Flg", 1, ini_FileName)
				Negative_Image_Flg = GetIni("Data", "Negative_Image_Flg", 0, ini_FileName)
				str_Inner_Position = GetIni("Data", "str_Inner_Position", 0, ini_FileName)
				ExifOrientation_Flg = GetIni("Data", "ExifOrientation_Flg", 1, ini_FileName)
				Direct_Bitmpa_File_Create_Flg = GetIni("Data", "Direct_Bitmpa_File_Create_Flg", 0, ini_FileName)

				Convert_SubDir_WebP_Flg = GetIni("Data", "Convert_SubDir_WebP_Flg", 1, ini_FileName)
				Delete_After_WebP_Flg = GetIni("Data", "Delete_After_WebP_Flg", 0, ini_FileName)
				Output_WebP_Overwrite_Flg = GetIni("Data", "Output_WebP_Overwrite_Flg", 0, ini_FileName)


				' Keeps a successful load from running the reset block and rewriting the file.
				Exit Sub
			End If

L2:
			Output_width = 1024
			Output_height = 768
			Output_chohen = 1024
			Output_Percent = 50
			Output_Resize_Flg = 0
			Output_Path = desktop_path
			Output_Path_Flg = 0
			Last_Input_Path = desktop_path
			SaveFileCName = "_convert"
			SaveFileCName_Flg = 1
			SaveFileCName_Pos = 1
			SaveFileNoName_Flg = 0
			SaveFileNoName_Pos = 1
			SaveFileNoName_Keta = 3
			SaveFileNewName_Flg = 0
			SaveFileNewName = "NewResizeImage"
			Output_Image_Format_Flg = 0
			Output_Image_Format = 1
			Jpg_Quality_Flg = 85
			Output_Overwrite_Flg = 0
			DelMotoImageFile_Flg = 0
			Msgbox_Show_Flg = 1
			Negative_Image_Flg = 0
			str_Inner_Position = 0
			ExifOrientation_Flg = 1
			Direct_Bitmpa_File_Create_Flg = 0

			Convert_SubDir_WebP_Flg = 1
			Delete_After_WebP_Flg = 0
			Output_WebP_Overwrite_Flg = 0

			' Jumping into the If branch saves the defaults; when L2 was reached through On Error,
			' the handler is still active, so an error while saving goes to the caller.
			GoTo L0
		End If

	End Sub

	''' <summary>
	''' Renge_Object is late-bound, so any object exposing Minimum, Maximum and Value works. With
	''' Minimum 1, Maximum 100 and a default of 50, a value of 150 sets both the caller's variable
	''' and Value to 50; Nothing leaves everything unchanged.
	''' </summary>
	Public Sub Value_Overflow_Range_Check_Set(ByRef CheckValue As Decimal, ByRef Renge_Object As Object, ByVal Defalt_Value As Decimal)
		Try
			If Renge_Object IsNot Nothing Then
				If CheckValue < Renge_Object.Minimum OrElse CheckValue > Renge_Object.Maximum Then
					CheckValue = Defalt_Value
				End If
				Renge_Object.Value = CheckValue
			End If
		Catch ex As Exception
			' If the object lacks those members or rejects the value, only the caller's variable
			' is reset and the object keeps its old Value.
			CheckValue = Defalt_Value
		End Try

	End Sub

	''' <summary>
	''' Replaces each ASCII digit with its full-width form and leaves other characters alone, so
	''' "v1.20" becomes "v１.２０"; a Nothing argument fails inside the Try and comes back as Nothing.
	''' </summary>
	Public Function Zenkaku_Convert(ByVal fff As String) As String

		Try
			fff = fff.Replace("0", "０")
			fff = fff.Replace("1", "１")
			fff = fff.Replace("2", "２")
			fff = fff.Replace("3", "３")
			fff = fff.Replace("4", "４")
			fff = fff.Replace("5", "５")
			fff = fff.Replace("6", "６")
			fff = fff.Replace("7", "７")
			fff = fff.Replace("8", "８")
			fff = fff.Replace("9", "９")
		Catch ex As Exception

		End Try

		Return fff

	End Function

	''' <summary>
	''' The prompt, title and default are stored here before the dialog opens, and InputBox_Str is
	''' what InputBox_Show returns after it closes.
	''' </summary>
	Public InputBox_Str As String = ""
	Public InputBox_text As String = ""
	Public InputBox_title As String = ""
	Public InputBox_default_str As String = ""
	Public Function InputBox_Show(ByVal text As String, ByVal title As String, ByVal default_str As String) As String

		' Cleared first, so the result is empty unless InputBox_Str is set while the dialog is
		' open.
		InputBox_Str = ""
		InputBox_text = text
		InputBox_title = title
		InputBox_default_str = default_str

		' frmInputBox is used as the form's default instance and shown modally, so this call
		' blocks until the dialog closes.
		frmInputBox.ShowDialog()

		Return InputBox_Str

	End Function

End Module
