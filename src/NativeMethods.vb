Imports System.Runtime.InteropServices

''' <summary>
''' Holds only P/Invoke declarations. The two INI functions are declared CharSet.Unicode, which is what
''' CharSet.Auto means on Windows; Mono on Linux would pass Auto strings and buffers as UTF-8, not the
''' UTF-16 that the INI functions read and write.
''' nSize and cchBuffer count characters, not bytes. GetShortPathName returns the needed length when
''' the StringBuilder is too small and 0 on failure. For the first three declarations, SetLastError
''' lets Marshal.GetLastWin32Error report why a call failed.
''' </summary>
Friend NotInheritable Class NativeMethods

    Private Sub New()
        'ヘルパークラスなのでインスタンスは作らない
    End Sub

    ''' <summary>
    ''' 指定されたセクション内のキーに値を関連づけます。
    ''' iniファイルに書き込みます。
    ''' </summary>
    ''' <param name="lpAppName">セクションの名前</param>
    ''' <param name="lpKeyName">キーの名前</param>
    ''' <param name="lpString">キーの値。Null参照ならキーと等号を削除</param>
    ''' <param name="lpFileName">iniファイルの名前</param>
    ''' <returns>成功した時、0以外が返される。失敗した時、0が返される</returns>
    <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Friend Shared Function WritePrivateProfileString( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) As Boolean
    End Function


    ''' <summary>
    ''' 指定されたセクションにある指定されたキーに関連付けられた文字列を取得します。
    ''' iniファイルから読み込みます。
    ''' </summary>
    ''' <param name="lpAppName">セクションの名前</param>
    ''' <param name="lpKeyName">キーの名前</param>
    ''' <param name="lpDefault">キーが見つからない時に返される文字列</param>
    ''' <param name="lpReturnedString">取得した文字列を受け取るバッファ</param>
    ''' <param name="nSize">コピーする文字の最大数</param>
    ''' <param name="lpFileName">iniファイルの名前</param>
    ''' <returns>コピーされた文字数</returns>
    <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)> _
    Friend Shared Function GetPrivateProfileString( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As System.Text.StringBuilder, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) As Integer
    End Function


    '*** SetForegroundWindow API
    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)>
    Friend Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    'ショートネーム API
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)>
    Friend Shared Function GetShortPathName(<MarshalAs(UnmanagedType.LPTStr)> ByVal lpszLongPath As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal lpszShortPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer
    End Function


End Class
