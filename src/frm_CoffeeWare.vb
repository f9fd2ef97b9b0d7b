''' <summary>
''' Shows a donation picker made of a list of choices and one button. The button opens a modal
''' bank-information form when cls_Language.Disp_Language is "JA", and otherwise opens the web page
''' that matches the selected list index. Loading disables the button, applies the language settings
''' and selects the first list entry, and that selection's change event enables the button. A shared
''' flag records whether the button's action has run. If it has not run by the time the form closes,
''' closing runs it once through PerformClick, and hovering over the button switches its background
''' between two colors.
''' </summary>
Public Class frm_CoffeeWare

    ''' <summary>
    ''' Set to True by the click handler or the closing handler; while it is False, closing the form
    ''' triggers the button's action.
    ''' </summary>
    Private Is_BankInfo_Opened As Boolean = False

#Region "Form Load"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Form Load
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    '''     1.0.21.0  2021/11/19  add Language Set.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub frm_CoffeeWare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Kept off until a list entry is selected; the selection made at the end of this handler
        ' turns it back on.
        btn_Display_Bank.Enabled = False

        'Language Set
        cls_Language.prc_Set_Language()

        ' Setting the index raises SelectedIndexChanged, which enables the button, so the form
        ' opens with the first entry already chosen. ListBox throws ArgumentOutOfRangeException
        ' here if the list holds no items.
        lbx_Donate_List.SelectedIndex = 0

    End Sub

#End Region

#Region "Form Closing"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Form Closing
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    '''     1.0.21.0  2021/11/20  add PayPal.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub frm_CoffeeWare_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs the button's action once on close if the user never clicked it. For example,
        ' closing right after load with entry 0 still selected opens the page for index 0, or the
        ' bank dialog when the language is "JA".
        If Is_BankInfo_Opened = False Then

            ' Set before PerformClick so the flag is already True while the action runs.
            Is_BankInfo_Opened = True
            btn_Display_Bank.PerformClick()
        End If

    End Sub

#End Region

#Region "List Donate List SelectedIndexChanged"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' List SelectedIndexChanged
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub lbx_Donate_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbx_Donate_List.SelectedIndexChanged

        ' This only ever enables the button; clearing the selection to -1 leaves it enabled.
        If lbx_Donate_List.SelectedIndex > -1 Then btn_Display_Bank.Enabled = True

    End Sub

#End Region

#Region "Display Bank Click"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Display Bank Click
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    '''     1.0.21.0  2021/11/20  add PayPal.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub btn_Display_Bank_Click(sender As Object, e As EventArgs) Handles btn_Display_Bank.Click

        ' Marks the action as done so that closing the form does not repeat it.
        Is_BankInfo_Opened = True

        Select Case cls_Language.Disp_Language

            Case "JA"

                ' ShowDialog blocks until the bank-information form is closed.
                frm_BankInfo.ShowDialog()

            Case Else

                Dim Url As String = ""

                ' Indexes 0, 1 and 2 each pick their own page, so the order of the list entries
                ' must match this mapping.
                Select Case lbx_Donate_List.SelectedIndex

                    Case 0

                        Url = "http://vendor.example/software/CoffeeWare/05_PayPal_Donation.html"

                    Case 1

                        Url = "http://vendor.example/software/CoffeeWare/10_PayPal_Donation.html"

                    Case 2

                        Url = "http://vendor.example/software/CoffeeWare/15_PayPal_Donation.html"

                End Select

                ' Hands the address to the system shell, which opens it in the program registered
                ' for it, normally the web browser.
                Process.Start(Url)

        End Select

    End Sub

#End Region

#Region "MOUSE ENTER"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Display Bank Mouse Enter
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub btn_Display_Bank_MouseEnter(sender As Object, e As EventArgs) Handles btn_Display_Bank.MouseEnter

        ' Highlights the button while the pointer is over it; MouseLeave sets the color back.
        Me.btn_Display_Bank.BackColor = Color.Yellow

    End Sub

#End Region

#Region "MOUSE LEAVE"
    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Display Bank Mouse Leave
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    ''' <history>
    '''     1.0.20.0  2020/10/10  First revision.
    ''' </history>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub btn_Display_Bank_MouseLeave(sender As Object, e As EventArgs) Handles btn_Display_Bank.MouseLeave

        Me.btn_Display_Bank.BackColor = Color.Aquamarine

    End Sub
#End Region

End Class
