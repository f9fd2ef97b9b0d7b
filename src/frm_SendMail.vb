' A contact form that collects a name, an email address typed once in full and once as separate
' local part and domain, and a message, then mails them to a support mailbox over SMTP. The Send
' button starts disabled and txt_Memo_TextChanged enables it only while the message box holds
' text. A click runs three checks in order (no empty field, the full address equals the two halves
' joined by "@", and fnc_IsValidEmail passes), then calls prc_Send_Mail and closes the form.
' fnc_IsValidEmail and fnc_DomainMapper share is_Invalid_Address: the mapper sets it while the
' validator's Regex.Replace runs, and the validator reads it afterwards.
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Net.Mail

Public Class frm_SendMail

    Public ReturnCode As Integer
    ''' <summary>
    ''' Set by fnc_DomainMapper when the domain cannot be converted to ASCII; fnc_IsValidEmail
    ''' resets it on entry so that a failure from an earlier check does not carry over.
    ''' </summary>
    Private is_Invalid_Address As Boolean = False

    Private Sub frm_SendMail_Load(sender As Object, e As EventArgs) _
            Handles MyBase.Load
        Me.Text = frm_Main.App_Name & "  青葉工房への連絡"
        lbl_Msg.Visible = False
        ' Stays disabled until txt_Memo_TextChanged sees at least one character.
        btn_Send.Enabled = False
    End Sub

    '********************************************************************************************************************************
    '   For Send Mail
    '********************************************************************************************************************************
    Private Sub btn_Send_Click(sender As Object, e As EventArgs) _
                Handles btn_Send.Click

        '   Check InputFields
        If IsDBNull(txt_UserName.Text) = True OrElse txt_UserName.Text = "" OrElse
            IsDBNull(txt_address_1.Text) = True OrElse txt_address_1.Text = "" OrElse
            IsDBNull(txt_Address_2_A.Text) = True OrElse txt_Address_2_A.Text = "" OrElse
            IsDBNull(txt_Address_2_B.Text) = True OrElse txt_Address_2_B.Text = "" OrElse
            (IsDBNull(txt_Memo.Text) = True OrElse txt_Memo.Text = "") Then

            '   未入力の項目がある場合
            '----------------------------------------
            MessageBox.Show("未入力の項目があります。" & vbCr & "すべての項目に入力してください。")
            ' Focus goes to the first address field whichever field was empty.
            txt_address_1.Select()
            Exit Sub

        Else
            '   入力内容のチェック
            '----------------------------------------
            If txt_address_1.Text <> txt_Address_2_A.Text & "@" & txt_Address_2_B.Text Then
                MessageBox.Show("メールアドレスが不一致です。" & vbCr & "同じ内容を入力してください。")
                txt_address_1.Select()

            Else
                ' Only the full address is validated; the split copy has already been shown to be
                ' identical.
                If fnc_IsValidEmail(txt_address_1.Text) = False Then
                    MessageBox.Show("有効なメールアドレスではありません。" & vbCr & "入力された内容を見直してください。")
                    txt_address_1.Select()

                Else
                    '-----------------------------
                    '   メッセージ送信
                    '-----------------------------
                    lbl_Msg.Text = "メールを送信中です。10秒ほどお待ちください。"
                    lbl_Msg.Visible = True
                    ' Refresh paints the label now, because the send that follows blocks the UI
                    ' thread for up to the 15-second client timeout.
                    Me.Refresh()

                    '　本文の入力が null の時は、長さ0にする
                    If IsDBNull(txt_Memo.Text) = True Then
                        txt_Memo.Text = ""
                    End If

                    '　メール送信処理
                    prc_Send_Mail()

                    ' The form closes after prc_Send_Mail returns whether the send worked or not,
                    ' since that method reports its own errors.
                    Me.Close()

                End If
            End If
        End If

    End Sub

    Public Sub prc_Send_Mail()

        Dim msg As New MailMessage
        Dim client As New SmtpClient  'インスタンス生成

        With msg
            ' The user's address is the sender and also the CC, so the user gets a copy of what
            ' was sent.
            .From = New MailAddress(txt_address_1.Text, txt_UserName.Text)
            .To.Add("support@aoba-kobo.example") ' 宛先メールアドレスです。
            .CC.Add(txt_address_1.Text) ' ユーザーにもコピーを送る
            .Priority = MailPriority.High
            ' The subject carries the app name, version, today's date as year-month-day from the
            ' local clock, and the user's name.
            .Subject = "【青葉工房への連絡】 " & frm_Main.App_Name & " (ver. " & frm_Main.App_Version & ") " & Format(Now, "yyyy-MM-dd") & " ： " & txt_UserName.Text & " 様"
        End With

        msg.IsBodyHtml = False  'HTMLメール対応ではない、
        ' Body lines are separated by vbCr alone.
        msg.Body = "【 " & frm_Main.App_Name & "  ver." & frm_Main.App_Version & " 】 " & vbCr & "----------------------------------------" & vbCr & "お名前：　" & txt_UserName.Text & " 様" & vbCr & "メール：　" & txt_address_1.Text & vbCr & "ソフト：　" & frm_Main.App_Name & "　　バージョン：" & frm_Main.App_Version & vbCr & "内容：" & vbCr & txt_Memo.Text

        With client
            .Host = "mail.aoba-kobo.example"
            .Port = 587
            ' On port 587, EnableSsl makes SmtpClient upgrade the connection with STARTTLS.
            .EnableSsl = True
            .DeliveryMethod = SmtpDeliveryMethod.Network
            .UseDefaultCredentials = False
            .Credentials = New System.Net.NetworkCredential("YOUR_SMTP_USER", "YOUR_SMTP_PASSWORD")
            .Timeout = 15000 '   送信のタイムアウトは、15秒にした
        End With

        ' Any exception from Send shows a fallback message naming the support address, and Finally
        ' disposes the message and the client on both paths.
        Try
            client.Send(msg)
            MessageBox.Show("青葉工房にメールを送信しました。" & vbCr & "ユーザー様にも CC でメールが届きます。" & vbCr & vbCr & "ご連絡いただき、ありがとうございました。")
        Catch ex As Exception
            MessageBox.Show("メール送信ができませんでした。" & vbCr &
                            "お手数ですが、次のアドレス宛にご連絡ください。" & vbCr & "support@aoba-kobo.example")

        Finally
            '10)リソースを解放する
            msg.Dispose()
            client.Dispose()
        End Try

    End Sub

    Public Function fnc_IsValidEmail(ByVal strIn As String) _
                As Boolean
        ' Return true if strIn is in valid e-mail format.
        is_Invalid_Address = False
        If String.IsNullOrEmpty(strIn) Then Return False

        ' Use IdnMapping class to convert Unicode domain names.
        Try
            ' Group 1 captures the first "@" and group 2 captures everything after it, so "a@b@c"
            ' hands "b@c" to fnc_DomainMapper. If the match runs longer than 200 ms, the address
            ' counts as invalid.
            strIn = Regex.Replace(strIn, "(@)(.+)$", AddressOf fnc_DomainMapper, RegexOptions.None, TimeSpan.FromMilliseconds(200))
        Catch ex As RegexMatchTimeoutException
            Return False
        End Try

        '   Unicode 文字を LEGACY 形式に変換できない場合は、
        '   無効なアドレスと判定する
        If is_Invalid_Address = True Then
            Return False
        End If

        ' Return true if strIn is in valid e-mail format.
        Try
            ' The local part is either a quoted string or text that starts and ends with a letter
            ' or digit, with no two dots in a row. The domain is either a bracketed four-number
            ' literal or dot-separated labels ending in a 2–17 character top label. IgnoreCase
            ' allows capitals, and a match that times out after 250 ms counts as invalid.
            Return Regex.IsMatch(strIn,
                   "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))" &
                   "|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" &
                   "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$",
                   RegexOptions.IgnoreCase, TimeSpan.FromMilliseconds(250))
        Catch repEx As RegexMatchTimeoutException
            Return False
        End Try
    End Function

    Private Function fnc_DomainMapper(ByVal match As Match) As String
        ' IdnMapping class with default property values.
        Dim idn As New IdnMapping

        Dim domainName As String = match.Groups(2).Value
        Try
            ' GetAscii throws ArgumentException for names it cannot convert; the flag records
            ' this, and the unconverted domain is returned so that Replace still completes.
            domainName = idn.GetAscii(domainName)
        Catch ex As ArgumentException
            is_Invalid_Address = True
        End Try
        ' Rebuilds "@" plus the domain, so the replacement changes only the part after the first
        ' "@".
        Return match.Groups(1).Value + domainName
    End Function


    '********************************************************************************************************************************
    '   For 入力制御
    '********************************************************************************************************************************
    Private Sub txt_address_1_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles txt_address_1.KeyPress
        ' Only typed spaces are blocked; text pasted in does not pass through KeyPress.
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub

    Private Sub txt_Address_2_A_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles txt_Address_2_A.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub
    Private Sub txt_Address_2_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles txt_Address_2_A.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub
    Private Sub txt_Domain_2_KeyPress(sender As Object, e As KeyPressEventArgs) _
            Handles txt_Address_2_B.KeyPress
        If e.KeyChar = " " Then
            e.Handled = True
        End If
    End Sub

    Private Sub btn_Send_MouseEnter(sender As Object, e As EventArgs) _
            Handles btn_Send.MouseEnter
        ' Hover highlight, undone in btn_Send_MouseLeave.
        btn_Send.BackColor = Color.Yellow
    End Sub

    Private Sub btn_Send_MouseLeave(sender As Object, e As EventArgs) _
            Handles btn_Send.MouseLeave
        btn_Send.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub txt_Memo_TextChanged(sender As Object, e As EventArgs) _
            Handles txt_Memo.TextChanged
        ' Only the message field controls the button; the other fields are checked on click.
        If txt_Memo.Text.Length > 0 Then
            btn_Send.Enabled = True
        Else
            btn_Send.Enabled = False
        End If
    End Sub

End Class
