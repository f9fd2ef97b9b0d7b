Imports System.Globalization
Imports System.Threading

''' <summary>Jobs 9 and 11: the contact mail and the donor notice, sent to the stand-in mail server.</summary>
Public Class MailTests

    ''' <summary>
    ''' The form compares the full address in the first box with the local part and domain typed
    ''' into the two boxes after it; the checks below make them disagree on purpose.
    ''' </summary>
    Private Shared Sub prc_Fill(ByVal f As frm_SendMail, ByVal name As String, ByVal address As String, ByVal local As String, ByVal domain As String, ByVal memo As String)
        f.txt_UserName.Text = name
        f.txt_address_1.Text = address
        f.txt_Address_2_A.Text = local
        f.txt_Address_2_B.Text = domain
        f.txt_Memo.Text = memo
    End Sub

    <Fact>
    Public Sub Contact_form_sends_the_mail_to_support()
        ' A fresh GUID in the memo lets fnc_Mail pick this mail out of every mail the server has
        ' kept, including mails from earlier tests.
        Dim marker As String = Guid.NewGuid.ToString
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ui.prc_OnShown(Of frm_SendMail)(Sub(f)
                                                               prc_Fill(f, "山田", "taro@example.jp", "taro", "example.jp", marker)
                                                               ' The send runs inside the form's shown step, and
                                                               ' the cls_UI timer answers the result message box
                                                               ' that it raises.
                                                               f.btn_Send.PerformClick()
                                                           End Sub)
                           frm.btn_SendMail.PerformClick()
                           ' Single also proves that exactly one message box appeared during the
                           ' whole run.
                           Assert.StartsWith("青葉工房にメールを送信しました。", ui.Messages.Single)
                           Dim mail As String = cls_UI.fnc_Mail(marker)
                           ' fnc_Mail has already decoded the encoded headers, so the Japanese
                           ' display name compares as plain text.
                           Assert.Contains("From: ""山田"" <taro@example.jp>", mail)
                           Assert.Contains("To: support@aoba-kobo.example", mail)
                           Assert.Contains("Cc: taro@example.jp", mail)
                           ' The version shown in the mail body must be the main window's
                           ' App_Version, with a space on each side.
                           Assert.Contains(" Alnovex ShrinkBox (ver. " & frm.App_Version & ") ", mail)
                           Assert.Contains(" ： 山田 様", mail)
                           ' The memo follows its label on the next line, separated by vbCr.
                           Assert.Contains("内容：" & vbCr & marker, mail)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Contact_form_checks_stop_the_send_with_their_message()
        ' The received-mail folder is shared by all tests, so only the count before and after
        ' (checked below) shows that none of the three failed sends reached the server.
        Dim before As Integer = cls_UI.fnc_Received().Length
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ui.prc_OnShown(Of frm_SendMail)(Sub(f)
                                                               ' An empty name triggers the message for a missing
                                                               ' item.
                                                               prc_Fill(f, "", "taro@example.jp", "taro", "example.jp", "memo")
                                                               f.btn_Send.PerformClick()
                                                               ' The local part "jiro" differs from the address
                                                               ' typed in the first box, which triggers the
                                                               ' mismatch message.
                                                               prc_Fill(f, "山田", "taro@example.jp", "jiro", "example.jp", "memo")
                                                               f.btn_Send.PerformClick()
                                                               ' Both entries agree here, but the local part ends
                                                               ' in a dot, which triggers the invalid-address
                                                               ' message instead.
                                                               prc_Fill(f, "山田", "taro.@example.jp", "taro.", "example.jp", "memo")
                                                               f.btn_Send.PerformClick()
                                                               ' Every send failed, so the form is still open and
                                                               ' has to be closed before the main click can return.
                                                               f.Close()
                                                           End Sub)
                           frm.btn_SendMail.PerformClick()
                           ' There is one box per failed send, in the order the sends were tried.
                           Assert.Equal({"未入力の項目があります。" & vbCr & "すべての項目に入力してください。",
                                         "メールアドレスが不一致です。" & vbCr & "同じ内容を入力してください。",
                                         "有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。"}, ui.Messages)
                       End Sub)
        Assert.Equal(before, cls_UI.fnc_Received().Length)
    End Sub

    ''' <summary>
    ''' prc_Donor reaches the bank info in the ja-JP culture through the dialog's button, then
    ''' passes both the cls_UI and the bank form to body; the checks at its end require both dialogs
    ''' to be closed once the click returns.
    ''' </summary>
    Private Shared Sub prc_Donor(ByVal body As Action(Of cls_UI, frm_BankInfo))
        cls_UI.prc_Run(Sub(ui)
                           Thread.CurrentThread.CurrentCulture = New CultureInfo("ja-JP")
                           Dim frm = cls_UI.fnc_Main()
                           ' Only the button is clicked here; closing the dialogs is left to the
                           ' form's submit, or to the test itself.
                           ui.prc_OnShown(Of frm_CoffeeWare)(Sub(f) f.btn_Display_Bank.PerformClick())
                           ui.prc_OnShown(Of frm_BankInfo)(Sub(f) body(ui, f))
                           frm.btn_CoffeeWare.PerformClick()
                           Assert.False(MyProject.Forms.frm_CoffeeWare.Visible)
                           Assert.False(MyProject.Forms.frm_BankInfo.Visible)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Donor_notice_is_sent_and_both_dialogs_close()
        Dim marker As String = Guid.NewGuid.ToString
        prc_Donor(Sub(ui, f)
                      f.txt_Name.Text = "佐藤"
                      f.txt_Address_1.Text = "hanako"
                      f.txt_Address_2.Text = "example.org"
                      f.txt_Comment.Text = marker
                      ' Submit shows a confirmation box first; Answer defaults to Yes, so the send
                      ' goes ahead and a result box follows.
                      f.btn_Submit.PerformClick()
                      Assert.StartsWith("内容をご確認ください。", ui.Messages(0))
                      Assert.StartsWith("サンプル舎にメールを送信しました。", ui.Messages(1))
                  End Sub)
        ' The mail is looked up after prc_Run has returned, once both dialogs have closed.
        Dim mail As String = cls_UI.fnc_Mail(marker)
        Assert.Contains("From: ""佐藤"" <hanako@example.org>", mail)
        ' The donor notice goes to a different address from the one the contact form uses.
        Assert.Contains("To: from_user@coffeeware.example", mail)
        Assert.Contains("Cc: hanako@example.org", mail)
        Assert.Contains("【コメント】" & vbCr & marker, mail)
    End Sub

    <Fact>
    Public Sub Donor_checks_stop_the_send_with_their_message()
        Dim before As Integer = cls_UI.fnc_Received().Length
        prc_Donor(Sub(ui, f)
                      ' Each entry fails one check: an empty name, a two-letter local part, a
                      ' local part ending in a dot, and a domain whose first label is 64
                      ' characters long.
                      For Each entry In {({"", "hanako", "example.org"}), ({"佐藤", "ha", "example.org"}),
                                         ({"佐藤", "hanako.", "example.org"}), ({"佐藤", "hanako", New String("a"c, 64) & ".org"})}
                          f.txt_Name.Text = entry(0)
                          f.txt_Address_1.Text = entry(1)
                          f.txt_Address_2.Text = entry(2)
                          f.btn_Submit.PerformClick()
                      Next
                      ' A local part that is too short gives the same message as an empty name,
                      ' and both bad addresses give the invalid-address message.
                      Assert.Equal({"未入力、または文字が少なすぎる項目があります。" & vbCr & "入力内容を見直してください。",
                                    "未入力、または文字が少なすぎる項目があります。" & vbCr & "入力内容を見直してください。",
                                    "有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。",
                                    "有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。"}, ui.Messages)
                      ' No submit succeeded, so both dialogs are still open; they are closed here
                      ' so the click can return and the prc_Donor checks can pass.
                      f.Close()
                      MyProject.Forms.frm_CoffeeWare.Close()
                  End Sub)
        ' The mail count is unchanged, so none of the four failed submits sent anything.
        Assert.Equal(before, cls_UI.fnc_Received().Length)
    End Sub

End Class
