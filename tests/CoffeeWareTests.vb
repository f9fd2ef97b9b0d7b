Imports System.Globalization
Imports System.Threading

''' <summary>Jobs 10 and 11: the CoffeeWare dialog by culture, and the bank info it opens.</summary>
Public Class CoffeeWareTests

    ''' <summary>Opens the CoffeeWare dialog from the main window in culture, runs dialog in it, and counts the bank info's showings.</summary>
    Private Shared Function fnc_CoffeeWare(ByVal culture As String, ByVal dialog As Action(Of frm_CoffeeWare), Optional ByVal bank As Action(Of frm_BankInfo) = Nothing) As Integer
        Dim shown As Integer = 0
        cls_UI.prc_Run(Sub(ui)
                           ' Setting the culture on the test's own UI thread before the main
                           ' window is fetched lets the dialog read it when it builds its caption
                           ' and amount list.
                           Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
                           Dim frm = cls_UI.fnc_Main()
                           ' Both handlers are registered before the click because the dialogs
                           ' open modally; the cls_UI timer runs each one once its form becomes
                           ' visible.
                           ui.prc_OnShown(Of frm_CoffeeWare)(dialog)
                           ui.prc_OnShown(Of frm_BankInfo)(Sub(f)
                                                               shown += 1
                                                               If bank IsNot Nothing Then bank(f)
                                                               ' Closing the bank info ends its modal loop, so the
                                                               ' click below can return; if it stayed open, prc_Run
                                                               ' would give up after 60 seconds and fail the test.
                                                               f.Close()
                                                           End Sub)
                           ' PerformClick returns only after every dialog opened from it has
                           ' closed, so `shown` is final when prc_Run returns.
                           frm.btn_CoffeeWare.PerformClick()
                           ' The dialog must be hidden again once its button click has returned.
                           Assert.False(MyProject.Forms.frm_CoffeeWare.Visible)
                       End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub Japanese_dialog_opens_the_bank_info_with_the_chosen_amount_once()
        Dim items As String() = Nothing
        Dim fee As String = Nothing
        Dim pictures As Boolean() = Nothing
        Dim shown = fnc_CoffeeWare("ja-JP", Sub(f)
                                                Assert.Equal("CoffeeWare のご案内", f.Text)
                                                Assert.True(f.btn_Display_Bank.Enabled)
                                                items = f.lbx_Donate_List.Items.Cast(Of String).ToArray
                                                ' Index 2 is the third entry, the 1,500 yen one,
                                                ' which the bank info must show as its fee.
                                                f.lbx_Donate_List.SelectedIndex = 2
                                                f.btn_Display_Bank.PerformClick()
                                                f.Close()
                                            End Sub,
                                   Sub(b)
                                       fee = b.lbl_Donate_Fee.Text
                                       pictures = {b.pct_Coffee.Visible, b.pct_Coffee_Cake.Visible}
                                   End Sub)
        Assert.Equal({"    500円  -  コーヒー１杯", "  1,000円  -  コーヒー２杯", "  1,500円  -  コーヒーとケーキ", "  2,000円  -  たくさんの寄付"}, items)
        ' Exactly one showing: the click opens the bank info, and closing the dialog afterwards
        ' must not open it a second time.
        Assert.Equal(1, shown)
        Assert.Equal("  1,500円  -  コーヒーとケーキ", fee)
        Assert.Equal({True, True}, pictures)
    End Sub

    <Fact>
    Public Sub Closing_without_a_click_shows_the_bank_info_once()
        Dim fee As String = Nothing
        ' Even without a click, closing the dialog opens the bank info once, with the first entry
        ' (500 yen) as the amount.
        Dim shown = fnc_CoffeeWare("ja-JP", Sub(f) f.Close(), Sub(b) fee = b.lbl_Donate_Fee.Text)
        Assert.Equal(1, shown)
        Assert.Equal("    500円  -  コーヒー１杯", fee)
    End Sub

    <Fact>
    Public Sub English_dialog_hands_the_PayPal_page_to_Process_Start()
        Dim items As String() = Nothing
        Dim ex As Exception = Nothing
        Dim shown = fnc_CoffeeWare("en-US", Sub(f)
                                                Assert.Equal("about CoffeeWare", f.Text)
                                                items = f.lbx_Donate_List.Items.Cast(Of String).ToArray
                                                ' Index 1 is the second entry, the ten-dollar one.
                                                f.lbx_Donate_List.SelectedIndex = 1
                                                ' Mono's Process.Start cannot open a URL here, so the click is followed to it.
                                                ex = Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.btn_Display_Bank.PerformClick())
                                                f.Close()
                                            End Sub)
        Assert.Equal({"  $5.0  USD:  a cup of coffee", " $10.0  USD:  two cups of coffee", " $15.0  USD:  + a peace of cake", " $20.0  USD:  + many"}, items)
        ' In the en-US culture the button leads to a web page, so the bank info is never shown.
        Assert.Equal(0, shown)
        ' The stack trace ties the exception to the button's click handler, so it cannot have come
        ' from somewhere else in the chain.
        Assert.Contains("frm_CoffeeWare.btn_Display_Bank_Click", ex.StackTrace)
    End Sub

End Class
