' Keeps the application's settings in the SETTING section of an INI file through the Win32
' private-profile APIs. ReadIniFile resets the shared gblTypSetting and fills it from the file,
' decrypting the stored password. WriteIniFile writes gblTypSetting back and encrypts the
' password. Both build the path from gblAppIniPath, so it must be set first, and both catch any
' exception, show it in a warning box and return False.
Imports System.Runtime.InteropServices

Module IniFileIO

    Public Const INIFILE_NAME As String = "KidsRegister.ini"

    ''セクション　設定用セクション
    Public Const INI_SECTION_SETTING As String = "SETTING"
    ''キー　メッセージ表示有無
    Public Const INI_KEY_SHOWMES As String = "SHOWMES"
    ''キー　パスワード
    Public Const INI_KEY_PASSWORD As String = "SETPASS"

    ''INIファイルパス保管変数
    Public gblAppIniPath As String

    '''' <summary>
    '''' 設定用INIファイルに保存する値
    '''' </summary>
    '''' <remarks></remarks>
    Public gblTypSetting As T_IniFile

    ''' <summary>
    ''' ANSI entry point. VBByRefStr passes each string by reference so the API can write into the
    ''' preallocated lpReturnedString, copying at most nSize characters including the terminating
    ''' null and returning the count copied without it.
    ''' </summary>
    Public Declare Function GetPrivateProfileString _
                Lib "KERNEL32.DLL" _
                Alias "GetPrivateProfileStringA" _
                (<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpAppName As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpKeyName As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpDefault As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpReturnedString As String, _
                ByVal nSize As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpFileName As String) As Integer

                ''' <summary>
                ''' Returns nonzero on success, which SetINIValue turns into a Boolean.
                ''' </summary>
                Public Declare Function WritePrivateProfileString _
                Lib "KERNEL32.DLL" _
                Alias "WritePrivateProfileStringA" _
                (<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpAppName As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpKeyName As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpString As String, _
                <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpFileName As String) As Integer

#Region "APiの所定のセクション内にある所定のキー値を返す（変数）"
    Public Function GetINIValue(ByRef strKey As String, ByRef strSection As String, ByVal strININame As String) As String
        Dim strWork As String   '取得した文字列を戻すワーク
        Dim strRet As String

        '戻すワークを空白に
        strWork = Space(255)
        ' The value comes back null-terminated inside the space-filled buffer, so longer values
        ' are cut to 254 characters.
        GetPrivateProfileString(strSection, strKey, "", strWork, Len(strWork), strININame)
        ' Keeps the text before the first null. For a stored "1", InStr finds the null at position
        ' 2 and Left keeps one character. No default is applied, so a missing key yields an empty
        ' string.
        strRet = Microsoft.VisualBasic.Left(strWork, InStr(1, strWork, vbNullChar) - 1)

        Return strRet
    End Function

#End Region

#Region "APiの所定のセクション内にある所定のキー値を返す（定数）"
    '値を取得
    Public Function GetINIValue(ByVal strKey As String, ByVal strSection As String, ByVal strININame As String, _
    ByVal strDefault As String) As String
        Dim strWork As String    '取得した文字列を戻すワーク
        Dim strRet As String
        '戻すワークを空白に
        strWork = Space(255)

        GetPrivateProfileString(strSection, strKey, String.Empty, strWork, strWork.Length, strININame)
        strRet = NullTrim(strWork, True)

        ' A key that is present but empty is treated like a missing key and also gets strDefault.
        If strRet = String.Empty Then strRet = strDefault

        Return strRet


    End Function

#End Region

#Region "APiの所定のセクション（【】の内容）内にある所定のキー（値）に、指定の値を書き込む"
    Public Function SetINIValue(ByVal strValue As String, ByRef strKey As String, ByRef strSection As String, ByVal strININame As String) As Boolean
        ' INIファイルの所定のセクション（【】の内容）内にある所定のキー（値）に、指定の値を書き込む
        'WritePrivateProfileStringの戻り値で0以外なら正常終了なので、その場合はtrueを帰す。それ以外の時は失敗なのでfalseを返す
        Return (WritePrivateProfileString(strSection, strKey, strValue, strININame) <> 0)
    End Function
#End Region

#Region "iniファイルを読込"
    Public Function ReadIniFile() As Boolean
        ' The file name is appended directly, so gblAppIniPath must already end with a path
        ' separator.
        Dim strIniPath As String = gblAppIniPath & INIFILE_NAME
        Dim strBuff As String

        '変数初期化
        gblTypSetting.init()

        ' A non-numeric SHOWMES value makes CInt throw. The method then returns False, with
        ' SetPassword still "" and ShowMes at its init default.
        Try
            ''メッセージ表示区分
            gblTypSetting.ShowMes = CInt(GetINIValue(INI_KEY_SHOWMES, INI_SECTION_SETTING, strIniPath, TYPE_NUM_SHOW.ShowMesOn))

            ''ユーザー任意パスワード
            strBuff = GetINIValue(INI_KEY_PASSWORD, INI_SECTION_SETTING, strIniPath)
            ' An absent or empty entry skips decryption and leaves SetPassword at the empty string
            ' set by init.
            If Not String.IsNullOrEmpty(strBuff) Then
                'ini出力時に暗号化しているので、復号化して変数に渡す
                gblTypSetting.SetPassword = DecryptString(strBuff, "YOUR_PASS_PHRASE")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & Environment.NewLine & ex.StackTrace, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "iniファイルを書き込み"
    Public Function WriteIniFile() As Boolean
        Dim strIniPath As String = gblAppIniPath & INIFILE_NAME

        ' The results of SetINIValue are not checked, so only an exception, not a failed write,
        ' makes this return False.
        Try
            ''メッセージ表示区分
            Call SetINIValue(gblTypSetting.ShowMes, INI_KEY_SHOWMES, INI_SECTION_SETTING, strIniPath)

            ''ユーザー任意パスワード
            If Not String.IsNullOrEmpty(gblTypSetting.SetPassword) Then
                ' The password is written only when it is non-empty, so an empty in-memory
                ' password leaves any earlier entry in the file unchanged.
                Call SetINIValue(EncryptString(gblTypSetting.SetPassword, "YOUR_PASS_PHRASE"), INI_KEY_PASSWORD, INI_SECTION_SETTING, strIniPath)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & Environment.NewLine & ex.StackTrace, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "設定用INIファイル内容"
    ''メッセージ表示区分
    Public Enum TYPE_NUM_SHOW
        ''' <summary>
        ''' The only value shown here; init and ReadIniFile both use it as the ShowMes default.
        ''' </summary>
        ShowMesOn = 1
    End Enum

    ''' <summary>
    ''' Is the type of gblTypSetting. Because that is a module field, calling init on it resets the
    ''' stored value in place.
    ''' </summary>
    Public Structure T_IniFile
        ''メッセージ表示
        Public ShowMes As Int32

        ''パスワード
        Public SetPassword As String

        Public Sub init()
            Me.ShowMes = TYPE_NUM_SHOW.ShowMesOn
            Me.SetPassword = ""
        End Sub
    End Structure
#End Region

End Module
