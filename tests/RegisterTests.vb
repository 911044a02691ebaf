Imports System.IO
Imports System.Text

Public Class RegisterTests
    Private Shared Sub AddToMaster(line As String)
        ' Lines added after the register has started are picked up at the next scan, as the pen
        ' item below shows.
        File.AppendAllText(gblAppIniPath & MSTFILE_NAME, line & vbCrLf, Encoding.GetEncoding("shift_jis"))
    End Sub

    <Fact>
    Public Sub ScanShowsTheItemOrOkaiageAndGrowsTheSubtotal()
        Using main = StartRegister()
            ' An empty entry before any item is refused with a message and nothing else.
            Scan(main, "")
            Assert.Equal({"まだなにも買ってないよ"}, Seen)
            Scan(main, "4901234567894")
            Assert.Equal("りんご", main.lblLine1.Text)
            Assert.Equal("\120", main.lblLine2.Text)
            Assert.NotNull(main.picParts.Image)
            ' A code missing from the master still sells, as おかいあげ at 92 and without a picture.
            Scan(main, "4901234")
            Assert.Equal("おかいあげ", main.lblLine1.Text)
            Assert.Equal("\92", main.lblLine2.Text)
            Assert.Null(main.picParts.Image)
            ' The price field abc is not a number, yet the item sells at 24 under its master name.
            AddToMaster("123,ペン,abc")
            Scan(main, "123")
            Assert.Equal("ペン", main.lblLine1.Text)
            Assert.Equal("\24", main.lblLine2.Text)
            ' 120 + 92 + 24 = 236, and the register stayed in ENTRY mode through every scan.
            Assert.Equal(236, gLngSubTotal)
            Assert.Equal(ePlayMode.ENTRY, PlayMode)
        End Using
    End Sub

    <Fact>
    Public Sub KeypadTypesClearsAndEntersACode()
        Using main = StartRegister()
            main.Activate()
            ' The keys are indexed by digit, so keys(3) is btn03, and the later loop turns each
            ' character of the code into its key.
            Dim keys = {main.btn00, main.btn01, main.btn02, main.btn03, main.btn04, main.btn05, main.btn06, main.btn07, main.btn08, main.btn09}
            For Each k In keys
                Run(Sub() Click(k))
            Next
            Assert.Equal("0123456789", main.txtEnter.Text)
            ' btnDot clears the entry instead of adding a point.
            Run(Sub() Click(main.btnDot))
            Assert.Equal("", main.txtEnter.Text)
            For Each c In "4901234567894"
                Run(Sub() Click(keys(CInt(c.ToString()))))
            Next
            ' btnEnter submits the typed code, as Enter after a scan does.
            Run(Sub() Click(main.btnEnter))
            Assert.Equal("りんご", main.lblLine1.Text)
            Assert.NotNull(main.picParts.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TotalPaymentAndChangeThenANewSale()
        Using main = StartRegister()
            Scan(main, "4901234567894")
            Scan(main, "4901234567801")
            ' An empty entry after items moves the register to PAYMENT and shows the total: 120 +
            ' 80 = 200.
            Scan(main, "")
            Assert.Equal(ePlayMode.PAYMENT, PlayMode)
            Assert.Equal("ごうけい" & "\200".PadLeft(15), main.lblLine1.Text)
            Scan(main, "")
            ' 150 is below 200, so it is refused with a message and the mode stays PAYMENT.
            Scan(main, "150")
            Assert.Equal({"お金がたりないよ"}, Seen)
            Assert.Equal(ePlayMode.PAYMENT, PlayMode)
            ' 1000 covers 200, which leaves 800 change in CHANGE mode.
            Scan(main, "1000")
            Assert.Equal(ePlayMode.CHANGE, PlayMode)
            Assert.Equal("おつり" & "\800".PadLeft(15), main.lblLine3.Text)
            ' An empty entry after the change starts a new sale with a subtotal of 0 and the
            ' greeting.
            Scan(main, "")
            Assert.Equal(ePlayMode.ENTRY, PlayMode)
            Assert.Equal(0, gLngSubTotal)
            Assert.Equal("いらっしゃいませ", main.lblLine1.Text)

            Scan(main, "4901234567894")
            ' Reset clears the sale in progress, and End closes and disposes the register form.
            Run(Sub() Click(main.btnReset))
            Assert.Equal(0, gLngSubTotal)
            Run(Sub() Click(main.btnEnd))
            Assert.True(main.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub AmountCouponsLowerTheTotalOnlyWhileBelowIt()
        Using main = StartRegister()
            Scan(main, "4901234567894")
            ' In ENTRY mode the coupon is not applied, so the subtotal and the shown item stay as
            ' they were.
            Scan(main, "9815539100500")
            Assert.Equal(120, gLngSubTotal)
            Assert.Equal("りんご", main.lblLine1.Text)
            Scan(main, "")
            ' After the total is shown, the same coupon takes 120 down to 70.
            Scan(main, "9815539100500")
            Assert.Equal(70, gLngSubTotal)
            Assert.Equal("ごうけい" & "\70".PadLeft(15), main.lblLine1.Text)
            ' This coupon is refused with 70 left, and the subtotal and the mode stay unchanged.
            Scan(main, "9815539100700")
            Assert.Equal({"割引できないよ"}, Seen)
            Assert.Equal(70, gLngSubTotal)
            Assert.Equal(ePlayMode.PAYMENT, PlayMode)
        End Using
    End Sub

    <Fact>
    Public Sub PercentCouponsRoundAsCLngAndNeedMoreThanTen()
        Using main = StartRegister()
            AddToMaster("777,ほん,999")
            Scan(main, "777")
            Scan(main, "")
            ' The cut here is 150, which takes 999 to 849.
            Scan(main, "9815539200150")
            Assert.Equal(849, gLngSubTotal)
            ' This coupon is refused and 849 is kept.
            Scan(main, "9815539210000")
            Assert.Equal({"割引できないよ"}, Seen)
            Assert.Equal(849, gLngSubTotal)
        End Using
        Using main = StartRegister()
            ' Scanning 1 gives a subtotal of 4, and at that size the coupon is refused.
            Scan(main, "1")
            Scan(main, "")
            Scan(main, "9815539200500")
            Assert.Equal({"割引できないよ"}, Seen)
            Assert.Equal(4, gLngSubTotal)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyThirteenDigitCodesWithTheCouponPrefixAreCoupons()
        ' Only a 13-digit code with the prefix counts; a code one digit short, or one with a
        ' different eighth digit, is not a coupon.
        Assert.True(IsDiscountCoupon("9815539200150"))
        Assert.False(IsDiscountCoupon("981553920015"))
        Assert.False(IsDiscountCoupon("9815539300150"))
    End Sub
End Class
