Imports System.IO

Public Class frmMain

    Private Sub DispStartMain()
        PlayMode = ePlayMode.ENTRY
        gLngSubTotal = 0
        gLngPayment = 0

        lblLine1.TextAlign = ContentAlignment.MiddleLeft
        lblLine1.Text = "いらっしゃいませ"
        lblLine2.Text = ""
        lblLine3.Text = ""
        lblMessage.Text = "バーコードをよんでね。"

        ' The image is disposed before the reference is cleared. An image loaded with
        ' Image.FromFile keeps its file open until it is disposed.
        If picParts.Image Is Nothing = False Then
            'イメージを Dispose() してから
            picParts.Image.Dispose()
            'メモリ参照をクリア
            picParts.Image = Nothing
        End If

        txtEnter.Text = ""
        ' Entry is limited to 13 characters here and in payment, and to 8 in change mode.
        txtEnter.MaxLength = 13
        txtEnter.Select()

    End Sub

    Private Sub DispTotal()
        PlayMode = ePlayMode.PAYMENT
        gLngPayment = 0

        ' The amount is padded to 15 characters so that it lines up on the right of each line.
        Dim strBuf As String = ("\" + gLngSubTotal.ToString).PadLeft(DISP_PADCHARS)
        lblLine1.TextAlign = ContentAlignment.BottomRight
        lblLine1.Text = "ごうけい" + strBuf
        lblLine2.Text = "おあずかり" + "\0".PadLeft(DISP_PADCHARS)
        lblLine3.Text = ""
        lblMessage.Text = "すうじキーであずかったきんがくをいれてね。" & _
                            "[けってい]ボタンをおすと、おつりがひょうじされるよ。" & Environment.NewLine & _
                            "すうじキーをつかうまえに わりびきコードをよむとわりびきできるよ。"

        If picParts.Image Is Nothing = False Then
            'イメージを Dispose() してから
            picParts.Image.Dispose()
            'メモリ参照をクリア
            picParts.Image = Nothing
        End If

        txtEnter.Text = ""
        txtEnter.MaxLength = 13
        txtEnter.Select()

    End Sub

    Private Sub DispChange()
        PlayMode = ePlayMode.CHANGE
        Dim strBuf As String = ("\" + gLngSubTotal.ToString).PadLeft(DISP_PADCHARS)
        lblLine1.TextAlign = ContentAlignment.BottomRight
        lblLine1.Text = "ごうけい" + strBuf
        lblLine2.Text = "おあずかり" + ("\" + gLngPayment.ToString).PadLeft(DISP_PADCHARS)
        ' Change is payment minus total, for example 1000 - 850 = 150. DispPayEntry only calls
        ' this when the result is not negative.
        Dim lngChange As Long = gLngPayment - gLngSubTotal
        strBuf = ("\" + lngChange.ToString).PadLeft(DISP_PADCHARS)
        lblLine3.Text = "おつり" + strBuf
        lblMessage.Text = "[けってい]ボタンをおすと、さいしょにもどるよ。"

        If picParts.Image Is Nothing = False Then
            'イメージを Dispose() してから
            picParts.Image.Dispose()
            'メモリ参照をクリア
            picParts.Image = Nothing
        End If

        txtEnter.Text = ""
        txtEnter.MaxLength = 8
        txtEnter.Select()

    End Sub

    Private Sub DispPartsEntry()
        Dim blnRes As Boolean
        Dim strPartsName As String = ""
        Dim intPartsPrice As Integer = 0
        Dim strPartsImg As String = ""

        If String.IsNullOrEmpty(txtEnter.Text.Trim) = False Then
            '割引コードかどうかの判定
            If IsDiscountCoupon(txtEnter.Text.Trim) = False Then
                'パーツマスターの情報取得
                blnRes = GetPartsInfo(txtEnter.Text.Trim, strPartsName, intPartsPrice, strPartsImg)
                lblLine1.Text = strPartsName
                lblLine2.Text = "\" & intPartsPrice.ToString

                If String.IsNullOrEmpty(strPartsImg) = False Then
                    If System.IO.File.Exists(strPartsImg) Then
                        If picParts.Image Is Nothing = False Then
                            picParts.Image.Dispose()
                        End If
                        picParts.Image = System.Drawing.Image.FromFile(strPartsImg)
                    Else
                        If picParts.Image Is Nothing = False Then
                            'イメージを Dispose() してから
                            picParts.Image.Dispose()
                            'メモリ参照をクリア
                            picParts.Image = Nothing
                        End If
                    End If
                Else
                    If picParts.Image Is Nothing = False Then
                        'イメージを Dispose() してから
                        picParts.Image.Dispose()
                        'メモリ参照をクリア
                        picParts.Image = Nothing
                    End If
                End If

                txtEnter.Text = ""
                gLngSubTotal = gLngSubTotal + intPartsPrice
            Else
                ' A coupon read during item entry is thrown away. Discounts apply only after the
                ' total is shown.
                txtEnter.Text = ""
            End If

            If gLngSubTotal > 0 Then
                lblMessage.Text = "バーコードをよんでね。バーコードをよまずに" & _
                                  "[けってい]ボタンをおすと、ごうけいがひょうじされるよ。"
            Else
                lblMessage.Text = "バーコードをよんでね。"
            End If
        Else
            ' Pressing Enter with nothing typed and no items shows message 1. With items, it moves
            ' on to payment.
            If gLngSubTotal <= 0 Then
                frmMessage.DispMessage = MSG_NOINPUT
                frmMessage.ShowDialog()
            Else
                DispTotal()
            End If
        End If

    End Sub

    Private Sub DispPayEntry()
        Dim lngChange As Long
        Dim lngDisc As Long
        Dim strDiscBuf As String
        Dim dblDiscBuf As Double

        Dim strBuf As String = txtEnter.Text.Trim

        If String.IsNullOrEmpty(strBuf) = False Then
            '割引コードかどうかの判定
            If IsDiscountCoupon(strBuf) = True Then
                ' A coupon code carries its type in the character at index 7 ("1" for an amount,
                ' "2" for a percentage) and a four-digit value at indexes 8 to 11, so the code
                ' must be at least 12 characters long.
                strDiscBuf = strBuf.Substring(8, 4)
                If strBuf.Substring(7, 1) = "1" Then
                    '金額の場合
                    lngDisc = CLng(strDiscBuf)
                    ' An amount coupon is taken only if it is strictly smaller than the subtotal,
                    ' so the total never drops to zero or below.
                    If lngDisc < gLngSubTotal Then
                        gLngSubTotal = gLngSubTotal - lngDisc
                    Else
                        '小計（合計）が値引き額を上回っていること
                        'と注意書きのメッセージを表示
                        frmMessage.DispMessage = MSG_CANNOTUSE
                        frmMessage.ShowDialog()
                    End If
                ElseIf strBuf.Substring(7, 1) = "2" Then
                    '割引率
                    dblDiscBuf = CInt(strDiscBuf) / 100
                    If dblDiscBuf < 1 Then
                        ' A percentage coupon is refused when the subtotal is 10 or less.
                        If gLngSubTotal > 10 Then
                            ' CLng rounds the discounted total to the nearest whole number, with
                            ' halves going to the even number. For example, 999 at 15% is 999 -
                            ' 149.85 = 849.15, which becomes 849.
                            gLngSubTotal = CLng(gLngSubTotal - (gLngSubTotal * dblDiscBuf))
                        Else
                            '小計（合計）が値引き額を上回っていること
                            'と注意書きのメッセージを表示
                            frmMessage.DispMessage = MSG_CANNOTUSE
                            frmMessage.ShowDialog()
                        End If
                    Else
                        '小計（合計）が値引き額を上回っていること
                        'と注意書きのメッセージを表示
                        frmMessage.DispMessage = MSG_CANNOTUSE
                        frmMessage.ShowDialog()
                    End If
                End If

                ' This runs whether or not the coupon was accepted. It resets the payment to 0,
                ' clears the entry and redraws the new total.
                DispTotal()
            Else
                ' The amount paid must be at least the total. Otherwise message 2 is shown and the
                ' screen stays in payment mode.
                gLngPayment = CLng(strBuf)
                lngChange = gLngPayment - gLngSubTotal
                If lngChange < 0 Then
                    frmMessage.DispMessage = MSG_SHORTAGE
                    frmMessage.ShowDialog()
                Else
                    DispChange()
                End If
            End If
        Else
            frmMessage.DispMessage = MSG_SHORTAGE
            frmMessage.ShowDialog()
        End If

    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtEnter.Select()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期処理

        gblAppIniPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "KidsRegister") & Path.DirectorySeparatorChar
        ' Only when the folder is missing is the data file copied and the master rebuilt. If the
        ' folder already exists, nothing is copied.
        If Directory.Exists(gblAppIniPath) = False Then
            Directory.CreateDirectory(gblAppIniPath)
            '初期状態のデータベースをコピー
            File.Copy(My.Application.Info.DirectoryPath & "\KidsRegister.txt", gblAppIniPath & "KidsRegister.txt")
            RemakeMaster()
        End If

        '環境設定情報をiniファイルから読み込む
        ReadIniFile()

        'メイン画面を表示
        DispStartMain()

        'アラーム画面を表示
        If gblTypSetting.ShowMes <> 0 Then
            frmAlarm.ShowDialog()
        End If

        ' With no password set, the user must set one first. Cancelling ends the program at once.
        If String.IsNullOrEmpty(gblTypSetting.SetPassword) Then
            'パスワード画面を表示
            frmPassword.DispMode = PW_NEWENT
            '中止をクリックされた場合はプログラムを終了
            If frmPassword.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                End
            End If
        End If

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        DispStartMain()
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        'パスワード画面を表示
        frmPassword.DispMode = PW_INPUT
        If frmPassword.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'コマ登録画面を表示
            frmMaster.ShowDialog()
        End If

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btn00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn00.Click
        ' SendKeys delivers keys to whichever control has focus, so txtEnter must keep it. Every
        ' Disp routine ends with txtEnter.Select(), and Activated selects it again after a dialog
        ' closes.
        SendKeys.Send("0")
    End Sub

    Private Sub btn01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn01.Click
        SendKeys.Send("1")
    End Sub

    Private Sub btn02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn02.Click
        SendKeys.Send("2")
    End Sub

    Private Sub btn03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn03.Click
        SendKeys.Send("3")
    End Sub

    Private Sub btn04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn04.Click
        SendKeys.Send("4")
    End Sub

    Private Sub btn05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn05.Click
        SendKeys.Send("5")
    End Sub

    Private Sub btn06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn06.Click
        SendKeys.Send("6")
    End Sub

    Private Sub btn07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn07.Click
        SendKeys.Send("7")
    End Sub

    Private Sub btn08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn08.Click
        SendKeys.Send("8")
    End Sub

    Private Sub btn09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn09.Click
        SendKeys.Send("9")
    End Sub

    Private Sub btnDot_Click(sender As Object, e As EventArgs) Handles btnDot.Click
        SendKeys.Send(".")
    End Sub

    Private Sub btnEnter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click
        ' The on-screen Enter button and a real Enter key both go through txtEnter_KeyPress, which
        ' dispatches on PlayMode.
        SendKeys.Send("{ENTER}")
    End Sub

    Private Sub txtEnter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEnter.KeyPress
        Select Case e.KeyChar
            Case ControlChars.Cr
                Select Case PlayMode
                    Case ePlayMode.ENTRY
                        DispPartsEntry()
                    Case ePlayMode.PAYMENT
                        DispPayEntry()
                    Case ePlayMode.CHANGE
                        ' In change mode, Enter starts a new sale.
                        DispStartMain()
                End Select
            ' The "." key works as a clear key for the entry.
            Case "."c
                txtEnter.Text = ""
        End Select
    End Sub

    Private Sub txtEnter_TextChanged(sender As Object, e As EventArgs) Handles txtEnter.TextChanged
        ' 数値チェック
        Call ComFunc.fncTextBoxNumberCheck(txtEnter, False, False, False)

        Select Case PlayMode
            Case ePlayMode.ENTRY
                lblLine3.Text = txtEnter.Text
            Case ePlayMode.PAYMENT
                If String.IsNullOrEmpty(txtEnter.Text) Then
                    lblLine2.Text = "おあずかり" + "\0".PadLeft(DISP_PADCHARS)
                Else
                    lblLine2.Text = "おあずかり" + ("\" + txtEnter.Text).PadLeft(DISP_PADCHARS)
                End If
        End Select
    End Sub
End Class
