Imports ObbeVan.Common
Imports ObbeVan.DAO.OnlineOrdering

''' <summary>
''' Polling, copying, printing, the order boxes, paging, reprint and the till report through the main
''' window, against the SQL Server stand-in, then the rules of the DAO that they rest on. Each test
''' has a store of its own.
''' </summary>
Public Class OnlineOrderTests

    Private Shared Function Count(connection As String, table As String, orderColumn As String, orderID As Integer) As Integer
        Return CInt(Sql(connection, "select count(*) from " & table & " where " & orderColumn & " = @p0", orderID))
    End Function

    ''' <summary>
    ''' The extra goes only on the order's item with t_uniqueID 1, taking that item's ID as
    ''' t_orderItemID; an order with no such item gets no row.
    ''' </summary>
    Private Shared Sub AddExtra(orderID As Integer, description As String, type As String, charge As Double)
        Sql(Online, "insert into orderItemTypes (t_uniqueID, t_orderItemID, t_productTypeDesc, t_productType, t_charge) select t_uniqueID, ID, @p1, @p2, @p3 from orderItems where t_orderID = @p0 and t_uniqueID = 1", orderID, description, type, charge)
    End Sub

    <Fact>
    Public Sub APollCopiesNewOrdersToAllThreePlacesOnceAndPrintsEachReceipt()
        ' A delivery with one line of 2 at 11.25: 22.50 of items plus 5.00 delivery gives the
        ' 27.50 total on the receipt.
        Dim orderID = PutOrder(25101, 27.5, delivery:=1, items:={"Pad Thai", 2, 11.25})
        Dim form = StartService(25101)
        ' One poll copies the order into both online integration tables and the three local
        ' tables, and flags the source order processed in the store.
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", orderID))
        Assert.Equal(1, Count(Online, "onlineOrderItemsElrodexIntegration", "onlineOrderID", orderID))
        Assert.Equal(1, CInt(Sql(Online, "select t_isProcessedInStore from orders where t_orderID = @p0", orderID)))
        Assert.Equal(1, Count(Local, "onlineOrders", "onlineOrderID", orderID))
        Assert.Equal(1, Count(Local, "onlineOrderItems", "onlineOrderID", orderID))
        Assert.Equal(1, Count(Local, "kitchenDisplay", "orderID", orderID))
        ' Printed returns what reached a printer since the last call, so the empty result after
        ' the second poll shows nothing printed again.
        Dim receipt = Printed("default")
        Assert.Contains("Inv #" & orderID, receipt)
        Assert.Contains("TOTAL (inc GST): $27.50", receipt)
        Assert.Contains("8- Printing invoice: " & orderID, Logs())

        ' The order is already flagged processed, so a second poll neither copies nor prints it.
        form.doPoll()
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", orderID))
        Assert.Equal("", Printed("default"))
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub KitchenBoxesShowAnEntryPerOrderAndPrinterAndPrintEachDocketOnce()
        Dim orderID = PutOrder(25102, 30, note:="No nuts", items:={"Pad Thai", 2, 11.25, "Spring Rolls", 1, 7.5})
        ' The extra goes on Pad Thai, the first item, and shows indented under it in the docket
        ' text.
        AddExtra(orderID, "Spice", "Extra hot", 0)
        Dim form = StartService(25102)
        ' Boxes 1 and 2 hold the same order, one per printer entry, as the printer labels LOCAL
        ' and FOH below show; box 3 stays empty.
        Assert.Equal("Online ID #:" & orderID, form.lbl_inv_1_OnlineLogs.Text)
        Assert.Equal("Online ID #:" & orderID, form.lbl_inv_2_OnlineLogs.Text)
        Assert.Equal("", form.lbl_inv_3_OnlineLogs.Text)
        Assert.StartsWith("PICK UP ASAP" & vbCrLf & "=====================" & vbCrLf & "2* Pad Thai" & vbCrLf & "      Spice: Extra hot", form.lbl_1_OnlineLogs.Text)
        Assert.Contains("1* Spring Rolls", form.lbl_1_OnlineLogs.Text)
        Assert.EndsWith("Order ID#: " & orderID & " (Cust" & orderID & ")", form.lbl_1_OnlineLogs.Text)
        Assert.Equal("LOCAL", form.lbl_printer_1_OnlineLogs.Text)
        Assert.Equal("FOH", form.lbl_printer_2_OnlineLogs.Text)
        Assert.Equal("Cust" & orderID, form.lbl_sent_by_1_OnlineLogs.Text)
        Assert.Contains("2* Pad Thai", form.lblLogs.Text)
        Dim foh = Printed("FOH")
        Dim bar = Printed("BAR")
        Assert.Contains("Order ID#: " & orderID, foh)
        Assert.Contains("Order ID#: " & orderID, bar)
        ' On the first print ServerByProperty carries the order ID; a reprint puts the reprinting
        ' user there, as the reprint test shows.
        Assert.Contains("ServerByProperty: " & orderID, foh)
        ' Both copies of the order are flagged processed once their dockets print.
        Assert.Equal(1, CInt(Sql(Online, "select t_isProcessedInStore from onlineOrdersElrodexIntegration where onlineOrderID = @p0", orderID)))
        Assert.Equal(1, CInt(Sql(Local, "select t_isProcessedInStore from onlineOrders where onlineOrderID = @p0", orderID)))

        ' Going back to the first page only redraws the boxes and prints nothing again.
        form.btnFirst_OnlineLogs.PerformClick()
        Assert.Equal("Online ID #:" & orderID, form.lbl_inv_1_OnlineLogs.Text)
        Assert.Equal("", Printed("FOH"))
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub ADocketThatFailsToPrintIsLeftUnprintedAndPrintedOnTheNextRefresh()
        ' Store 25039's items go to printer 0, FOH, alone.
        Dim form = StartService(25039)
        ' The order is placed after starting, so only the polls below can see it.
        Dim orderID = PutOrder(25039, 10)
        ' A folder in the way of the FOH printer's file: its print fails.
        Dim foh = Path.Combine(Folder, "printers", "FOH.txt")
        Directory.CreateDirectory(foh)
        form.doPoll()
        ' The failed print leaves the integration copy at 0, which is what lets the next poll try
        ' it again.
        Assert.Equal(0, CInt(Sql(Online, "select t_isProcessedInStore from onlineOrdersElrodexIntegration where onlineOrderID = @p0", orderID)))

        Directory.Delete(foh)
        ' With the folder gone, the next poll prints the same docket and flags the order
        ' processed.
        form.doPoll()
        Assert.Contains("Order ID#: " & orderID, Printed("FOH"))
        Assert.Equal(1, CInt(Sql(Online, "select t_isProcessedInStore from onlineOrdersElrodexIntegration where onlineOrderID = @p0", orderID)))
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub PagingMovesByFourOnlyWhileBoxFourIsFilledAndNeverBelowTheStart()
        Dim first = PutOrder(25103, 10)
        PutOrder(25103, 11)
        Dim last = PutOrder(25103, 12)
        Dim form = StartService(25103)
        ' The newest order comes first, so box 1 shows the last one, and with all four boxes
        ' filled reprint 4 is enabled.
        Assert.Equal("Online ID #:" & last, form.lbl_inv_1_OnlineLogs.Text)
        Assert.True(form.btnReprint_4_OnlineLogs.Enabled)

        ' Next moves by four entries; on the second page box 3 is empty and reprint 4 is disabled,
        ' so a further Next stays where it is.
        form.btnNext_OnlineLogs.PerformClick()
        Assert.Equal("Online ID #:" & first, form.lbl_inv_1_OnlineLogs.Text)
        Assert.Equal("", form.lbl_inv_3_OnlineLogs.Text)
        Assert.False(form.btnReprint_4_OnlineLogs.Enabled)
        form.btnNext_OnlineLogs.PerformClick()
        Assert.Equal("Online ID #:" & first, form.lbl_inv_1_OnlineLogs.Text)

        ' Previous returns to the start, and pressing it again there stays at the start.
        form.btnPrevious_OnlineLogs.PerformClick()
        Assert.Equal("Online ID #:" & last, form.lbl_inv_1_OnlineLogs.Text)
        form.btnPrevious_OnlineLogs.PerformClick()
        Assert.Equal("Online ID #:" & last, form.lbl_inv_1_OnlineLogs.Text)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub ReprintAsksFirstAndOnOkaySendsTheBoxWithItsNotesToItsPrinter()
        Dim orderID = PutOrder(25104, 10, note:="Ring the bell")
        Dim form = StartService(25104)
        ' The first print to FOH is taken off here, so only the reprint is seen below.
        Printed("FOH")
        Dim question As String = Nothing
        ' AnswerDialog takes the next frmError before the click that opens it; here it records the
        ' question and cancels, so nothing is sent.
        AnswerDialog(Of frmError)(Sub(dialog)
                                      question = dialog.lblError.Text
                                      dialog.btnCancel.PerformClick()
                                  End Sub)
        form.btnReprint_1_OnlineLogs.PerformClick()
        ' The question names the box's label, LOCAL, while the docket itself lands in the FOH
        ' printer's output.
        Assert.Equal("You are about to resend this order to the LOCAL Printer." & vbCrLf & "Are you sure?", question)
        Assert.Equal("", Printed("FOH"))

        AnswerDialog(Of frmError)(Sub(dialog) dialog.btnOkay.PerformClick())
        form.btnReprint_1_OnlineLogs.PerformClick()
        Dim docket = Printed("FOH")
        ' A reprint puts the user in ServerByProperty and the order notes in T_dateProperty, and
        ' the panel is enabled again afterwards.
        Assert.Contains("ServerByProperty: Reprinted by: Administrator", docket)
        Assert.Contains("Order ID#: " & orderID, docket)
        Assert.Contains("T_dateProperty: Notes: Ring the bell", docket)
        Assert.True(form.inner_OnlineLogs.Enabled)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub TillReportAddsUpTodaysOrdersByTender()
        ' Tenders: no card 10.00 goes to box 1, VISA 12.50 and LOYA 5.25 both go to box 3 (17.75),
        ' and box 5 is the total, 27.75.
        PutOrder(25105, 10, card:=Nothing)
        PutOrder(25105, 12.5, card:="VISA")
        PutOrder(25105, 5.25, card:="LOYA")
        Dim form = StartService(25105)
        Assert.Equal("$10.00", form.lblPay1.Text)
        Assert.Equal("$0.00", form.lblPay2.Text)
        Assert.Equal("$17.75", form.lblPay3.Text)
        Assert.Equal("$0.00", form.lblPay4.Text)
        Assert.Equal("$27.75", form.lblPay5.Text)
        CloseMain(form)
    End Sub

    ''' <summary>
    ''' Sets the shared settings that the DAO reads, as Start Service does.
    ''' </summary>
    Private Shared Function DaoFor(store As Integer) As onlineOrderingDAOImpl
        WriteSettings(store.ToString)
        Dim form = OpenMain()
        form.setPOSSettings()
        ' The flag becomes 1 only when the lookup returns a store number above zero, else 0.
        Constants.isSQLInstalled = If(form.checkIfDalviViaEnabled() > 0, 1, 0)
        CloseMain(form)
        ClearPrinters()
        Return New onlineOrderingDAOImpl
    End Function

    <Fact>
    Public Sub TheTillReportCountsOnlyTodayByTenderType()
        Dim dao = DaoFor(25201)
        ' Each tuple is tender, total and day offset; the row dated one day back is left out, so
        ' the four sums come to 44.50 of the 54.50 inserted, with two 10.00 tenders sharing the
        ' 20.00 slot.
        Dim rows = {Tuple.Create("Cash", 10.0, 0), Tuple.Create("PayPal", 4.5, 0), Tuple.Create("Account", 10.0, 0), Tuple.Create("Credit Card", 10.0, 0), Tuple.Create("Loyalty", 10.0, 0), Tuple.Create("Cash", 10.0, -1)}
        For Each row In rows
            Sql(Online, "insert into onlineOrdersElrodexIntegration (storeID, onlineOrderID, customerID, t_pickupOrDelivery, t_eta, t_firstname, t_lastname, t_email, t_mobile, t_company, t_line1, t_line2, t_suburb, t_notes, t_paid, t_subTotal, t_delivery, t_total, t_delivery_year, t_delivery_month, t_delivery_day, t_delivery_hour, t_delivery_minute, t_isProcessedInStore, onlineDate, localDate, t_isProcessed, t_localCustomerID, t_discount, t_preorder) values (25201, @p0, 1, 0, '', '', '', '', '', '', '', '', '', '', @p1, 0, 0, @p2, 2026, 1, 1, 1, 1, 1, @p3, @p3, 0, 0, 0, '')",
                NewOrderID(), row.Item1, row.Item2, Date.UtcNow.AddDays(row.Item3))
        Next
        Assert.Equal({10.0, 4.5, 20.0, 10.0}, dao.getTillReport().ToArray())
    End Sub

    ''' <summary>
    ''' Each row gives a store, its printer0 to printer2 flags as max over the order's items, and
    ''' the printer IDs of its kitchen entries; in the 25014 row printer 0 is flagged but only
    ''' printer 1 gets an entry.
    ''' </summary>
    <Theory>
    <InlineData(25009, "1,1,1", "0,1,2")>
    <InlineData(25427, "1,0,0", "0")>
    <InlineData(25014, "1,1,0", "1")>
    Public Sub PrinterFlagsAreSetByStoreAndEachFlaggedPrinterGetsOneKitchenEntry(store As Integer, flags As String, printers As String)
        Dim dao = DaoFor(store)
        Dim orderID = PutOrder(store, 20, items:={"Pad Thai", 1, 10.0, "Laksa", 1, 10.0})
        dao.downloadNewOrders()
        Assert.Equal(flags, CStr(Sql(Online, "select max(t_printer0) || ',' || max(t_printer1) || ',' || max(t_printer2) from onlineOrderItemsElrodexIntegration where onlineOrderID = @p0", orderID)))
        Dim entries = dao.getOnlineOrdersKitchenLogs().Where(Function(entry) entry(0).onlineOrderIDProperty = orderID).ToList()
        Assert.Equal(printers, String.Join(",", entries.Select(Function(entry) entry(0).t_printerIDProperty)))
        ' Each entry holds both items, so one docket per printer lists the whole order.
        Assert.All(entries, Sub(entry) Assert.Equal(2, entry.Count))
    End Sub

    <Fact>
    Public Sub AnOrderAlreadyInTheIntegrationTablesStopsTheBatchWithAMessage()
        Dim dao = DaoFor(25202)
        Dim orderID = PutOrder(25202, 15)
        dao.downloadNewOrders()
        ' Resetting the source flag makes the same order look new again while its integration copy
        ' is still present.
        Sql(Online, "update orders set t_isProcessedInStore = 0 where t_orderID = @p0", orderID)
        Dim second = PutOrder(25202, 9)
        Dim message = AnswerMessageBox()
        dao.downloadNewOrders()
        Assert.StartsWith("There was an error while downloading your online order (2)!", message())
        Assert.Contains("came through twice", message())
        ' The duplicate stops the batch: the second order is not copied in this poll.
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", orderID))
        Assert.Equal(0, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", second))
        ' The copied order is now set processed online, so the next poll takes the other.
        Assert.Equal(1, CInt(Sql(Online, "select t_isProcessedInStore from orders where t_orderID = @p0", orderID)))
        ' With the first order flagged again, the next poll copies only the second one.
        dao.downloadNewOrders()
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", orderID))
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", second))
    End Sub

    <Fact>
    Public Sub ABatchWithARowThatCannotBeReadIsLoggedAndLeftWholeForTheNextPoll()
        Dim dao = DaoFor(25205)
        Dim first = PutOrder(25205, 15)
        Dim unpaid = PutOrder(25205, 9)
        Sql(Online, "delete from orderPayment where t_orderID = @p0", unpaid)
        ' Only log text written after this point is checked.
        Dim before = Logs().Length
        dao.downloadNewOrders()
        Assert.Contains("10- Error: ", Logs().Substring(before))
        ' One unreadable row leaves the whole batch alone, so even the readable first order is
        ' neither copied nor flagged.
        Assert.Equal(0, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", first))
        Assert.Equal(0, CInt(Sql(Online, "select t_isProcessedInStore from orders where t_orderID = @p0", first)))

        ' Putting the payment row back lets the next poll copy both orders.
        Sql(Online, "insert into orderPayment (t_orderID, t_card) values (@p0, 'VISA')", unpaid)
        dao.downloadNewOrders()
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", first))
        Assert.Equal(1, Count(Online, "onlineOrdersElrodexIntegration", "onlineOrderID", unpaid))
    End Sub

    <Fact>
    Public Sub ADeliveryDueFromNoonIsMarkedPm()
        Dim dao = DaoFor(25204)
        ' Placed 11:40 in the shop (UTC+10), so due 35 minutes later at 12:15.
        Dim orderID = PutOrder(25204, 10, delivery:=1, placedUtc:=Date.UtcNow.Date.AddHours(1).AddMinutes(40))
        dao.downloadNewOrders()
        ' From noon on, the hour stays 12 and takes PM: 11:40 plus 35 minutes shows as 12:15 PM.
        Assert.EndsWith(" at 12:15 PM", CStr(Sql(Online, "select t_eta from onlineOrdersElrodexIntegration where onlineOrderID = @p0", orderID)))
    End Sub

    <Fact>
    Public Sub TheReceiptWrapsLongLinesRoundsPricesAndShowsDeliveryDiscountAndGst()
        Dim dao = DaoFor(25203)
        Dim orderID = PutOrder(25203, 33, delivery:=1, discount:=2,
                               items:={"Grilled barramundi with lemon myrtle and garden salad", 2, 11.27, "Rice", 1, 3.0})
        ' Downloading first puts the order into the integration tables that printOnlineOrder reads
        ' from.
        dao.downloadNewOrders()
        Dim receipt = dao.printOnlineOrder(orderID).Single()
        ' Names are title-cased and a long name wraps with the rest indented by five spaces; VB
        ' strings have no escapes, so the expected text holds backslash-r-backslash-n literally.
        Assert.Equal("2x Grilled Barramundi With\r\n     Lemon Myrtle And Garden Salad\r\n1x Rice\r\n", receipt.TheLineProperty)
        ' 2 x 11.27 is 22.54, rounded down to 5 cents.
        Assert.Equal("$22.50\r\n \r\n$3.00\r\n", receipt.TheLinePriceProperty)
        ' GST is the tax inside the total: 33.00 / 11 = 3.00, shown after the 5.00 delivery and
        ' the 2.00 discount.
        Assert.Equal("Delivery: $5.00. Discount: $2.00. GST: $3.00", receipt.T_gstProperty)
        Assert.Equal("TOTAL (inc GST): $33.00", receipt.T_totalProperty)
        Assert.StartsWith("Cust" & orderID & " 0411444555 (ID:" & orderID & "), Inv #" & orderID, receipt.ServerByProperty)
        Assert.Equal("Obbe Van Takeaway", receipt.T_businessNameProperty)
    End Sub
End Class
