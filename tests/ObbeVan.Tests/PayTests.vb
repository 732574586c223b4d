''' <summary>
''' Paying an order in cash on the pay panel, and its receipt; then the 5-cent
''' rounding that the change rests on.
''' </summary>
Public Class PayTests

    <Fact>
    Public Sub CashKeypadShowsRoundedChangeAndANoteThatCoversTheTotalClosesTheSale()
        ' The order goes into the online catalog for store 25106. StartService waits for the first
        ' poll and then stops the polling thread, so from here only the test's clicks change the
        ' window.
        Dim orderID = PutOrder(25106, 12.37)
        Dim form = StartService(25106)
        form.btnInvoice1.PerformClick()
        ' The pay panel is open at (200, 6) and parked at (5000, 5000) when closed, so its
        ' Location tells whether it is showing.
        Assert.Equal(New Point(200, 6), form.inner_PayDalviVia.Location)
        Assert.Equal("$12.37", form.lblTotal_2_i.Text)
        ' The label keeps the exact total, while the due box rounds it to 5 cents: $12.37 becomes
        ' $12.35.
        Assert.Equal("$12.35", form.txtTotal_i.Text)

        form.btn_1_i.PerformClick()
        form.btn_0_i.PerformClick()
        form.btn_Dot_i.PerformClick()
        form.btn_5_i.PerformClick()
        ' Keys 1, 0, point and 5 build 10.5, shown as $10.50. The due box drops to the rest:
        ' $12.35 − $10.50 = $1.85. The change box stays red while the total is not covered.
        Assert.Equal("$10.50", form.txtAmountEntered_i.Text)
        Assert.Equal("$1.85", form.txtTotal_i.Text)
        Assert.Equal(Color.FromArgb(255, 128, 128), form.txtChange.BackColor)

        form.btnClearLast_i.PerformClick()
        Assert.Equal("$0.00", form.txtAmountEntered_i.Text)
        ' Clearing the entry brings back the unrounded $12.37, not the $12.35 shown when the panel
        ' first opened.
        Assert.Equal("$12.37", form.txtTotal_i.Text)

        ' A point pressed first, then a note.
        form.btn_Dot_i.PerformClick()
        form.btn5Dollars_i.PerformClick()
        ' The entry reads exactly the note's $5.00, so the point pressed before it adds nothing.
        Assert.Equal("$5.00", form.txtAmountEntered_i.Text)
        form.btnClearLast_i.PerformClick()

        ' More than the total entered, then Cancel: no sale, so no change is due.
        Dim changeDue As String = Nothing
        ' This is set up before the clicks. A timer on this thread records the change dialog's
        ' text and presses OK once the dialog shows modally. changeDue stays Nothing if no dialog
        ' opens.
        AnswerDialog(Of frmChangeDue)(Sub(dialog)
                                          changeDue = dialog.lblInformation.Text
                                          dialog.btnOkay.PerformClick()
                                      End Sub)
        form.btn_2_i.PerformClick()
        form.btn_0_i.PerformClick()
        ' The $20 entered covers the total, yet Cancel closes the panel with no sale, so no change
        ' dialog opens.
        form.btnCancelPayTakeaway_i.PerformClick()
        Assert.Null(changeDue)
        Assert.Equal(New Point(5000, 5000), form.inner_PayDalviVia.Location)

        form.btnInvoice1.PerformClick()
        form.btn10Dollars_i.PerformClick()
        ' This note has no PerformClick, so ClickOn raises its Click as the mouse would. $10 + $2
        ' = $12 is still short of $12.35, so the panel stays open.
        ClickOn(form.btn2Dollars_i)
        Assert.Equal(New Point(200, 6), form.inner_PayDalviVia.Location)
        ClickOn(form.btn50Cents_i)
        ' The 50-cent coin makes $12.50, and the change is $12.50 − $12.35 = $0.15. The change box
        ' turns white, and the online log panel takes the pay panel's place.
        Assert.Equal("Change Due: $0.15", changeDue)
        Assert.Equal(Color.White, form.txtChange.BackColor)
        Assert.Equal(New Point(5000, 5000), form.inner_PayDalviVia.Location)
        Assert.Equal(New Point(200, 6), form.inner_OnlineLogs.Location)

        form.btnInvoice1.PerformClick()
        ' Cash with nothing entered still closes the panel.
        form.btnCash_i.PerformClick()
        Assert.Equal(New Point(5000, 5000), form.inner_PayDalviVia.Location)

        ' Exactly the rounded amount due, $12.35, pays the $12.37 order.
        form.btnInvoice1.PerformClick()
        For Each key In {form.btn_1_i, form.btn_2_i, form.btn_Dot_i, form.btn_3_i, form.btn_5_i}
            key.PerformClick()
        Next
        form.btnCash_i.PerformClick()
        Assert.Equal(New Point(5000, 5000), form.inner_PayDalviVia.Location)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub PrintOnThePayPanelPrintsTheOrdersReceipt()
        ' The order has one item line of 2 Laksa at $9.20 each, $18.40 in all. Its customer is
        ' Cust plus the order ID, with mobile 0411 444 555.
        Dim orderID = PutOrder(25107, 18.4, items:={"Laksa", 2, 9.2})
        Dim form = StartService(25107)
        form.btnInvoice1.PerformClick()
        form.btnPrint.PerformClick()
        ' Printed reads and then deletes the default printer's output, so a later check starts
        ' empty.
        Dim receipt = Printed("default")
        ' The server line joins the customer name, the mobile with its spaces removed, the
        ' customer ID and the invoice number. PutOrder uses the order ID for all three.
        Assert.Contains("ServerByProperty: Cust" & orderID & " 0411444555 (ID:" & orderID & "), Inv #" & orderID, receipt)
        Assert.Contains("T_businessNameProperty: Obbe Van Takeaway", receipt)
        Assert.Contains("2x Laksa", receipt)
        Assert.Contains("$18.40", receipt)
        Assert.Contains("T_totalProperty: TOTAL (inc GST): $18.40", receipt)
        Assert.Contains("T_dateProperty: Date: ", receipt)
        CloseMain(form)
    End Sub

    <Theory>
    <InlineData(7.61, "$7.60")>
    <InlineData(7.63, "$7.65")>
    <InlineData(7.67, "$7.65")>
    <InlineData(7.69, "$7.70")>
    <InlineData(-12.32, "-$12.30")>
    <InlineData(-12.34, "-$12.35")>
    <InlineData(-12.36, "-$12.35")>
    <InlineData(-12.38, "-$12.40")>
    <InlineData(0.0, "$0.00")>
    Public Sub ChangeIsRoundedToFiveCentsOnEitherSide(amount As Double, rounded As String)
        ' The program's culture is set to en-AU to match the currency text built below.
        Common.Constants.defaultCulture = "en-AU"
        Dim form As New frmMain
        ' Passing False ignores user overrides of the culture, so 7.61 gives $7.61 on every
        ' machine.
        Dim shown = amount.ToString("c", New Globalization.CultureInfo("en-AU", False))
        ' The method gets both the shown text and the number. Cents ending 1–2 round down to 0,
        ' 3–4 up to 5, 6–7 down to 5 and 8–9 up to 10, mirrored for negatives. So 7.63 gives
        ' $7.65, -12.38 gives -$12.40, and zero stays $0.00.
        Assert.Equal(rounded, form.removeDecimalDigit(shown, amount))
        form.Dispose()
    End Sub
End Class
