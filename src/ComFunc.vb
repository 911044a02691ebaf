Option Strict On
Option Explicit On 

Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.VisualBasic

''' <summary>
''' Shared Windows Forms input helpers. The fncTextBox...Check functions each scan a TextBox from
''' the left and delete at most one offending character per call. TextBoxInputCheck repeats them
''' according to a COND_* code. The rest cover byte-length trimming, path characters, grid and combo
''' box setup, file copying and counting, and password-based AES string encryption.
''' </summary>
Module ComFunc
    ''' <summary>
    ''' Input-condition codes read by TextBoxInputCheck. The value 9 is not assigned. COND_LIST,
    ''' COND_LISTCHR and COND_CHECK have no branch there, so they fall to Case Else and leave the
    ''' text untouched.
    ''' </summary>
    Public Const COND_NON As Integer = 0        '入力制限なし
    Public Const COND_NUM As Integer = 1        '数字のみ
    Public Const COND_NUMDIGIT As Integer = 2       '数字 + 小数点
    Public Const COND_NUMMARK As Integer = 3        '数字 + マイナス符号
    Public Const COND_NUMDIGITMARK As Integer = 4       '数字 + 小数点 + マイナス符号
    Public Const COND_ABCNUM As Integer = 5         '半角英数字
    Public Const COND_ASCII As Integer = 6      'ASCIIコードのみ
    Public Const COND_KANA As Integer = 7       'ASCII + 半角カナ
    Public Const COND_LIST As Integer = 8       '区切文字（敬称、種別コード、フラグみたいなやつ？）
    Public Const COND_LISTCHR As Integer = 10       '半角英数カナ
    Public Const COND_TELNO As Integer = 11     '電話番号
    Public Const COND_ZIPCODE As Integer = 12       '郵便番号
    Public Const COND_DATE As Integer = 13      '日付
    Public Const COND_TIME As Integer = 14      '時間
    Public Const COND_DATETIME As Integer = 15      '日付 + 時間
    Public Const COND_CHECK As Integer = 16       'チェックボックス

    Public Const PASSWORD_CIPHER As String = "YOUR_PASSWORD_CIPHER"      'パスワード暗号用

    '
    '    プロシージャ名 : fncTextBoxNumberCheck
    '    機能           : テキストボックスに数字以外の場合、一文字消す。
    '
    Public Function fncTextBoxNumberCheck(ByVal MyTextBox As TextBox, Optional ByRef bolComma As Boolean = False, Optional ByRef bolMark As Boolean = False, Optional ByRef bolDigit As Boolean = False) As Boolean

        ' Records whether a '.' after position 1 has already been accepted, so that the next '.'
        ' is removed.
        Dim bolPeriodControl As Boolean = False
        Dim bolMode As Boolean
        Dim bolRet As Boolean = False
        Dim intInpChar As Short
        Dim i As Integer

        ' Stops at the first character it removes and returns, so callers call again to clean
        ' more. For example, with no flags "1a2b" loses 'a' on the first call and 'b' on the
        ' second.
        For i = 1 To Len(MyTextBox.Text)
            ' With bolMark, a '-' is kept only as the first character, so "-5-" loses its second
            ' '-'.
            If (bolMark = True) Then
                If (Mid(MyTextBox.Text, i, 1) = "-") And (i <> 1) Then
                    bolRet = True
                    ' The caret is saved before Text is replaced, because assigning Text resets
                    ' SelectionStart. It is then put back one place left, so a caret at 3 after a
                    ' bad third character returns to 2.
                    intInpChar = CShort(MyTextBox.SelectionStart)
                    MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                    If intInpChar > 0 Then
                        MyTextBox.SelectionStart = intInpChar - 1
                    End If
                    Exit For
                End If
            End If

            ' With bolDigit, a leading '.' is removed, the first later '.' is accepted and any
            ' further one is removed. For example, "1.2.3" becomes "1.23".
            If (bolDigit = True) Then
                If (Mid(MyTextBox.Text, i, 1) = ".") Then
                    If i = 1 Then
                        bolRet = True
                        intInpChar = CShort(MyTextBox.SelectionStart)
                        MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                        If intInpChar > 0 Then
                            MyTextBox.SelectionStart = intInpChar - 1
                        End If
                        Exit For
                    Else
                        If bolPeriodControl = False Then
                            bolPeriodControl = True
                        Else
                            bolRet = True
                            intInpChar = CShort(MyTextBox.SelectionStart)
                            MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                            If intInpChar > 0 Then
                                MyTextBox.SelectionStart = intInpChar - 1
                            End If
                            Exit For
                        End If

                    End If
                End If
            End If

            ' With bolComma, a ',' may not lead the text or directly follow a leading '-', so ",5"
            ' and "-,5" both lose the comma. Commas elsewhere are not limited in count or spacing.
            If (bolComma = True) Then
                If (Mid(MyTextBox.Text, i, 1) = ",") Then
                    If i = 1 Then
                        bolRet = True
                        intInpChar = CShort(MyTextBox.SelectionStart)
                        MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                        If intInpChar > 0 Then
                            MyTextBox.SelectionStart = intInpChar - 1
                        End If
                        Exit For
                    End If
                    If i = 2 Then
                        If Mid(MyTextBox.Text, 1, 1) = "-" Then
                            bolRet = True
                            intInpChar = CShort(MyTextBox.SelectionStart)
                            MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                            If intInpChar > 0 Then
                                MyTextBox.SelectionStart = intInpChar - 1
                            End If
                            Exit For
                        End If
                    End If

                End If
            End If

            ' Whitelist that applies even to characters that passed the positional checks above.
            ' Digits always pass, and '-', '.' and ',' pass only when their flag is set. Anything
            ' else is removed.
            bolMode = False
            If Mid(MyTextBox.Text, i, 1) >= "0" And Mid(MyTextBox.Text, i, 1) <= "9" Then
                bolMode = True
            Else

                If Mid(MyTextBox.Text, i, 1) = "-" And bolMark = True Then
                    bolMode = True
                Else
                    If Mid(MyTextBox.Text, i, 1) = "." And bolDigit = True Then
                        bolMode = True
                    Else

                        If Mid(MyTextBox.Text, i, 1) = "," And bolComma = True Then
                            bolMode = True
                        End If

                    End If
                End If
            End If

            If bolMode = False Then
                bolRet = True
                intInpChar = CShort(MyTextBox.SelectionStart)
                MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                If intInpChar > 0 Then
                    MyTextBox.SelectionStart = intInpChar - 1
                End If
                Exit For
            End If
        Next

        ' True when a character was removed, False when the whole text already passed.
        Return bolRet

    End Function

    ''' <summary>
    ''' Accepts digits plus the separator strInpChar. The separator may not lead, may not follow
    ''' another separator, and may appear at most intFlgMax times. For example, with intFlgMax 2 and
    ''' '/', "12/3/4/5" loses its third '/' and becomes "12/3/45".
    ''' </summary>
    Public Function fncTextBoxCodeCheck(ByVal MyTextBox As TextBox, ByRef intFlgMax As Short, Optional ByRef strInpChar As String = "-") As Boolean

        Dim bolRet As Boolean = False
        Dim bolMode As Boolean
        Dim intFlgCnt As Short = 0
        Dim intInpChar As Short
        Dim i As Integer

        For i = 1 To Len(MyTextBox.Text)
            If Mid(MyTextBox.Text, i, 1) = strInpChar Then

                If i = 1 Then
                    bolRet = True
                    intInpChar = CShort(MyTextBox.SelectionStart)
                    MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                    If intInpChar > 0 Then
                        MyTextBox.SelectionStart = intInpChar - 1
                    End If
                    Exit For
                End If

                ' intFlgCnt counts the separators already accepted to the left, so the separator
                ' numbered intFlgMax + 1 is removed.
                If intFlgCnt >= intFlgMax Then
                    bolRet = True
                    intInpChar = CShort(MyTextBox.SelectionStart)
                    MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                    If intInpChar > 0 Then
                        MyTextBox.SelectionStart = intInpChar - 1
                    End If
                    Exit For
                End If

                ' i is at least 2 here, because position 1 was handled above, so Mid(i - 1) safely
                ' reads the previous character. "1--2" loses its second '-'.
                If Mid(MyTextBox.Text, i - 1, 1) = strInpChar Then
                    bolRet = True
                    intInpChar = CShort(MyTextBox.SelectionStart)
                    MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                    If intInpChar > 0 Then
                        MyTextBox.SelectionStart = intInpChar - 1
                    End If
                    Exit For
                End If

                intFlgCnt = CShort(intFlgCnt + 1)
            End If

            bolMode = False
            If Mid(MyTextBox.Text, i, 1) >= "0" And Mid(MyTextBox.Text, i, 1) <= "9" Then
                bolMode = True
            ElseIf Mid(MyTextBox.Text, i, 1) = strInpChar Then
                bolMode = True
            End If

            If bolMode = False Then
                bolRet = True
                intInpChar = CShort(MyTextBox.SelectionStart)
                MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                If intInpChar > 0 Then
                    MyTextBox.SelectionStart = intInpChar - 1
                End If
                Exit For
            End If
        Next
        Return bolRet

    End Function

    ''' <summary>
    ''' Allows ASCII digits and letters. When strException is not empty, that string also passes if
    ''' it equals the single character being tested, so only a one-character exception can ever
    ''' match.
    ''' </summary>
    Public Function fncTextBoxAbcNumCheck(ByVal MyTextBox As TextBox, Optional ByRef strException As String = "") As Boolean

        Dim bolRet As Boolean = False
        Dim bolMode As Boolean
        Dim intInpChar As Short
        Dim i As Integer

        For i = 1 To Len(MyTextBox.Text)

            bolMode = False
            If Mid(MyTextBox.Text, i, 1) >= "0" And Mid(MyTextBox.Text, i, 1) <= "9" Then
                bolMode = True
            ElseIf Mid(MyTextBox.Text, i, 1) >= "a" And Mid(MyTextBox.Text, i, 1) <= "z" Then
                bolMode = True
            ElseIf Mid(MyTextBox.Text, i, 1) >= "A" And Mid(MyTextBox.Text, i, 1) <= "Z" Then
                bolMode = True
            ElseIf strException <> "" Then
                If Mid(MyTextBox.Text, i, 1) = strException Then
                    bolMode = True
                End If
            End If

            If bolMode = False Then
                bolRet = True
                intInpChar = CShort(MyTextBox.SelectionStart)
                MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                If intInpChar > 0 Then
                    MyTextBox.SelectionStart = intInpChar - 1
                End If
                Exit For
            End If
        Next
        Return bolRet

    End Function

    Public Function fncTextBoxCharCheck(ByVal MyTextBox As TextBox, Optional ByRef bolKana As Boolean = False) As Boolean

        Dim bolRet As Boolean = False
        Dim bolMode As Boolean
        Dim intInpChar As Short
        Dim charMax As Short
        Dim i As Integer

        ' Asc gives the code in the system's ANSI code page. A limit of &H7F passes ASCII only,
        ' and &HFF also passes single-byte characters above it. A double-byte character yields a
        ' code outside this range and is removed.
        If bolKana Then
            charMax = &HFFS
        Else
            charMax = &H7FS
        End If

        For i = 1 To Len(MyTextBox.Text)

            bolMode = False
            If Asc(Mid(MyTextBox.Text, i, 1)) >= 0 And Asc(Mid(MyTextBox.Text, i, 1)) <= charMax Then
                bolMode = True
            End If

            If bolMode = False Then
                bolRet = True
                intInpChar = CShort(MyTextBox.SelectionStart)
                MyTextBox.Text = Mid(MyTextBox.Text, 1, i - 1) + Mid(MyTextBox.Text, i + 1, Len(MyTextBox.Text) - i)
                If intInpChar > 0 Then
                    MyTextBox.SelectionStart = intInpChar - 1
                End If
                Exit For
            End If
        Next
        Return bolRet

    End Function

    ''' <summary>
    ''' Cuts the text to at most lngLen bytes, counting one byte for a character whose Asc code is
    ''' 0..&amp;HFF and two for any other. A value of lngLen below 1 clears the box.
    ''' </summary>
    Public Sub fncTextBoxStrCut(ByRef MyTextBox As TextBox, ByVal lngLen As Integer)

        Dim i As Integer
        Dim intInpChar As Short
        Dim intCharCode As Integer
        Dim textLen As Integer
        Dim sStr As String
        Dim lngModLen As Integer

        If lngLen < 1 Then
            MyTextBox.Text = ""
            Exit Sub
        Else
            ' The shortcut covers only an exact Shift_JIS byte match. Shorter text still runs the
            ' loop and comes out unchanged, because every character gets appended.
            textLen = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(MyTextBox.Text)
            If lngLen = textLen Then
                MyTextBox.Text = MyTextBox.Text
                Exit Sub
            End If

        End If

        sStr = ""
        lngModLen = 0

        ' Worked case: lngLen 5 and "ab" followed by two double-byte characters. The counts run 1,
        ' 2, 4, then 6 > 5, so "ab" and the first double-byte character stay.
        For i = 1 To Len(MyTextBox.Text)

            intCharCode = Asc(Mid(MyTextBox.Text, i, 1))
            If intCharCode >= 0 And intCharCode <= &HFF Then
                lngModLen = lngModLen + 1
                ' The character that would cross the limit is dropped along with everything after
                ' it, so a two-byte character is never half counted.
                If lngModLen > lngLen Then
                    Exit For
                End If
                sStr = sStr & Mid(MyTextBox.Text, i, 1)
            Else
                lngModLen = lngModLen + 2
                If lngModLen > lngLen Then
                    Exit For
                End If
                sStr = sStr & Mid(MyTextBox.Text, i, 1)
            End If

        Next

        ' When nothing was cut the caret is left where it was. Otherwise the new text is set and
        ' the caret moves one place left of its old position.
        If MyTextBox.Text = sStr Then
            MyTextBox.Text = sStr
        Else
            intInpChar = CShort(MyTextBox.SelectionStart)
            MyTextBox.Text = sStr
            If intInpChar > 0 Then
                MyTextBox.SelectionStart = intInpChar - 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Trims spaces, then strips trailing backslashes one at a time, trimming again after each. For
    ''' example, "C:\dir\ \" ends as "C:\dir". The loop allows one more pass than the trimmed
    ''' length, and each pass removes at least one character.
    ''' </summary>
    Public Sub Delete_Backslash(ByRef txtMyText As TextBox)

        Dim i As Short

        txtMyText.Text = Trim(txtMyText.Text)
        For i = 0 To CShort(Len(txtMyText.Text))
            If Right(txtMyText.Text, 1) = "\" Then
                txtMyText.Text = Left(txtMyText.Text, Len(txtMyText.Text) - 1)
                txtMyText.Text = Trim(txtMyText.Text)
            Else
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Cuts the string at its first NUL character, then trims spaces when bolTrim is True. For
    ''' example, "ab" &amp; NUL &amp; "xyz" gives "ab". With no NUL present, the whole string is
    ''' kept.
    ''' </summary>
    Public Function NullTrim(ByRef strMyText As String, ByRef bolTrim As Boolean) As String

        Dim intPos As Short

        intPos = CShort(InStr(strMyText, ControlChars.NullChar))
        If intPos > 0 Then
            NullTrim = Left(strMyText, intPos - 1)
        Else
            NullTrim = strMyText
        End If
        If bolTrim = True Then
            NullTrim = Trim(NullTrim)
        End If

    End Function

    ''' <summary>
    ''' Returns a copy where each listed path or punctuation character, '-' included, becomes '_'.
    ''' The length never changes, so "a/b-c" becomes "a_b_c".
    ''' </summary>
    Public Function ReplaceDBString(ByVal strOrgText As String) As String

        Dim i As Integer
        Dim f As String
        Dim f2 As String

        f2 = ""
        For i = 0 To strOrgText.Length - 1
            f = strOrgText.Substring(i, 1)
            Select Case f
                Case "\", "/", ":", ",", ";", "*", "?", """", "<", ">", "|", "-"
                    f2 = f2 & "_"
                Case Else
                    f2 = f2 & strOrgText.Substring(i, 1)
            End Select
        Next

        Return f2

    End Function

    ''' <summary>
    ''' Returns True when the text holds a character not allowed in a file name (bolFolder False) or
    ''' a folder path (bolFolder True). For folders, '\' is allowed anywhere and ':' only at index
    ''' 1, as in a drive letter. So "C:\data" passes and "data:1" fails. Empty text returns False.
    ''' </summary>
    Public Function IsFileString(ByVal strText As String, ByVal bolFolder As Boolean) As Boolean

        Dim i As Integer
        Dim f As String
        Dim bolRes As Boolean

        bolRes = False 'False:不適切な文字が出てこない場合
        For i = 0 To strText.Length - 1
            f = strText.Substring(i, 1)
            Select Case f
                Case "/", "*", "?", """", "<", ">", "|"
                    bolRes = True 'True:不適切な文字が出てきた場合ループから抜ける
                    Exit For
                Case ":"
                    If bolFolder = False Then
                        bolRes = True
                        Exit For
                    Else
                        If i <> 1 Then
                            bolRes = True
                            Exit For
                        End If
                    End If
                Case "\"
                    If bolFolder = False Then
                        bolRes = True
                        Exit For
                    End If
            End Select
        Next

        Return bolRes

    End Function

    Public Sub TextBoxInputCheck(ByRef txtTextBox As TextBox, ByRef intCond As Short, Optional ByRef bolDateTime As Boolean = False)

        Dim intTextBoxLen As Short
        Dim i As Short

        ' Each check removes at most one character per call, so the chosen check is run several
        ' times. The pass count is the text length integer-divided by COND_TIME's value plus one.
        ' For example, 30 characters give 30 \ 14 + 1 = 3 passes, so at most three characters go
        ' per call of this Sub.
        intTextBoxLen = CShort(Len(txtTextBox.Text) \ COND_TIME + 1)

        Select Case intCond

            Case COND_NON
                'none

            Case COND_NUM
                For i = 1 To intTextBoxLen
                    fncTextBoxNumberCheck(txtTextBox, False, False, False)
                Next

            Case COND_NUMDIGIT
                For i = 1 To intTextBoxLen
                    fncTextBoxNumberCheck(txtTextBox, False, False, True)
                Next

            Case COND_NUMMARK
                For i = 1 To intTextBoxLen
                    fncTextBoxNumberCheck(txtTextBox, False, True, False)
                Next

            Case COND_NUMDIGITMARK
                For i = 1 To intTextBoxLen
                    fncTextBoxNumberCheck(txtTextBox, False, True, True)
                Next

            Case COND_ABCNUM
                For i = 1 To intTextBoxLen
                    fncTextBoxAbcNumCheck(txtTextBox)
                Next

            Case COND_ASCII
                For i = 1 To intTextBoxLen
                    fncTextBoxCharCheck(txtTextBox)
                Next

            Case COND_KANA
                For i = 1 To intTextBoxLen
                    fncTextBoxCharCheck(txtTextBox, True)
                Next

            ' Telephone numbers allow digits with at most five '-', none leading or doubled.
            Case COND_TELNO
                For i = 1 To intTextBoxLen
                    fncTextBoxCodeCheck(txtTextBox, 5, "-")
                Next

            ' Zip codes use the letter-and-digit check with '-' as the exception. Letters
            ' therefore pass too, and '-' is not limited in count or placement.
            Case COND_ZIPCODE
                For i = 1 To intTextBoxLen
                    fncTextBoxAbcNumCheck(txtTextBox, "-")
                Next

            ' Dates allow digits and at most two '/', and times allow digits and at most two ':'.
            Case COND_DATE
                For i = 1 To intTextBoxLen
                    fncTextBoxCodeCheck(txtTextBox, 2, "/")
                Next

            Case COND_TIME
                For i = 1 To intTextBoxLen
                    fncTextBoxCodeCheck(txtTextBox, 2, ":")
                Next

            ' Date-and-time text is checked only when bolDateTime is True, and then as a date with
            ' '/'. Spaces and ':' are therefore removed like any other non-digit.
            Case COND_DATETIME
                If bolDateTime = True Then
                    For i = 1 To intTextBoxLen
                        fncTextBoxCodeCheck(txtTextBox, 2, "/")
                    Next
                End If

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Selects the first item whose ToString equals strValue exactly. When none matches,
    ''' SelectedIndex keeps its previous value.
    ''' </summary>
    Public Sub SetComboBoxSelectedIndex(ByRef cmbWork As ComboBox, ByVal strValue As String)

        Dim i As Integer

        For i = 0 To cmbWork.Items.Count - 1
            If cmbWork.Items(i).ToString = strValue Then
                cmbWork.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lets the grid size every column to fit all cells and reads the resulting widths. It then
    ''' switches auto-size off and writes the widths back, so the columns keep the fitted sizes but
    ''' are no longer recalculated as content changes.
    ''' </summary>
    Public Sub ResizeDataGridViewColumns(ByVal dgvDataGridView As DataGridView)

        Dim i As Integer
        ' cw is sized from ColumnCount before auto-sizing. With zero columns it is an empty array
        ' and both loops do nothing.
        Dim cw(dgvDataGridView.ColumnCount - 1) As Integer

        dgvDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        For i = 0 To dgvDataGridView.ColumnCount - 1
            cw(i) = dgvDataGridView.Columns(i).Width
        Next
        dgvDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        For i = 0 To dgvDataGridView.ColumnCount - 1
            dgvDataGridView.Columns(i).Width = cw(i)
        Next

    End Sub

    ''' <summary>
    ''' Counts lines by reading until Peek reports the end of the stream. A last line without a
    ''' trailing newline still counts, and an empty file gives 0.
    ''' </summary>
    Public Function GetLinesOfTextFile(ByVal strFilePath As String) As Integer

        Dim nLinesOfFile As Integer
        Dim objReader As StreamReader

        objReader = New StreamReader(strFilePath)
        Do While objReader.Peek >= 0    'Peekメソッドはストリームの終わりを知らせる
            objReader.ReadLine()    'いまの行をスキップする
            nLinesOfFile += 1
        Loop
        objReader.Close()

        Return nLinesOfFile

    End Function

    ''' <summary>
    ''' Recursively copies all files and subfolders, overwriting files that already exist. A newly
    ''' created destination folder takes the source folder's attributes, while an existing one keeps
    ''' its own.
    ''' </summary>
    Public Sub CopyDirectory(ByVal sourceDirName As String, ByVal destDirName As String)

        Dim sourceFileName As String
        Dim destFileName As String
        Dim strDirectories() As String
        Dim strFiles() As String

        If System.IO.Directory.Exists(destDirName) = False Then
            System.IO.Directory.CreateDirectory(destDirName)
            System.IO.File.SetAttributes(destDirName, System.IO.File.GetAttributes(sourceDirName))
        End If

        ' Ensures a trailing separator so that file names can be joined by plain concatenation.
        ' For example, "D:\out" becomes "D:\out\".
        If destDirName(destDirName.Length - 1) <> System.IO.Path.DirectorySeparatorChar Then
            destDirName = destDirName + System.IO.Path.DirectorySeparatorChar
        End If
        strFiles = System.IO.Directory.GetFiles(sourceDirName)
        For Each sourceFileName In strFiles
            destFileName = destDirName & System.IO.Path.GetFileName(sourceFileName)
            System.IO.File.Copy(sourceFileName, destFileName, True)
        Next
        strDirectories = System.IO.Directory.GetDirectories(sourceDirName)
        ' Each subfolder is copied by a recursive call to the same-named folder under the
        ' destination.
        For Each sourceFileName In strDirectories
            destFileName = destDirName & System.IO.Path.GetFileName(sourceFileName)
            CopyDirectory(sourceFileName, destFileName)
        Next

    End Sub

    '*****************************************
    ' 関数定義: EncryptString           [暗号化]
    ' 処  理  : 任意の文字列をAES方式で暗号化する
    '*****************************************
    Public Function EncryptString(ByVal sourceString As String, ByVal password As String) As String
        'RijndaelManagedオブジェクトを作成
        Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

        'パスワード文字列からKeyとIVを生成する
        Dim key As Byte()
        ' The key and IV come from the password alone, so the same password always gives the same
        ' pair. DecryptString rebuilds the identical pair from the password, and equal plaintexts
        ' encrypt to equal output.
        Dim iv As Byte()
        ' KeySize and BlockSize are in bits and the helper divides them by 8. The RijndaelManaged
        ' defaults of 256 and 128 therefore give 32 key bytes and 16 IV bytes, read in sequence
        ' from one Rfc2898DeriveBytes stream with a fixed salt and 1000 iterations.
        GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)
        rijndael.Key = key
        rijndael.IV = iv

        '文字列をバイト型配列に変換する
        Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sourceString)

        '対称暗号化オブジェクトの作成
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateEncryptor()
        ' Encrypts the whole UTF-8 buffer in one call. With the default CBC mode and PKCS7
        ' padding, the output is a multiple of 16 bytes, even for an empty string, before Base64
        ' turns it into text.
        Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        'リソースを解放する
        encryptor.Dispose()

        '文字列に変換して返す
        Return System.Convert.ToBase64String(encBytes)

    End Function

    '*****************************************
    ' 関数定義: DecryptString           [復号化]
    ' 処  理  : 任意の文字列をAES方式で復号化する
    '*****************************************
    Public Function DecryptString(ByVal sourceString As String, ByVal password As String) As String

        'RijndaelManagedオブジェクトを作成する
        Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

        'パスワード文字列からKeyとIVを生成する
        Dim key As Byte()
        ' The key and IV must be derived with the same KeySize and BlockSize as in EncryptString,
        ' or the pair will not match.
        Dim iv As Byte()
        GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)
        rijndael.Key = key
        rijndael.IV = iv

        '文字列をBase64でバイト型配列に戻す
        Dim strBytes As Byte() = System.Convert.FromBase64String(sourceString)

        '対称暗号化オブジェクトの作成
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor()
        ' FromBase64String above throws FormatException on input that is not Base64. A wrong
        ' password or altered data usually shows up here as a CryptographicException from the
        ' padding check.
        Dim decBytes As Byte() = decryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        'リソースを解放する
        decryptor.Dispose()

        'バイト型配列を文字列に戻して返す
        Return System.Text.Encoding.UTF8.GetString(decBytes)

    End Function

    '*****************************************
    ' 関数定義: GenerateKeyFromPassword 
    ' 処  理  : パスワード文字列からキーとIVを生成する
    '*****************************************
    Private Sub GenerateKeyFromPassword(ByVal password As String, _
        ByVal keySize As Integer, ByRef key As Byte(), _
        ByVal blockSize As Integer, ByRef iv As Byte())

        'Saltを決める
        Dim salt As Byte() = System.Text.Encoding.UTF8.GetBytes("YOUR_SALT_VALUE")
        'Rfc2898DeriveBytesオブジェクトを作成する
        Dim deriveBytes As New System.Security.Cryptography.Rfc2898DeriveBytes(password, salt)
        'Saltを使用し、反復処理を行う
        deriveBytes.IterationCount = 1000
        'キーを取得する
        key = deriveBytes.GetBytes(keySize \ 8)
        'IVを取得する
        iv = deriveBytes.GetBytes(blockSize \ 8)
    End Sub

End Module
