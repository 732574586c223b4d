Imports System.Globalization
Imports ObbeVan.Common

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Online Ordering - Controls"

    Private Sub btnInvoice2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoice2.Click
        ' boxID must be set before doLoadPayDalviVia, which fetches that order's total.
        ' btnPrint_Click also prints by the last boxID set.
        boxID = idForBox2
        doLoadPayDalviVia()
    End Sub

    Private Sub btnInvoice3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoice3.Click
        boxID = idForBox3
        doLoadPayDalviVia()
    End Sub

    Private Sub btnInvoice4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoice4.Click
        boxID = idForBox4
        doLoadPayDalviVia()
    End Sub

#End Region

#Region "Online Ordering - Orders Logging"

    ''' <summary>
    ''' Go to the next block
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNext_OnlineLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext_OnlineLogs.Click
        ' Paging forward is allowed only while the fourth slot's reprint button is enabled. The
        ' index moves by four, which is one page of slots.
        If Not btnReprint_4_OnlineLogs.Enabled Then Exit Sub

        theIndex_OnlineLogs += 4
        doRefresh_OnlineLogs()
    End Sub

    ''' <summary>
    ''' Go to the previous block
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrevious_OnlineLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious_OnlineLogs.Click
        ' The index never goes below zero; on the first page the refresh just redraws it.
        If theIndex_OnlineLogs >= 4 Then
            theIndex_OnlineLogs -= 4
        End If
        doRefresh_OnlineLogs()
    End Sub

    ''' <summary>
    ''' Go to the first block
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFirst_OnlineLogs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirst_OnlineLogs.Click
        theIndex_OnlineLogs = 0
        doRefresh_OnlineLogs()
    End Sub

    ''' <summary>
    ''' On clicking SMS Invite, go to Invite Screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnInviteSMS_Click(sender As Object, e As EventArgs) Handles btnInviteSMS.Click
        ' The logs panel moves off-screen while the invite panel takes its place; doHideSMSInvite
        ' restores it at 202,6.
        inner_OnlineLogs.Location = New Point(5000, 5000)
        doLoadSMSInvite()
    End Sub

    ''' <summary>
    ''' The process of becoming hidden
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub doHideOnlineOrderingLogs()
        inner_OnlineLogs.Location = New Point(5000, 5000)
    End Sub

#End Region

#Region "Online Ordering - Till Report"


    ''' <summary>
    '''  Populate the Tender Types for todays Online Orders
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub doTillReport()
        Dim theReport As List(Of Double)
        Dim aDAO As New ObbeVan.DAO.OnlineOrdering.onlineOrderingDAOImpl

        theReport = aDAO.getTillReport()
        ' The report must hold exactly four amounts, one per tender type. Any other count leaves
        ' the labels as they were. lblPay5 shows the sum of the four.
        If theReport.Count = 4 Then
            lblPay1.Text = String.Format("{0:C}", theReport(0))
            lblPay2.Text = String.Format("{0:C}", theReport(1))
            lblPay3.Text = String.Format("{0:C}", theReport(2))
            lblPay4.Text = String.Format("{0:C}", theReport(3))
            lblPay5.Text = String.Format("{0:C}", theReport(0) + theReport(1) + theReport(2) + theReport(3))
        End If

    End Sub

    ''' <summary>
    ''' Load the SMS Invite panel
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub doLoadSMSInvite()
        ' Reopening always starts with an empty number, no error and the send button enabled.
        xPanel_InviteSMS.Location = New Point(202, 6)
        btnSendInviteSMS.Enabled = True
        lblInviteNumber.Text = ""
        lblInviteError.Text = ""
    End Sub


    ''' <summary>
    ''' The process of becoming hidden
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub doHideSMSInvite()
        xPanel_InviteSMS.Location = New Point(5000, 5000)
        inner_OnlineLogs.Location = New Point(202, 6)
    End Sub

    ''' <summary>
    ''' CANCEL SMS
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancelInviteSMS_Click(sender As Object, e As EventArgs) Handles btnCancelInviteSMS.Click
        doHideSMSInvite()
    End Sub

    Private Sub btn_Invite_Clear_Click(sender As Object, e As EventArgs) Handles btn_Invite_Clear.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text = ""
    End Sub

    Private Sub btn_Invite_9_Click(sender As Object, e As EventArgs) Handles btn_Invite_9.Click
        ' Each new digit clears any earlier validation message.
        lblInviteError.Text = ""
        lblInviteNumber.Text += "9"
    End Sub

    Private Sub btn_Invite_8_Click(sender As Object, e As EventArgs) Handles btn_Invite_8.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "8"
    End Sub

    Private Sub btn_Invite_7_Click(sender As Object, e As EventArgs) Handles btn_Invite_7.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "7"
    End Sub

    Private Sub btn_Invite_6_Click(sender As Object, e As EventArgs) Handles btn_Invite_6.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "6"
    End Sub

    Private Sub btn_Invite_5_Click(sender As Object, e As EventArgs) Handles btn_Invite_5.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "5"
    End Sub

    Private Sub btn_Invite_4_Click(sender As Object, e As EventArgs) Handles btn_Invite_4.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "4"
    End Sub

    Private Sub btn_Invite_3_Click(sender As Object, e As EventArgs) Handles btn_Invite_3.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "3"
    End Sub

    Private Sub btn_Invite_2_Click(sender As Object, e As EventArgs) Handles btn_Invite_2.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "2"
    End Sub

    Private Sub btn_Invite_1_Click(sender As Object, e As EventArgs) Handles btn_Invite_1.Click
        lblInviteError.Text = ""
        lblInviteNumber.Text += "1"
    End Sub

    Private Sub btn_Invite_0_Click(sender As Object, e As EventArgs) Handles btn_Invite_0.Click
        lblInviteError.Text = ""


        lblInviteNumber.Text += "0"

    End Sub

    Private Sub btnSendInviteSMS_Click(sender As Object, e As EventArgs) Handles btnSendInviteSMS.Click

        lblInviteError.Text = ""

        ' Testing for numbers typed
        If lblInviteNumber.Text.Trim.Length <> 10 Then
            ' A number must be ten digits starting with 04, e.g. 0411444555.
            lblInviteError.Text = "Please enter a valid mobile number. E.g: 0411444555"
            Exit Sub
        End If
        ' The length is already ten here, so Substring(0, 2) always has two characters to read.
        If lblInviteNumber.Text.Substring(0, 2) <> "04" Then
            lblInviteError.Text = "Please enter a valid mobile number. E.g: 0411444555"
            Exit Sub
        End If

        ' If the number entered is > 0, so we have something, Send SMS
        btnSendInviteSMS.Enabled = False

        ' The send button stays disabled until doLoadSMSInvite reopens the panel, so repeat
        ' presses do nothing. Both branches close the invite panel and bring the logs back.
        If Constants.DalviVia = 25009 Or Constants.DalviVia = 25014 Then
            doHideSMSInvite()
        Else
            MsgBox("This feature is not enabled for your store.")
            doHideSMSInvite()
        End If
    End Sub

#End Region

#Region "Pay DalviVia"

    ''' <summary>
    ''' On clicking Pay, initiate Pay DalviVia
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub doLoadPayDalviVia()
        'Get the orders total
        Dim theDAO As New DAO.OnlineOrdering.onlineOrderingDAOImpl
        ' The total is fetched before makeDouble_i below, which works out the change against it.
        orderTotal_i = theDAO.getOnlineOrderTotal(boxID)

        'Initialize Variables
        AmountEntered_i = 0
        DotEntered_i = 0
        theLabel_i = ""
        makeDouble_i()

        'Show the payment dialog
        inner_OnlineLogs.Location = New Point(5000, 5000)
        ' The pay panel takes the logs panel's place; doHidePayDalviVia puts the logs back at
        ' 200,6.
        inner_PayDalviVia.Location = New Point(200, 6)
    End Sub


    ''' <summary>
    ''' The process of becoming hidden. 1=Pay by Cash or Credit.
    ''' </summary>
    ''' <remarks>1 = Cash. 0 = Cancel</remarks>
    Public Sub doHidePayDalviVia(doOpenOrNot As Integer)

        'Open the cash register
        If doOpenOrNot = 1 Then
            ' Only 1 opens the drawer; cancel passes 0.
            opendrawer()
        End If

        ' Detect if there is change needed; a cancel (0) makes no sale, so no change is due
        If doOpenOrNot = 1 And CDbl(txtChange.Text) > 0 Then

            'Show the amount of change needed
            frmChangeDue.lblInformation.Text = "Change Due: " & txtChange.Text
            ' ShowDialog blocks, so the panels swap only after the change dialog is closed. The
            ' amount shown is the five-cent rounded change from txtChange.
            frmChangeDue.ShowDialog()

            ' Panels are hidden by moving them to 5000,5000, outside the visible form, rather than
            ' by toggling Visible.
            inner_PayDalviVia.Location = New Point(5000, 5000)
            inner_OnlineLogs.Location = New Point(200, 6)

        Else

            'On cancel, just hide the form
            inner_PayDalviVia.Location = New Point(5000, 5000)
            inner_OnlineLogs.Location = New Point(200, 6)

        End If

    End Sub

    ''' <summary>
    ''' Tests if needs to open drawer and does
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub opendrawer()
        ' The drawer opens only when this setting is 1.
        If Constants.otherSettings.t_cash_drawerProperty = 1 Then

            ' Any failure is swallowed, so a missing or offline printer never stops the payment
            ' from closing.
            Try
                ' toggles the cash register after a Cash Sale
                Dim toOpenDraw As String = ""
                ' ESC "p" is the ESC/POS drawer-kick command. It is sent as raw bytes rather than
                ' through a print job.
                toOpenDraw = Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250)
                Dim pd As New System.Windows.Forms.PrintDialog
                ' A new PrinterSettings names the default printer, so the command goes to
                ' whichever printer is the default.
                pd.PrinterSettings = New System.Drawing.Printing.PrinterSettings
                RawPrinterHelper.SendStringToPrinter(pd.PrinterSettings.PrinterName, toOpenDraw)
            Catch ex As Exception
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Adding a "." to the numbers
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Dot_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dot_i.Click
        ' DotEntered_i counts presses, so only the first one adds a point and later presses just
        ' redisplay. clearPay_i and doLoadPayDalviVia reset the count.
        DotEntered_i += 1
        If DotEntered_i = 1 Then
            ' A point pressed first starts the entry as "0.", a number the note and coin buttons
            ' can add to.
            If theLabel_i = "" Then theLabel_i = "0"
            theLabel_i &= "."
            If theLabel_i <> "." Then AmountEntered_i = CDbl(theLabel_i)
        End If
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 0 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_0_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0_i.Click
        theLabel_i &= "0"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Clearing the last number of pay
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClearLast_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLast_i.Click
        ' Clears the whole entry, not just the last digit.
        clearPay_i()

    End Sub

    ''' <summary>
    ''' Adding a 1 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_1_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1_i.Click
        theLabel_i &= "1"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 2 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_2_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2_i.Click
        theLabel_i &= "2"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 3 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_3_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3_i.Click
        theLabel_i &= "3"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 4 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_4_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4_i.Click
        theLabel_i &= "4"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 5 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_5_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5_i.Click
        theLabel_i &= "5"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 6 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_6_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6_i.Click
        theLabel_i &= "6"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 7 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_7_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7_i.Click
        theLabel_i &= "7"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 8 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_8_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8_i.Click
        theLabel_i &= "8"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Adding a 9 to the amount entered
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_9_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9_i.Click
        theLabel_i &= "9"
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()
    End Sub

    ''' <summary>
    ''' Act on a draw of 5 Dollars (i)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn5Dollars_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5Dollars_i.Click
        ' theLabel_i is a string, so + adds numerically rather than appending. A typed "12"
        ' followed by this note gives 17.
        If theLabel_i = "" Then
            theLabel_i = 5
        Else
            theLabel_i = theLabel_i + 5
        End If

        ' Once the rounded change is zero or more, a note press completes the cash sale, and
        ' btnCash_i_Click closes it on that same rounded change.
        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Act on a draw of 10 Dollar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn10Dollars_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn10Dollars_i.Click
        If theLabel_i = "" Then
            theLabel_i = 10
        Else
            theLabel_i = theLabel_i + 10
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Act on a draw of 20 Dollar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn20Dollars_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn20Dollars_i.Click
        If theLabel_i = "" Then
            theLabel_i = 20
        Else
            theLabel_i = theLabel_i + 20
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Act on a draw of 50 Dollar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn50Dollars_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn50Dollars_i.Click
        If theLabel_i = "" Then
            theLabel_i = 50
        Else
            theLabel_i = theLabel_i + 50
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Act on a draw of 2 Dollars
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn2Dollars_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2Dollars_i.Click
        If theLabel_i = "" Then
            theLabel_i = 2
        Else
            theLabel_i = theLabel_i + 2
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Act on a draw of 1 Dollar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn1Dollar_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1Dollar_i.Click
        If theLabel_i = "" Then
            theLabel_i = 1
        Else
            theLabel_i = theLabel_i + 1
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Act on a draw of 50 Cents
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn50Cents_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn50Cents_i.Click
        If theLabel_i = "" Then
            theLabel_i = 0.5
        Else
            theLabel_i = theLabel_i + 0.5
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Act on a draw of 20 Cents
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn20Cents_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn20Cents_i.Click
        If theLabel_i = "" Then
            theLabel_i = 0.2
        Else
            theLabel_i = theLabel_i + 0.2
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Act on a draw of 10 Cents
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn10Cents_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn10Cents_i.Click
        If theLabel_i = "" Then
            theLabel_i = 0.1
        Else
            theLabel_i = theLabel_i + 0.1
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Act on a draw of 5 Cents
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn5Cents_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5Cents_i.Click
        If theLabel_i = "" Then
            theLabel_i = 0.05
        Else
            theLabel_i = theLabel_i + 0.05
        End If

        AmountEntered_i = CDbl(theLabel_i)
        makeDouble_i()

        'Exact Amount has been tendered, we pay
        If CDbl(txtChange.Text) >= 0 Then btnCash_i_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Displays correct amount entered in pay dialog
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub makeDouble_i()
        Dim totalWithDisc As Double 'Holds the total amount after discount
        Dim discount As Double 'Is the total discount for this stage

        ' Discount is fixed at zero, so totalWithDisc always equals orderTotal_i.
        discount = 0
        totalWithDisc = orderTotal_i - discount

        txtAmountEntered_i.Text = AmountEntered_i.ToString("c", New CultureInfo(Constants.defaultCulture, False))

        ' The change is rounded to five cents. While the amount entered is short, the change is
        ' negative and holds the rounded sum still owed. With a total of 12.37 and 20.00 tendered,
        ' 7.63 shows as 7.65.
        txtChange.Text = removeDecimalDigit((AmountEntered_i - totalWithDisc).ToString("c", New CultureInfo(Constants.defaultCulture, False)), (AmountEntered_i - totalWithDisc))
        ' The amount due is read back from the rounded change, so it shows the cash to collect. A
        ' 12.37 order with nothing entered shows 12.35.
        txtTotal_i.Text = (CDbl(txtChange.Text) * -1).ToString("c", New CultureInfo(Constants.defaultCulture, False))
        lblTotal_2_i.Text = orderTotal_i.ToString("c", New CultureInfo(Constants.defaultCulture, False))

        'Change text box background to red and display message if underpaid
        If CDbl(txtChange.Text) < 0 Then
            ' Red marks an underpayment after rounding, so a shortfall that rounds to zero stays
            ' white.
            txtChange.BackColor = Color.FromArgb(255, 128, 128)
        Else
            txtChange.BackColor = Color.White
        End If
    End Sub


    ''' <summary>
    ''' Rounds off the final number
    ''' </summary>
    ''' <param name="theNumberString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function removeDecimalDigit(theNumberString As String, theNumber As Double) As String
        ' Rounds a signed cash amount to the nearest five cents using its last cents digit. Digits
        ' 1 and 2 round down to 0, 3 and 4 round up to 5, 6 and 7 round down to 5, and 8 and 9
        ' round up to the next 0. For example, 7.63 becomes 7.65, 7.67 becomes 7.65 and 7.68
        ' becomes 7.70.
        Dim lastDigit As Integer
        Dim finalNumber As String
        finalNumber = ""

        ' Some cultures format negative currency in parentheses. Stripping them leaves the cents
        ' digit as the last character, which the CInt below relies on.
        theNumberString = theNumberString.Replace("(", "").Replace(")", "")
        lastDigit = CInt(theNumberString.Substring(theNumberString.Length - 1))

        ' Digits 0 and 5 keep this string unchanged, with any parentheses already removed.
        finalNumber = theNumberString

        ' Rounding works on the size of the amount, so the negative branch mirrors this one with
        ' the signs flipped. For example, -12.37 becomes -12.35 and -12.38 becomes -12.40. Zero is
        ' returned as formatted.
        If theNumber > 0 Then
            If lastDigit = 0 Then
                'Nothing Happens
            ElseIf lastDigit = 1 Then
                'Minus by 0.01
                finalNumber = (theNumber - 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 2 Then
                'Minus by 0.02
                finalNumber = (theNumber - 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 3 Then
                'Add 0.02
                finalNumber = (theNumber + 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 4 Then
                'Add 0.01
                finalNumber = (theNumber + 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 5 Then
                'Nothing Happens
            ElseIf lastDigit = 6 Then
                'Minus by 0.01
                finalNumber = (theNumber - 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 7 Then
                'Minus by 0.02
                finalNumber = (theNumber - 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 8 Then
                'Add 0.02
                finalNumber = (theNumber + 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 9 Then
                'Add 0.01
                finalNumber = (theNumber + 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            End If
        ElseIf theNumber < 0 Then
            If lastDigit = 0 Then
                'Nothing Happens
            ElseIf lastDigit = 1 Then
                'Add 0.01
                finalNumber = (theNumber + 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 2 Then
                'Add 0.02
                finalNumber = (theNumber + 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 3 Then
                'Minus by 0.02
                finalNumber = (theNumber - 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 4 Then
                'Minus by 0.01
                finalNumber = (theNumber - 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 5 Then
                'Nothing Happens
            ElseIf lastDigit = 6 Then
                'Add 0.01
                finalNumber = (theNumber + 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 7 Then
                'Add 0.02
                finalNumber = (theNumber + 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 8 Then
                'Minus by 0.02
                finalNumber = (theNumber - 0.02).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            ElseIf lastDigit = 9 Then
                'Minus by 0.01
                finalNumber = (theNumber - 0.01).ToString("c", New CultureInfo(Constants.defaultCulture, False))
            End If
        End If

        Return finalNumber
    End Function


    ''' <summary>
    ''' Clears out text and pay amounts for Pay DalviVia Form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clearPay_i()
        theLabel_i = ""
        AmountEntered_i = 0
        DotEntered_i = 0
        makeDouble_i()
        ' Replaces the rounded due amount that makeDouble_i just wrote with the exact order total.
        txtTotal_i.Text = orderTotal_i.ToString("c", New CultureInfo(Constants.defaultCulture, False))
        lblTotal_2_i.Text = txtTotal_i.Text
        lblAlreadyPaid_i.Text = ""
    End Sub

    ''' <summary>
    ''' When paying by cash for Pay DalviVia screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnCash_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCash_i.Click
        ' Pressing Cash with nothing entered counts as exact tender of the order total.
        ' makeDouble_i is not rerun here, so txtChange keeps its non-positive value and no change
        ' dialog appears.
        If AmountEntered_i = 0 Then AmountEntered_i = orderTotal_i

        ' A short payment leaves the pay panel open. Short is judged on the change rounded to five
        ' cents, so tendering the rounded amount due shown on the panel pays the order.
        If AmountEntered_i >= orderTotal_i Or CDbl(txtChange.Text) >= 0 Then
            doHidePayDalviVia(1)
        End If
    End Sub

    ''' <summary>
    ''' Canceling Pay DalviVia
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancelPayTakeaway_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelPayTakeaway_i.Click
        ' Hide pay dialog
        doHidePayDalviVia(0)
    End Sub

    ''' <summary>
    ''' Print an Online Order
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim theDAO As New DAO.OnlineOrdering.onlineOrderingDAOImpl
        Dim theList As List(Of DTO.Printing.printOrderSmallDTO)
        ' Prints the order for the box last chosen with an invoice button.
        theList = theDAO.printOnlineOrder(boxID)
        doPrint.printReceipt_DTO = theList
        doPrint.printReceipt()
    End Sub

    Public Delegate Sub delDoPoll()
#End Region


End Class
