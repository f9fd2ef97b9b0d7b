' Collects a supporter's name, email address and comment, and sends them by SMTP to a fixed
' mailbox, with a copy to the supporter. The submit click runs prc_Input_Check, which builds the
' address and validates it through fnc_IsValidEmail. That function's regex replace calls
' fnc_DomainMapper. Only a valid address reaches the confirmation dialog and prc_Send_Mail.
' Validation passes its result through the shared is_Error_Exist flag.
Imports System
Imports System.Globalization
Imports System.Net
Imports System.Net.Mail
Imports System.Text.RegularExpressions

Public Class frm_BankInfo

    ''' <summary>
    ''' Local part and domain joined by "@", with spaces removed; built in prc_Input_Check and used
    ''' later as the sender, CC and body address.
    ''' </summary>
    Private userMailAddress As String
    ''' <summary>
    ''' Error flag shared by the validation routines; fnc_IsValidEmail resets it, and
    ''' fnc_DomainMapper sets it during the regex replace.
    ''' </summary>
    Private is_Error_Exist As Boolean = False

    Private Sub frm_Bank_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_Msg.Text = ""
        ' Shows the text of the item selected in the donation list on the other form.
        lbl_Donate_Fee.Text = frm_CoffeeWare.lbx_Donate_List.Text
        btn_Submit.Enabled = False

        ' The selected index picks which pictures appear; any other index, including -1 for no
        ' selection, leaves the designer settings.
        Select Case frm_CoffeeWare.lbx_Donate_List.SelectedIndex

            Case 0      ' コーヒーカップを表示
                pct_Coffee.Visible = True
                pct_Coffee_Cake.Visible = False

            Case 1      ' コーヒーカップとコーヒーを表示
                pct_Coffee.Visible = True
                pct_Coffee_Cake.Visible = True
                pct_Coffee_Cake.BackgroundImage = My.Resources.pct_Coffee

            Case 2      ' コーヒーカップとケーキを表示
                pct_Coffee.Visible = True
                pct_Coffee_Cake.Visible = True
                pct_Coffee_Cake.BackgroundImage = My.Resources.pct_Cake

        End Select

    End Sub

    Private Sub txt_Address_2_TextChanged(sender As Object, e As EventArgs) Handles txt_Address_2.TextChanged

        ' Submit becomes usable only once the domain box has text.
        If txt_Address_2.Text.Length > 0 Then
            btn_Submit.Enabled = True
            btn_Submit.BackColor = Color.PaleTurquoise
        Else
            btn_Submit.Enabled = False
            btn_Submit.BackColor = Color.Peru
        End If

    End Sub

    Private Sub btn_SendMail_Click(sender As Object, e As EventArgs) Handles btn_Submit.Click

        ' The check sets is_Error_Exist, so it must run before the flag is read.
        prc_Input_Check()
        If is_Error_Exist Then Exit Sub

        If MessageBox.Show("内容をご確認ください。" & vbCr & vbCr &
                                    "お名前：　" & txt_Name.Text & "  様" & vbCr &
                                    "アドレス：　" & userMailAddress & vbCr & vbCr & "この内容で送信しますか？", "内容確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            lbl_Msg.Text = "メールを送信中です。10秒ほどお待ちください。"
            lbl_Msg.Visible = True
            ' Send blocks the UI thread, so the form is repainted here to show the waiting message
            ' first.
            Me.Refresh()
            prc_Send_Mail()

            ' prc_Send_Mail handles its own exceptions, so both forms close whether the send
            ' succeeded or failed.
            Call Close()
            Call frm_CoffeeWare.Close()

        End If


    End Sub

    Private Sub prc_Input_Check()

        ' Requires at least one character of name and three characters before the "@".
        If (txt_Name.Text.Length < 1 Or txt_Address_1.Text.Length < 3) OrElse txt_Address_1.Text.Length < 3 Then
            MessageBox.Show("未入力、または文字が少なすぎる項目があります。" & vbCr & "入力内容を見直してください。")
            is_Error_Exist = True
            txt_Name.Select()
            Exit Sub
        End If

        ' --- 半角スペースを取り除く
        userMailAddress = Me.txt_Address_1.Text.Replace(" ", "") & "@" & Me.txt_Address_2.Text.Replace(" ", "")
        If Not fnc_IsValidEmail(userMailAddress) Then
            MessageBox.Show("有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。")
            is_Error_Exist = True
            txt_Address_1.Select()
            Exit Sub
        End If

        is_Error_Exist = False

    End Sub

    ' ------------------------------------------------------------------------------------------------------------
    '   メール送信
    ' ------------------------------------------------------------------------------------------------------------
    Private Sub prc_Send_Mail()

        ' Both objects are disposed in the Finally block below, after the send attempt.
        Dim MsMail As MailMessage = New MailMessage()
        Dim Sms As SmtpClient = New SmtpClient()
        Dim SendName As String

        If txt_Name.Text.Length = 0 Then
            SendName = "コーヒーウェア 賛助者"
        Else
            SendName = txt_Name.Text
        End If

        With MsMail

            ' --- From:送信元、To:宛先
            .From = New System.Net.Mail.MailAddress(userMailAddress, SendName)
            ' The supporter's address is the sender and also gets a CC, while the main recipient
            ' is fixed.
            .To.Add("from_user@coffeeware.example")
            .CC.Add(userMailAddress)

            ' --- 優先度
            .Priority = System.Net.Mail.MailPriority.High

            ' --- HTML形式でメール送信しない
            .IsBodyHtml = False

            ' --- 件名
            .Subject = "【 コーヒーウェア 】 " & Format(Now, "yyyy-MM-dd") & " ： " & SendName & " 様"

            ' --- 本文
            .Body = (
                "【 コーヒーウェア：賛助者のアドレス通知】" & vbCr &
                "----------------------------------------" & vbCr &
                "アドレス：" & userMailAddress & vbCr &
                "（お礼メールの宛先は上記のメールアドレスです）" & vbCr & vbCr &
                "【コメント】" & vbCr & Me.txt_Comment.Text
            )

        End With

        With Sms
            ' --- SMTPサーバーの設定
            .Host = "mail.coffeeware.example"
            .Port = 587
            ' Port 587 with EnableSsl uses STARTTLS on the submission port.
            .EnableSsl = True
            .DeliveryMethod = SmtpDeliveryMethod.Network
            ' --- SMT-AUTHの認証を行う
            .UseDefaultCredentials = False
            .Credentials = New NetworkCredential("<SMTP_USER>", "<SMTP_PASSWORD>")
            ' --- タイムアウト　15秒
            .Timeout = 15000
        End With

        Try

            ' The call is synchronous and gives up after the 15000 ms timeout; any failure falls
            ' through to the catch.
            Sms.Send(MsMail)
            MessageBox.Show("サンプル舎にメールを送信しました。" & vbCr & "ユーザー様にも CC でメールが届きます。" & vbCr & vbCr & "お知らせいただき、ありがとうございました。")

        Catch ex As Exception

            ' Two boxes appear: the raw exception text first, then a fallback contact address.
            MessageBox.Show("［frm_Bank_Info］［送信］" & ex.Message)
            MessageBox.Show("メールが送信できませんでした。" & vbCr & "お手数ですが、次のアドレス宛にご連絡ください。" & vbCr & "from_user@coffeeware.example")

        Finally

            lbl_Msg.Text = ""
            MsMail.Dispose()
            Sms.Dispose()

        End Try

    End Sub

    ' ------------------------------------------------------------------------------------------------------------
    '   メールアドレスの有効チェック  2023/11/19 [引用・改]
    ' ------------------------------------------------------------------------------------------------------------
    Public Function fnc_IsValidEmail(ByVal strIn As String) As Boolean

        ' --- Initialize variable.
        is_Error_Exist = False

        ' --- If it has been found that the String is Nothing or Empty, return false.
        If String.IsNullOrEmpty(strIn) Then
            Return False
        End If

        ' --- Use IdnMapping class to convert Unicode domain names.
        Try
            ' "(@)(.+)$" matches at the first "@", so group 2 is the whole remainder, and only the
            ' domain is converted to ASCII.
            Dim DomainMapper As New MatchEvaluator(AddressOf fnc_DomainMapper)
            strIn = Regex.Replace(strIn, "(@)(.+)$", DomainMapper, RegexOptions.None,
                                    TimeSpan.FromMilliseconds(200))

        Catch ex As RegexMatchTimeoutException

            ' A replace that runs past 200 ms counts as invalid rather than raising an error.
            Return False
        End Try

        ' --- If an internal processing error is present, return false.
        If is_Error_Exist Then Return False

        Try
            Return Regex.IsMatch(strIn,
                    "^(?(\" & Chr(&H22) & ")(\" & Chr(&H22) & "[^\" & Chr(&H22) & "]+?\" & Chr(&H22) & "@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" &
                    "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$",
                    RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))

        Catch ex As RegexMatchTimeoutException

            Return False
        End Try

    End Function

    ' ------------------------------------------------------------------------------------------------------------
    '   IdnMapping class with default property values.
    ' ------------------------------------------------------------------------------------------------------------
    Private Function fnc_DomainMapper(ByVal match As Match) As String

        ' GetAscii throws ArgumentException for a domain it cannot map. In that case the flag is
        ' set and the original text is returned unchanged, so the caller rejects the address
        ' through is_Error_Exist.
        Dim idn As IdnMapping = New IdnMapping()
        Dim domainName As String = match.Groups(2).Value
        Try
            domainName = idn.GetAscii(domainName)

        Catch ex As ArgumentException

            is_Error_Exist = True
        End Try

        ' Group 1 is the "@", so the replacement keeps it in front of the converted domain.
        Return match.Groups(1).Value & domainName

    End Function

    Private Sub btn_SendMail_MouseEnter(sender As Object, e As EventArgs) Handles btn_Submit.MouseEnter
        ' Hover highlight; MouseLeave below restores the enabled color.
        btn_Submit.BackColor = Color.Yellow

    End Sub

    Private Sub btn_SendMail_MouseLeave(sender As Object, e As EventArgs) Handles btn_Submit.MouseLeave
        btn_Submit.BackColor = Color.PaleTurquoise
    End Sub

End Class
