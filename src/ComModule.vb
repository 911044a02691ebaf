''' <summary>
''' Looks up products in a comma-separated Shift JIS master file in the ini folder and, when none
''' matches, prices the code from its digits. It also tests for a discount coupon and rewrites the
''' master so picture names become full paths under the ini folder's Picture directory. GetPartsInfo
''' and RemakeMaster read the master the same way with TextFieldParser. RemakeMaster writes text
''' fields through QuoteField so that the rewritten rows parse back into the same fields.
''' </summary>
Module ComModule

    Public Enum ePlayMode
        ENTRY = 0
        PAYMENT = 1
        CHANGE = 2
    End Enum

    'センサーのＯＮ／ＯＦＦ
    Public Const RS_ON As Integer = 1
    Public Const RS_OFF As Integer = 0

    'コードの金額の表示桁数
    Public Const DISP_PADCHARS As Integer = 15

    'マスターのファイル名
    Public Const MSTFILE_NAME As String = "KidsRegister.txt"

    'ダイアログメッセージ
    Public Const MSG_NOINPUT As Integer = 1
    Public Const MSG_SHORTAGE As Integer = 2
    Public Const MSG_CANNOTUSE As Integer = 3

    'パスワードモード
    Public Const PW_INPUT As Integer = 0
    Public Const PW_CHANGE As Integer = 1
    Public Const PW_NEWENT As Integer = 2

    ''' <summary>
    ''' Module-level fields, so each holds one value shared by all code in the program.
    ''' </summary>
    Public PlayMode As ePlayMode
    Public gLngSubTotal As Long
    Public gLngPayment As Long


    ''' <summary>
    ''' Returns True only when a row's first field equals PartsNo once both are trimmed, and the
    ''' first such row wins. The outputs are reset first, so a failed lookup never leaves the
    ''' caller's earlier values. With no file or no match, the result is the name "おかいあげ", the
    ''' digit-based price, an empty PictureFile and False.
    ''' </summary>
    Public Function GetPartsInfo(ByVal PartsNo As String, _
            ByRef PartsName As String, _
            ByRef PartsPrice As Integer, _
            ByRef PictureFile As String) As Boolean

        Dim bolExist As Boolean = False
        Dim astrText() As String
        Dim strPartsNo As String
        Dim strAllFilePath As String
        Dim objReader As FileIO.TextFieldParser
        Dim ex As Exception
        Dim strPrice As String

        PartsName = ""
        PartsPrice = 0
        PictureFile = ""

        strAllFilePath = IniFileIO.gblAppIniPath & MSTFILE_NAME
        If System.IO.File.Exists(strAllFilePath) Then

            'Shift JISで読み込む
            'ファイルを開く
            objReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(strAllFilePath, System.Text.Encoding.GetEncoding("shift_jis"))

            'フィールドが","で区切られているとする
            objReader.TextFieldType = FileIO.FieldType.Delimited
            objReader.SetDelimiters(",")

            '最後まで読み込むまで繰り返す
            While objReader.EndOfData = False
                '1行読み込み
                Try
                    astrText = objReader.ReadFields()
                Catch ex
                    ' A line the parser cannot read is skipped and the search goes on with the
                    ' next line.
                    Continue While
                End Try
                ' Rows with fewer than three fields cannot give a price and are passed over.
                If astrText.Length >= 3 Then
                    strPartsNo = astrText(0)
                    If PartsNo.Trim = strPartsNo.Trim Then
                        PartsName = astrText(1)
                        strPrice = astrText(2)
                        ' A price that is not a number falls back to the same digit rule used for
                        ' unknown codes.
                        If IsNumeric(strPrice) Then
                            PartsPrice = CInt(strPrice)
                        Else
                            'キッズランドおかいあげ
                            PartsPrice = CalcPartsNoToPrice(PartsNo)
                        End If
                        ' The picture column is optional and PictureFile stays empty without it.
                        If astrText.Length >= 4 Then
                            PictureFile = astrText(3)
                        End If
                        bolExist = True
                        Exit While

                    End If
                End If
            End While

            objReader.Close()
        End If
        If Not bolExist Then

            '該当する商品が見つからない場合、「おかいあげ」とする
            PartsPrice = CalcPartsNoToPrice(PartsNo)

            PartsName = "おかいあげ"
        End If
        Return bolExist

    End Function

    ''' <summary>
    ''' Adds up the digit characters and counts any other character as zero, then multiplies by 4.
    ''' For example "1203" gives 6, so 24, and "A9" gives 9, so 36. An empty code gives 0.
    ''' </summary>
    Public Function CalcPartsNoToPrice(ByVal PartsNo As String) As Integer
        Dim iInt As Integer
        Dim iSum As Integer = 0
        For iInt = 0 To PartsNo.Length - 1
            Dim w_str As String = PartsNo.Substring(iInt, 1)
            Dim w_num As Integer
            If IsNumeric(w_str) Then
                w_num = CInt(w_str)
            Else
                w_num = 0
            End If

            iSum += w_num
        Next
        iSum = iSum * 4

        Return iSum

    End Function
    Public Function IsDiscountCoupon(ByVal PartsNo As String) As Boolean
        ' The length is checked first so the eight-character Substring below can never run past
        ' the end.
        If PartsNo.Length <> 13 Then Return False

        If PartsNo.Substring(0, 8) = "98155391" Or _
            PartsNo.Substring(0, 8) = "98155392" Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Copies the Picture folder from the application directory to the ini path. If the master
    ''' exists, every row goes to Temp.Txt, and that file then replaces the master. Rows with four
    ''' or more fields keep only their first four, and the fourth becomes a full picture path.
    ''' </summary>
    Public Sub RemakeMaster()
        Dim objWriter As IO.StreamWriter = Nothing

        CopyDirectory(My.Application.Info.DirectoryPath & "\Picture", IniFileIO.gblAppIniPath & "\Picture")
        Dim strAllFilePath As String = IniFileIO.gblAppIniPath & MSTFILE_NAME
        If IO.File.Exists(strAllFilePath) Then
            Dim objReader As FileIO.TextFieldParser
            Dim astrText() As String
            Dim ex As Exception
            Dim strOUTPUT As String
            Dim strTempPath As String
            'Shift JISで読み込む
            'ファイルを開く
            objReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(strAllFilePath, System.Text.Encoding.GetEncoding("shift_jis"))

            'フィールドが","で区切られているとする
            objReader.TextFieldType = FileIO.FieldType.Delimited
            objReader.SetDelimiters(",")

            strTempPath = IniFileIO.gblAppIniPath & "Temp.Txt"
            ' Opened with append False, so anything left from an earlier run is overwritten.
            objWriter = New IO.StreamWriter(strTempPath, False, System.Text.Encoding.GetEncoding("shift_jis"))
            '最後まで読み込むまで繰り返す
            While objReader.EndOfData = False
                '1行読み込み
                Try
                    astrText = objReader.ReadFields()
                Catch ex
                    ' A line that cannot be read is written back as it stands, so it is not lost.
                    objWriter.WriteLine(objReader.ErrorLine)
                    Continue While
                End Try

                If astrText.Length < 4 Then
                    strOUTPUT = ""
                    For iInt As Integer = 0 To astrText.Length - 1
                        If iInt > 0 Then
                            strOUTPUT &= ","
                        End If
                        strOUTPUT &= QuoteField(astrText(iInt))
                    Next
                Else
                    ' For example "a.jpg" becomes gblAppIniPath\Picture\a.jpg. Path.Combine keeps
                    ' a rooted fourth field as it stands, so running this again does not nest the
                    ' path a second time.
                    strOUTPUT = astrText(0) & "," & QuoteField(astrText(1)) & "," & astrText(2) & "," & _
                                                 QuoteField(IO.Path.Combine(IniFileIO.gblAppIniPath, "Picture", astrText(3)))
                End If
                objWriter.WriteLine(strOUTPUT)

            End While

            ' Both files must be closed before the delete and move below. The original is deleted
            ' first because File.Move fails when the destination exists.
            objReader.Close()
            objReader.Dispose()
            objWriter.Close()
            objWriter.Dispose()

            'ファイルを削除
            System.IO.File.Delete(strAllFilePath)

            'ファイルの名前を変更
            System.IO.File.Move(strTempPath, strAllFilePath)

        End If

    End Sub

    ''' <summary>
    ''' A master field that holds a comma or a double quote is written in quotes, its quotes
    ''' doubled, so that TextFieldParser reads it back as one field.
    ''' </summary>
    Public Function QuoteField(ByVal strField As String) As String
        ' For example a,b"c is written as "a,b""c".
        If strField.Contains(",") OrElse strField.Contains("""") Then
            Return """" & strField.Replace("""", """""") & """"
        End If
        Return strField
    End Function

End Module
