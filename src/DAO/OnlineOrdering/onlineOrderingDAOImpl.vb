Imports System.Data.SqlClient

Namespace DAO.OnlineOrdering
    ''' <summary>
    ''' Copies new online orders for this store into the integration tables, and optionally into a
    ''' local copy and the kitchen display. It also reads those orders back for receipts, kitchen
    ''' tickets and till totals. Each method opens one of the connection fields below and closes it
    ''' in its Finally block. Two methods must therefore not use the same field at the same time.
    ''' downloadNewOrders creates a second instance before writing, so its inserts, updates and
    ''' prints run on their own connection objects.
    ''' </summary>
    Public Class onlineOrderingDAOImpl
        Implements onlineOrderingDAO

        ''' <summary>
        ''' Shared by processSQL, checkIfOrderIDinDatabase, getOrder, getOrderItems,
        ''' getOnlineOrdersKitchenLogs, setOrderAsPrinted, getTillReport and getOnlineOrderTotal.
        ''' All of these work on the onlineOrdersElrodexIntegration and
        ''' onlineOrderItemsElrodexIntegration tables.
        ''' </summary>
        Dim onlineDatabaseIntegration As SqlConnection = New SqlConnection("Data Source=onlinedb.example,43279;Initial Catalog=DalviVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD")
        ''' <summary>
        ''' Used by the main order query in downloadNewOrders and by updateOnline. Both read or
        ''' write the online orders table.
        ''' </summary>
        Dim onlineDatabase As SqlConnection = New SqlConnection("Data Source=onlinedb.example,43279;Initial Catalog=DalviVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD")

        ''' <summary>
        ''' Kept apart from onlineDatabase so that getOrdersItemTypesForStore can run while
        ''' downloadNewOrders still has its reader open on onlineDatabase. doStoreStatus uses it as
        ''' well.
        ''' </summary>
        Dim onlineDatabase1 As SqlConnection = New SqlConnection("Data Source=onlinedb.example,43279;Initial Catalog=DalviVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD")

        ''' <summary>
        ''' Local database connection, used by processSQLLocal and setOrderAsPrintedLocal.
        ''' </summary>
        Dim DBConnectionLocal As New SqlConnection(Common.Constants.dbConnectionString)
        Dim DBConnection1Local As New SqlConnection(Common.Constants.dbConnectionString)

#Region "Main Online Ordering Function"
        ''' <summary>
        ''' Main function to download new orders from the online store.
        ''' </summary>
        Function downloadNewOrders() As Integer Implements onlineOrderingDAO.downloadNewOrders
            ' Set to 1 only once a batch reaches the insert stage. It decides only whether the
            ' beep plays at the end. The method itself returns 1 on every path, including errors,
            ' which are logged instead.
            Dim count As Integer = 0
            Common.doPrint.addLogs("1.1- DalviVia ID: " & Common.Constants.DalviVia)
            Try
                ' Set to 1 when an order ID shows up twice in the list built from the query. That
                ' blocks the whole batch.
                Dim doStopNowDuplicates As Integer
                ' The order ID of the previous row read. It starts at 0, so the first row always
                ' opens a new order.
                Dim lastID As Integer
                ' The order ID most recently added to the insert statements. If the same ID comes
                ' round again in a row, doStop is set and nothing is written.
                Dim lastID1 As Integer
                Dim sql = ""
                ' One row per order item. X holds this store's unprocessed orders with the time
                ' parts computed below. Y holds the items, A the order note and B the customer. C
                ' is the customer's latest address, and D is the payment card, defaulting to
                ' 'ACCT'. Orders with no items drop out through the ID filter at the end.
                sql += " Select isnull(Y.t_uniqueID,0) as t_uniqueID, isnull(Y.ID,0) as ID, X.*, Y.*, A.t_orderID, A.t_note, B.t_name, B.t_mobile, B.t_email, ISNULL(C.t_deliveryApp, '') as t_deliveryApp, ISNULL(C.t_deliveryStreet, '') as t_deliveryStreet, ISNULL(C.t_deliverySuburb, '') as t_deliverySuburb, ISNULL(C.t_deliveryPostcode, '') as t_deliveryPostcode, ISNULL(C.t_deliveryState, '') as t_deliveryState, D.t_card from"
                sql += vbNewLine & " (Select t_orderID, t_customerID as customerID, t_delivery as t_pickupOrDelivery, 1 as t_confirmed,"
                sql += vbNewLine & " (t_total+t_discount) as t_subTotal, t_deliveryFee as t_delivery, t_total as t_total,"
                ' The delivery time is the stored t_date shifted by 10 hours and then by 35
                ' minutes, and split into parts. For example, a t_date at 02:30 gives a delivery
                ' hour of 13 and a minute of 5.
                sql += vbNewLine & " DATEPART(YEAR, DATEADD(MINUTE, 35, DATEADD(HOUR, 10, t_date))) as t_delivery_year, DATEPART(MONTH, DATEADD(MINUTE, 35, DATEADD(HOUR, 10, t_date))) as t_delivery_month, DAY(DATEADD(MINUTE, 35, DATEADD(HOUR, 10, t_date))) AS t_delivery_day, DATEPART(HOUR, DATEADD(MINUTE, 35, DATEADD(HOUR, 10, t_date))) as t_delivery_hour, DATEPART(MINUTE, DATEADD(MINUTE, 35, DATEADD(HOUR, 10, t_date))) as t_delivery_minute,"
                ' The order time uses the same 10-hour shift without the extra minutes. For a
                ' t_date at 02:30 this gives order hour 12 and minute 30.
                sql += vbNewLine & " DATEPART(YEAR, DATEADD(HOUR, 10, t_date)) as t_order_year, DATEPART(MONTH, DATEADD(HOUR, 10, t_date)) as t_order_month, DAY(DATEADD(HOUR, 10, t_date)) AS t_order_day, DATEPART(HOUR, DATEADD(HOUR, 10, t_date)) as t_order_hour, DATEPART(MINUTE, DATEADD(HOUR, 10, t_date)) as t_order_minute, t_discount, t_preorder"
                sql += vbNewLine & " from orders where t_storeID = " & Common.Constants.DalviVia & " and t_isProcessedInStore = 0) X"
                sql += vbNewLine & " left join"
                sql += vbNewLine & " (Select t_uniqueID, ID, t_orderID as orderID1, t_qty, t_productID as t_productID1, t_product, t_priceInc,t_note as itemNotes from orderItems) Y"
                sql += vbNewLine & " on X.t_orderID = Y.orderID1 left join"
                sql += vbNewLine & " (select t_customerID, t_orderID, t_note from orders) A "
                sql += vbNewLine & " on X.t_orderID = A.t_orderID left join"
                sql += vbNewLine & " (select t_userID, t_name, t_mobile, t_email from users) B"
                sql += vbNewLine & " on A.t_customerID = B.t_userID left join "
                ' ZYY2 keeps the highest userAddress ID per user. Joining back on it leaves
                ' exactly one address row per user, so a customer with several addresses doesn't
                ' multiply the order rows.
                sql += vbNewLine & " (Select ZYY1.* from (Select ID as xID, t_userID, t_deliveryApp, t_deliveryStreet, t_deliverySuburb, t_deliveryPostcode, t_deliveryState from userAddress) ZYY1 right join (select max(ID) as topID from userAddress group by t_userID) ZYY2 on ZYY1.xID = ZYY2.topID) C"
                sql += vbNewLine & " on A.t_customerID = C.t_userID left join"
                ' A payment row with a null card reads as 'ACCT', which the loop below turns into
                ' "Cash". An order with no payment row at all gets a null card instead.
                sql += vbNewLine & " (select t_orderID, isnull(t_card,'ACCT') as t_card from orderPayment) D on A.t_orderID = D.t_orderID"
                ' Sorting by order ID keeps all rows of one order together. The loop relies on
                ' this to spot where a new order starts.
                sql += vbNewLine & " where ID is not null order by X.t_orderID ASC, t_productID1 asc"
                Dim command As SqlCommand = New SqlCommand(sql, onlineDatabase)
                Dim reader As SqlDataReader
                Dim dateDelivery As String = String.Empty

                Dim onlineOrders As New List(Of DTO.OnlineOrdering.onlineOrderDTO)
                Dim onlineOrderItemsA As New List(Of DTO.OnlineOrdering.onlineOrderItems)
                Dim dtOrderItemTypes As New List(Of DTO.productTypes)

                Try
                    command.Connection.Open()
                    reader = command.ExecuteReader()
                    While reader.Read()
                        Common.doPrint.addLogs("2- Loop count..")

                        ' A change of order ID marks the first row of a new order. The header DTO
                        ' and that order's item types are built only at that point, once per
                        ' order.
                        If lastID <> reader("orderID1") Then
                            ' If the item-type query fails, that method swallows the error and
                            ' returns what it had read. The items of this order then come out with
                            ' no extras text and an extras price of 0.
                            dtOrderItemTypes = getOrdersItemTypesForStore(reader("t_orderID"))
                            Dim online As New DTO.OnlineOrdering.onlineOrderDTO
                            ' The parts are not zero-padded. Month 3, day 5, hour 9 and minute 7
                            ' give the year followed by "-3-5 9:7:00.000". This string is stored
                            ' as onlineDate.
                            dateDelivery = "" & reader("t_order_year") & "-" & reader("t_order_month") & "-" & reader("t_order_day") & " " & reader("t_order_hour") & ":" & reader("t_order_minute") & ":00.000"
                            online.customerIDProperty = reader("customerID")
                            online.onlineDateProperty = dateDelivery
                            online.onlineOrderIDProperty = reader("t_orderID")
                            ' Both the company and the first name come from the same user name
                            ' column. The last name is later written as an empty string.
                            online.t_companyProperty = reader("t_name")

                            online.t_delivery_dayProperty = reader("t_delivery_day")
                            online.t_delivery_hourProperty = reader("t_delivery_hour")
                            online.t_delivery_minuteProperty = reader("t_delivery_minute")
                            online.t_delivery_monthProperty = reader("t_delivery_month")
                            online.t_delivery_yearProperty = reader("t_delivery_year")
                            online.t_deliveryProperty = reader("t_delivery")
                            online.t_emailProperty = reader("t_email")
                            online.t_firstnameProperty = reader("t_name")
                            online.t_isProcessedInStoreProperty = 0
                            online.t_line1Property = reader("t_deliveryApp") & " " & reader("t_deliveryStreet") & " "
                            online.t_line2Property = reader("t_deliveryPostcode") & " " & reader("t_deliveryState")
                            online.t_mobileProperty = reader("t_mobile")
                            online.t_notesProperty = reader("t_note")
                            online.t_pickupOrDeliveryProperty = reader("t_pickupOrDelivery")
                            online.t_subTotalProperty = reader("t_subTotal")
                            online.t_suburbProperty = reader("t_deliverySuburb")
                            online.t_totalProperty = reader("t_total")
                            online.t_discountProperty = reader("t_discount")
                            online.t_preorderProperty = reader("t_preorder")
                            '3- eta time:
                            Dim theType As String = "AM"
                            ' The hour stays on the 24-hour clock, and only the suffix changes at
                            ' 12. Hour 13, minute 5 therefore shows as "13:05 PM".
                            If online.t_delivery_hourProperty >= 12 Then theType = "PM"
                            Dim myMonth As String = online.t_delivery_monthProperty
                            Dim myDay As String = online.t_delivery_dayProperty
                            ' Pads to two digits, so month 3 becomes "03". Values that are already
                            ' two digits are left alone.
                            If myMonth.Length = 1 Then myMonth = "0" & myMonth
                            If myDay.Length = 1 Then myDay = "0" & myDay


                            Dim myHour As String = online.t_delivery_hourProperty
                            Dim myMinute As String = online.t_delivery_minuteProperty
                            If myHour.Length = 1 Then myHour = "0" & myHour
                            If myMinute.Length = 1 Then myMinute = "0" & myMinute

                            ' Gives "dd-MM-yyyy at HH:mm AM/PM". Day 5, month 3, hour 9 and minute
                            ' 7 give "05-03-" plus the year plus " at 09:07 AM". getOrder and
                            ' getOnlineOrdersKitchenLogs later take the seven characters after "at
                            ' " from this string.
                            online.t_etaProperty = myDay & "-" & myMonth & "-" & online.t_delivery_yearProperty & " at " & myHour & ":" & myMinute & " " & theType

                            ' 'ACCT' becomes "Cash", 'LOYA' becomes "Loyalty", and any other card
                            ' becomes "Credit Card". getTillReport groups on these same texts, so
                            ' "Loyalty" and "Credit Card" both fall into its credit total.
                            If reader("t_card") = "ACCT" Then
                                online.t_paidProperty = "Cash"
                            ElseIf reader("t_card") = "LOYA" Then
                                online.t_paidProperty = "Loyalty"
                            Else
                                online.t_paidProperty = "Credit Card"
                            End If

                            onlineOrders.Add(online)
                        End If

                        ' Every row becomes one item, including the first row of each order. The
                        ' header check above only adds the order once.
                        Dim onlineitemA As New DTO.OnlineOrdering.onlineOrderItems
                        onlineitemA.onlineOrderIDProperty = reader("t_orderID")
                        onlineitemA.t_productIDProperty = reader("t_productID1")
                        onlineitemA.t_productPriceProperty = reader("t_priceInc")
                        ' Turns the HTML apostrophe entity back into a plain quote and strips bold
                        ' tags, so the stored product name is plain text.
                        onlineitemA.t_productProperty = reader("t_product").ToString.Replace("&#39;", "'").Replace("<strong>", "").Replace("</strong>", "")
                        onlineitemA.t_qtyProperty = reader("t_qty")
                        onlineitemA.t_productExtrasProperty = ""
                        onlineitemA.t_productExtrasPriceProperty = 0

                        Dim FinalString = String.Empty
                        Dim TheFinal = String.Empty
                        Dim thePriceTotal = 0.0

                        ' An item type belongs to this row's item only when both the order item ID
                        ' and the unique ID match. A type that matches just one of them is
                        ' ignored.
                        For indexA As Integer = 0 To dtOrderItemTypes.Count - 1
                            If dtOrderItemTypes(indexA).t_orderItemIDProperty = reader("ID") And dtOrderItemTypes(indexA).t_uniqueIDProperty = reader("t_uniqueID") Then
                                ' The extras price is the sum of the charges of all matching
                                ' types. Charges of 0.50 and 1.00 give 1.50.
                                thePriceTotal = thePriceTotal + dtOrderItemTypes(indexA).t_chargeProperty

                                Dim MoreThanOneLength As String = String.Empty
                                MoreThanOneLength = dtOrderItemTypes(indexA).t_productTypeProperty.Trim()

                                Dim resultB As String = String.Empty
                                Try
                                    ' Breaks the option text after every third word. "no onion
                                    ' extra cheese" becomes "no onion extra <br>cheese ".
                                    ' getOrderItems and the kitchen text later turn the tags into
                                    ' line breaks.
                                    Dim arr = MoreThanOneLength.Split(" ")
                                    Dim count11 As Integer
                                    For Each word As String In arr
                                        count11 += 1
                                        resultB += word + " "
                                        If count11 = 3 Then
                                            count11 = 0
                                            resultB += "<br>"
                                        End If
                                    Next
                                Catch ex As Exception
                                    resultB = MoreThanOneLength
                                End Try

                                ' The description label is written only when it differs from the
                                ' previous matching type's description. Consecutive options under
                                ' one heading therefore share a label: "Sauce: BBQ <br><br>"
                                ' followed by "Aioli <br><br>".
                                If Not TheFinal = dtOrderItemTypes(indexA).t_productTypeDescProperty Then
                                    Dim MoreThanOneLength1 As String
                                    MoreThanOneLength1 = dtOrderItemTypes(indexA).t_productTypeDescProperty.Trim()
                                    ' Labels are cut to 13 characters, so a long description keeps
                                    ' only its first 13 characters.
                                    If MoreThanOneLength1.Length > 13 Then
                                        MoreThanOneLength1 = MoreThanOneLength1.Substring(0, 13)
                                    End If
                                    FinalString = FinalString & MoreThanOneLength1 & ": " & resultB & "<br>"
                                Else
                                    FinalString = FinalString & resultB & "<br>"
                                End If
                                TheFinal = dtOrderItemTypes(indexA).t_productTypeDescProperty
                            End If
                        Next
                        If Not (FinalString = "") Then FinalString = FinalString.Trim() & ""

                        onlineitemA.t_productExtrasProperty = FinalString
                        onlineitemA.t_productExtrasPriceProperty = thePriceTotal

                        Try
                            ' Notes are wrapped after every fourth word and appended after the
                            ' extras behind a "** Note: " marker. Any error reading the note is
                            ' swallowed, so the item is still added without it.
                            If reader("itemNotes") <> "" Then
                                Dim TheFinal1 As String = String.Empty
                                TheFinal1 = reader("itemNotes")
                                Dim FinalString1 As String = String.Empty
                                Try
                                    Dim arr1 = TheFinal1.Split(" ")
                                    Dim count11 As Integer
                                    For Each word As String In arr1
                                        count11 += 1
                                        FinalString1 += word + " "
                                        If count11 = 4 Then
                                            count11 = 0
                                            FinalString1 += "<br>"
                                        End If
                                    Next
                                Catch ex As Exception
                                    FinalString1 = TheFinal1
                                End Try
                                onlineitemA.t_productExtrasProperty = onlineitemA.t_productExtrasProperty & "** Note: " & FinalString1 & "<br>"
                            End If
                        Catch ex As Exception
                            'dummy
                        End Try
                        onlineOrderItemsA.Add(onlineitemA)

                        ' Records the current order ID. The next row can then tell whether it
                        ' starts a new order.
                        lastID = reader("t_orderID")
                    End While
                Catch ex As Exception
                    ' A row that can't be read ends the whole batch, logged below, so no order goes in
                    ' with only some of its items; the next poll reads it again.
                    Throw
                Finally
                    ' Runs before the rethrow reaches the outer Catch. The connection is closed
                    ' even when a row fails, and nothing from this poll has been written by then.
                    command.Connection.Close()
                End Try

                ' Compares every collected order ID with the ones before it. A single repeat sets
                ' doStopNowDuplicates, and the whole batch is skipped with the first message box
                ' below.
                Dim lastIDList = New List(Of Integer)
                If onlineOrders.Count > 0 Then
                    For j As Integer = 0 To onlineOrders.Count - 1
                        For m As Integer = 0 To lastIDList.Count - 1
                            If lastIDList(m) = onlineOrders(j).onlineOrderIDProperty Then
                                Common.doPrint.addLogs("3- doStopNowDuplicates")
                                doStopNowDuplicates = 1
                            End If
                        Next
                        lastIDList.Add(onlineOrders(j).onlineOrderIDProperty)
                    Next

                End If

                ' Checks in order: duplicates within this batch, then orders already copied, then
                ' a repeated ID while the inserts are built. Each check that fails shows a
                ' different numbered message and writes nothing new.
                If doStopNowDuplicates = 0 Then
                    Dim doStop As Integer

                    ' Each order is looked up in the integration table. If even one is already
                    ' there, the whole batch waits for the next poll, including the new orders in
                    ' it.
                    For i As Integer = 0 To onlineOrders.Count - 1
                        If checkIfOrderIDinDatabase(onlineOrders(i).onlineOrderIDProperty) > 0 Then
                            doStop = 1
                            ' Copied on an earlier poll whose online update failed: set it processed
                            ' now, so the next poll no longer fetches it and takes the rest.
                            updateOnline(New List(Of Integer) From {onlineOrders(i).onlineOrderIDProperty})
                        End If
                    Next

                    If doStop = 0 Then
                        If onlineOrders.Count > 0 Then
                            Common.doPrint.addLogs("4- Insert to SQL")
                            ' Set before anything is written. An early return after a failed
                            ' insert skips the beep, because it leaves before the check at the
                            ' end.
                            count = 1
                            Dim insertSQL = String.Empty
                            Dim insertItemsSQL = String.Empty

                            Dim insertSQL_Local = String.Empty
                            Dim insertItemsSQL_Local = String.Empty
                            Dim insertitemsSQLLogs As String = String.Empty
                            Dim kitchenLogs As String = String.Empty

                            Dim orderIDList As New List(Of Integer)

                            For i As Integer = 0 To onlineOrders.Count - 1
                                ' Consecutive entries with the same order ID set doStop. The
                                ' statements are still built, but the check after the loop stops
                                ' them from running.
                                If lastID1 = onlineOrders(i).onlineOrderIDProperty Then
                                    doStop = 1
                                End If

                                Common.doPrint.addLogs("4- Adding ID: " & onlineOrders(i).onlineOrderIDProperty)
                                ' The integration row carries the store ID and the pre-order text.
                                ' It starts with t_isProcessedInStore, t_isProcessed and
                                ' t_localCustomerID at 0, and its localDate is the database
                                ' server's current time. Customer text goes through sqlText; the
                                ' eta and paid strings are built by this method.
                                insertSQL += "Insert into onlineOrdersElrodexIntegration " & _
                                 "(storeID, onlineOrderID,customerID,t_pickupOrDelivery,t_eta,t_firstname,t_lastname,t_email,t_mobile,t_company,t_line1,t_line2,t_suburb,t_notes,t_paid,t_subTotal,t_delivery,t_total,t_delivery_year,t_delivery_month,t_delivery_day,t_delivery_hour,t_delivery_minute,t_isProcessedInStore,onlineDate,localDate,t_isProcessed, t_localCustomerID, t_discount, t_preorder) values " & _
                                 "(" & Common.Constants.DalviVia & "," & onlineOrders(i).onlineOrderIDProperty & "," & onlineOrders(i).customerIDProperty & "," & onlineOrders(i).t_pickupOrDeliveryProperty & _
                                ",'" & onlineOrders(i).t_etaProperty & "','" & sqlText(onlineOrders(i).t_firstnameProperty) & "','','" & sqlText(onlineOrders(i).t_emailProperty) & "','" & sqlText(onlineOrders(i).t_mobileProperty) & _
                                "','" & sqlText(onlineOrders(i).t_companyProperty) & "','" & sqlText(onlineOrders(i).t_line1Property) & "','" & sqlText(onlineOrders(i).t_line2Property) & "','" & sqlText(onlineOrders(i).t_suburbProperty) & "','" & sqlText(onlineOrders(i).t_notesProperty) & _
                                "','" & onlineOrders(i).t_paidProperty & "'," & onlineOrders(i).t_subTotalProperty & "," & onlineOrders(i).t_deliveryProperty & "," & onlineOrders(i).t_totalProperty & _
                                "," & onlineOrders(i).t_delivery_yearProperty & "," & onlineOrders(i).t_delivery_monthProperty & _
                               "," & onlineOrders(i).t_delivery_dayProperty & "," & onlineOrders(i).t_delivery_hourProperty & "," & onlineOrders(i).t_delivery_minuteProperty & ",0,'" & onlineOrders(i).onlineDateProperty & "',{fn now()},0,0," & onlineOrders(i).t_discountProperty & ",'" & sqlText(onlineOrders(i).t_preorderProperty) & "');"
                                ' The local row takes the same values as the integration row
                                ' except for the store ID and the pre-order column.
                                insertSQL_Local += "Insert into onlineOrders " & _
                                 "(onlineOrderID,customerID,t_pickupOrDelivery,t_eta,t_firstname,t_lastname,t_email,t_mobile,t_company,t_line1,t_line2,t_suburb,t_notes,t_paid,t_subTotal,t_delivery,t_total,t_delivery_year,t_delivery_month,t_delivery_day,t_delivery_hour,t_delivery_minute,t_isProcessedInStore,onlineDate,localDate,t_isProcessed, t_localCustomerID, t_discount) values " & _
                                 "(" & onlineOrders(i).onlineOrderIDProperty & "," & onlineOrders(i).customerIDProperty & "," & onlineOrders(i).t_pickupOrDeliveryProperty & _
                                ",'" & onlineOrders(i).t_etaProperty & "','" & sqlText(onlineOrders(i).t_firstnameProperty) & "','','" & sqlText(onlineOrders(i).t_emailProperty) & "','" & sqlText(onlineOrders(i).t_mobileProperty) & _
                                "','" & sqlText(onlineOrders(i).t_companyProperty) & "','" & sqlText(onlineOrders(i).t_line1Property) & "','" & sqlText(onlineOrders(i).t_line2Property) & "','" & sqlText(onlineOrders(i).t_suburbProperty) & "','" & sqlText(onlineOrders(i).t_notesProperty) & _
                                "','" & onlineOrders(i).t_paidProperty & "'," & onlineOrders(i).t_subTotalProperty & "," & onlineOrders(i).t_deliveryProperty & "," & onlineOrders(i).t_totalProperty & _
                                "," & onlineOrders(i).t_delivery_yearProperty & "," & onlineOrders(i).t_delivery_monthProperty & _
                               "," & onlineOrders(i).t_delivery_dayProperty & "," & onlineOrders(i).t_delivery_hourProperty & "," & onlineOrders(i).t_delivery_minuteProperty & ",0,'" & onlineOrders(i).onlineDateProperty & "',{fn now()},0,0," & onlineOrders(i).t_discountProperty & ");"


                                ' This list drives both the online update and the printing loop.
                                ' Orders enter it in the same order as the query rows.
                                orderIDList.Add(onlineOrders(i).onlineOrderIDProperty)

                                lastID1 = onlineOrders(i).onlineOrderIDProperty


                                Try


                                    ' The kitchen ticket header is "DEL: " plus the eta for
                                    ' deliveries and "PICK UP:" plus the eta when the
                                    ' pickup/delivery flag is 0.
                                    Dim DeliveryTime As String = "DEL: " & onlineOrders(i).t_etaProperty
                                    If onlineOrders(i).t_pickupOrDeliveryProperty = 0 Then DeliveryTime = "PICK UP:" & onlineOrders(i).t_etaProperty

                                    ' Reset for each order, so each kitchenDisplay row holds one
                                    ' order's items only. VB string literals have no escape
                                    ' sequences, so "\r\n" is stored as these four characters
                                    ' rather than a line break.
                                    kitchenLogs = DeliveryTime & "\r\n"

                                    ' Scans every collected item and keeps those whose order ID
                                    ' matches the current order. Each line reads as the quantity,
                                    ' "* ", the product, a real line break, and the indented
                                    ' extras.
                                    For j As Integer = 0 To onlineOrderItemsA.Count - 1
                                        If onlineOrderItemsA(j).onlineOrderIDProperty = onlineOrders(i).onlineOrderIDProperty Then

                                            kitchenLogs = kitchenLogs & "\r\n" & onlineOrderItemsA(j).t_qtyProperty & "* " & sqlText(onlineOrderItemsA(j).t_productProperty).Replace("<br>", "\r\n") & "" & vbCrLf & "      " & sqlText(onlineOrderItemsA(j).t_productExtrasProperty).Replace("<br>", "\r\n")
                                        End If
                                    Next

                                    ' The monitor flag is 1 when the configured business name
                                    ' contains this fixed word, and 0 otherwise. This is the only
                                    ' difference between the two inserts.
                                    If Common.Constants.invoiceDTO.t_businessNameProperty.ToUpper().Contains("RALTAREL") Then
                                        insertitemsSQLLogs += "insert into kitchenDisplay (dateSent, tableName, orderItems, orderID, staffName, dateNow, t_monitor) values ('@ " & Now.ToString("t") & "', 'DalviVia: " & onlineOrders(i).onlineOrderIDProperty & "', '" & kitchenLogs & "', " & onlineOrders(i).onlineOrderIDProperty & ", '" & sqlText(onlineOrders(i).t_firstnameProperty) & "', {fn now()}, 1);"
                                    Else
                                        insertitemsSQLLogs += "insert into kitchenDisplay (dateSent, tableName, orderItems, orderID, staffName, dateNow, t_monitor) values ('@ " & Now.ToString("t") & "', 'DalviVia: " & onlineOrders(i).onlineOrderIDProperty & "', '" & kitchenLogs & "', " & onlineOrders(i).onlineOrderIDProperty & ", '" & sqlText(onlineOrders(i).t_firstnameProperty) & "', {fn now()}, 0);"
                                    End If
                                Catch ex As Exception
                                    ' A failure here clears all kitchen statements built so far,
                                    ' for earlier orders of the batch too. The orders themselves
                                    ' are still inserted.
                                    insertitemsSQLLogs = ""
                                End Try

                            Next

                            If doStop = 0 Then


                                ' Each item gets nine printer flags that
                                ' getOnlineOrdersKitchenLogs later reads. The first group of store
                                ' IDs flags printers 0, 1 and 2, and the second group flags only
                                ' printer 0. Every other store flags printers 0 and 1.
                                For j As Integer = 0 To onlineOrderItemsA.Count - 1
                                    If Common.Constants.DalviVia = 25009 Or Common.Constants.DalviVia = 25448 Or Common.Constants.DalviVia = 25420 Then
                                        insertItemsSQL += "Insert into onlineOrderItemsElrodexIntegration (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,1,1,0,0,0,0,0,0) ;"
                                        insertItemsSQL_Local += "Insert into onlineOrderItems (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,1,1,0,0,0,0,0,0) ;"
                                    ElseIf Common.Constants.DalviVia = 25427 Or Common.Constants.DalviVia = 25039 Then
                                        insertItemsSQL += "Insert into onlineOrderItemsElrodexIntegration (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,0,0,0,0,0,0,0,0) ;"
                                        insertItemsSQL_Local += "Insert into onlineOrderItems (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,0,0,0,0,0,0,0,0) ;"
                                    Else
                                        insertItemsSQL += "Insert into onlineOrderItemsElrodexIntegration (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,1,0,0,0,0,0,0,0) ;"
                                        insertItemsSQL_Local += "Insert into onlineOrderItems (onlineOrderID,t_qty,t_productID,t_product,t_productPrice,t_productExtras,t_productExtrasPrice,t_printer0,t_printer1,t_printer2,t_printer3,t_printer4,t_printer5,t_printer6,t_printer7,t_printer8) values (" & _
                                        onlineOrderItemsA(j).onlineOrderIDProperty & "," & onlineOrderItemsA(j).t_qtyProperty & "," & onlineOrderItemsA(j).t_productIDProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productProperty) & _
                                        "'," & onlineOrderItemsA(j).t_productPriceProperty & ",'" & sqlText(onlineOrderItemsA(j).t_productExtrasProperty) & "'," & onlineOrderItemsA(j).t_productExtrasPriceProperty & ",1,1,0,0,0,0,0,0,0) ;"
                                    End If
                                Next

                                ' A fresh instance has its own connection objects, so the writes
                                ' below don't share connection state with the one that served the
                                ' query.
                                Dim objDAOl As onlineOrderingDAOImpl = New onlineOrderingDAOImpl()
                                ' Headers and items go in as one batch inside processSQL's
                                ' transaction. Any positive row count means the batch committed.
                                ' For two orders with three items the count is 5.
                                If objDAOl.processSQL(insertSQL & insertItemsSQL) > 0 Then
                                    If orderIDList.Count > 0 Then
                                        Common.doPrint.addLogs("5- Updating Online")
                                        ' Marks the online orders as processed only after the
                                        ' integration copy has committed. An order can therefore
                                        ' be copied without being marked, but not marked without
                                        ' being copied.
                                        objDAOl.updateOnline(orderIDList)
                                    End If
                                Else
                                    ' Nothing went in, so the next poll takes the batch again: it is not
                                    ' copied locally or printed until then.
                                    Return 1
                                End If

                                ' The local copy is written only when the local database is
                                ' flagged as installed. processSQLLocal swallows SQL errors, so a
                                ' failed local copy doesn't stop printing.
                                If Common.Constants.isSQLInstalled = 1 Then
                                    Common.doPrint.addLogs("6- Updating Local DB")
                                    objDAOl.processSQLLocal(insertSQL_Local & insertItemsSQL_Local)
                                    Try
                                        Common.doPrint.addLogs("6.1- Kitchen Logs")
                                        ' Runs as a separate call, so a bad kitchen statement
                                        ' can't undo the local order rows written just before it.
                                        objDAOl.processSQLLocal(insertitemsSQLLogs)
                                    Catch ex As Exception
                                    End Try

                                End If

                                Common.doPrint.addLogs("7- Printing invoice...")
                                '4- print order:
                                For j As Integer = 0 To orderIDList.Count - 1
                                    ' Printing is skipped for this one store ID. Its orders are
                                    ' still copied and marked.
                                    If Common.Constants.DalviVia = 25027 Then
                                    Else
                                        Common.doPrint.addLogs("8- Printing invoice: " & orderIDList(j))
                                        Dim printReceipt_DTO1 As List(Of DTO.Printing.printOrderSmallDTO)
                                        ' Builds the receipt from the integration rows just
                                        ' inserted. The result must be assigned to the shared
                                        ' printer field before printReceipt reads it.
                                        printReceipt_DTO1 = objDAOl.printOnlineOrder(orderIDList(j))
                                        Common.doPrint.printReceipt_DTO = printReceipt_DTO1
                                        Common.doPrint.printReceipt()
                                    End If
                                Next
                                Common.doPrint.addLogs("9- Finished Printing invoices.")
                            Else
                                ' Reached when the same order ID came up twice in a row while the
                                ' inserts were built. MsgBox blocks the calling thread until the
                                ' user dismisses it.
                                MsgBox("There was an error while downloading your online order (3)!" & vbCrLf & vbCrLf & "ELRODEX attempted to download the new order, but came through twice. We have aborted this query and we will attempt again in 30 seconds. " & vbCrLf & vbCrLf & "If you continue to have this unusual issue, please contact support.", MsgBoxStyle.Critical, "DalviVia Online Order")
                            End If

                        End If
                    Else
                        ' Reached when at least one order of the batch was already in the
                        ' integration table. Those orders have just been marked processed online.
                        MsgBox("There was an error while downloading your online order (2)!" & vbCrLf & vbCrLf & "ELRODEX attempted to download the new order, but came through twice. We have aborted this query and we will attempt again in 30 seconds. " & vbCrLf & vbCrLf & "If you continue to have this unusual issue, please contact support.", MsgBoxStyle.Critical, "DalviVia Online Order")
                    End If
                Else
                    ' Reached when the order list held a repeated ID.
                    MsgBox("There was an error while downloading your online order!" & vbCrLf & vbCrLf & "ELRODEX attempted to download the new order, but came through twice. We have aborted this query and we will attempt again in 30 seconds. " & vbCrLf & vbCrLf & "If you continue to have this unusual issue, please contact support.", MsgBoxStyle.Critical, "DalviVia Online Order")
                End If
            Catch ex As Exception
                ' Catches anything thrown above, including a failed row read that was rethrown.
                ' The error is logged with its stack trace, and the method still returns 1.
                Common.doPrint.addLogs("10- Error: " & ex.Message & ex.StackTrace)
            End Try

            If count = 1 Then
                Try
                    ' Plays in the background, so the poll doesn't wait for the sound. A missing
                    ' file is logged and ignored.
                    My.Computer.Audio.Play("C:\ElrodexPOS\DalviVia\beeper.wav", AudioPlayMode.Background)
                Catch ex As Exception
                    Common.doPrint.addLogs("11- Error beeping: " & ex.Message & ex.StackTrace)
                End Try
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Adds a status row for the order, stamped with the database server's UTC time. It returns
        ''' the rows affected, or 0 when an SqlException is swallowed. Other exception types are not
        ''' caught here.
        ''' </summary>
        Function doStoreStatus(t_storeID As Integer, t_orderID As Integer, t_status As Integer) As Integer
            Dim result As Integer
            Dim command As SqlCommand = New SqlCommand
            command.CommandText = "Insert into orderStatus (t_orderID, t_status, t_date) values (" & t_orderID & ", " & t_status & ", GETUTCDATE())"
            command.Connection = onlineDatabase1
            Try
                onlineDatabase1.Open()
                result = command.ExecuteNonQuery
            Catch ex As SqlClient.SqlException
            Finally
                command.Connection.Close()
            End Try
            Return result
        End Function

        ''' <summary>
        ''' This function selects order item types for the relevant store.
        ''' </summary>
        Function getOrdersItemTypesForStore(t_orderID As Integer) As List(Of DTO.productTypes)
            Dim dtoList As List(Of DTO.productTypes) = New List(Of DTO.productTypes)
            Dim Query As String
            Query = "select t_uniqueID, t_orderItemID, t_productTypeDesc, t_productType, t_charge from orderItemTypes where t_orderItemID in (SELECT ID FROM orderItems where t_orderID = " & t_orderID & ")"
            Dim command As SqlCommand = New SqlCommand(Query, onlineDatabase1)
            Dim reader As SqlDataReader
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    Dim dto As New DTO.productTypes()
                    dto.t_orderItemIDProperty = reader("t_orderItemID")
                    dto.t_productTypeDescProperty = reader("t_productTypeDesc")
                    dto.t_productTypeProperty = reader("t_productType")
                    dto.t_chargeProperty = reader("t_charge")
                    dto.t_uniqueIDProperty = reader("t_uniqueID")
                    dtoList.Add(dto)
                End While
            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            Return dtoList
        End Function

        ''' <summary>
        ''' Processes an SQL query (insert/update/delete).
        ''' </summary>
        Function processSQL(SQL As String) As Integer
            Dim nRowsAffected As Integer
            Dim command As SqlCommand = New SqlCommand
            command.CommandText = SQL
            command.Connection = onlineDatabaseIntegration
            Try
                onlineDatabaseIntegration.Open()
                ' One transaction for the batch: a statement that fails undoes those before it when
                ' the connection closes, so 0 means nothing went in.
                command.Transaction = onlineDatabaseIntegration.BeginTransaction()
                nRowsAffected = command.ExecuteNonQuery
                ' Commit is reached only if every statement succeeded. Otherwise the exception
                ' skips it, and the count stays 0 because it was never assigned.
                command.Transaction.Commit()
            Catch ex As SqlClient.SqlException
            Finally
                command.Connection.Close()
            End Try

            Return nRowsAffected

        End Function

        ''' <summary>
        ''' Sets off download - t_isProcessedInStore = 1, so it won't get downloaded again.
        ''' </summary>
        Function updateOnline(lastID As List(Of Integer)) As Integer
            Dim nRowsAffected As Integer
            Dim objCommand As SqlCommand
            Dim SQL As String = ""

            If lastID.Count = 1 Then
                SQL = "Update orders set t_isProcessedInStore = 1 where t_storeID = " & Common.Constants.DalviVia & " and t_orderID = " & lastID(0)
            ElseIf lastID.Count > 1 Then
                ' Builds an OR chain. The IDs 101, 102 and 103 give "t_orderID = 101 or t_orderID
                ' = 102 or t_orderID = 103", wrapped in brackets so the store filter applies to
                ' all of them.
                Dim update As String = "t_orderID = " & lastID(0) & ""

                For i As Integer = 1 To lastID.Count - 1
                    update = update & " or t_orderID = " & lastID(i) & ""
                Next

                SQL = "Update orders set t_isProcessedInStore = 1 where t_storeID = " & Common.Constants.DalviVia & " and (" & update & ")"
            End If
            objCommand = New SqlCommand
            objCommand.CommandText = SQL
            objCommand.Connection = onlineDatabase

            Try
                onlineDatabase.Open()
                nRowsAffected = objCommand.ExecuteNonQuery
            Catch ex As SqlException
            Finally
                objCommand.Connection.Close()
            End Try
            Return nRowsAffected
        End Function

        ''' <summary>
        ''' Now that the order has been downloaded, it is entered into the local DB for offline storage.
        ''' </summary>
        Function processSQLLocal(SQL As String) As Integer
            Dim nRowsAffected As Integer
            Dim objCommand As SqlCommand = New SqlCommand
            objCommand.CommandText = SQL
            objCommand.Connection = DBConnectionLocal
            Try
                DBConnectionLocal.Open()
                nRowsAffected = objCommand.ExecuteNonQuery
            Catch ex As SqlClient.SqlException
            Finally
                objCommand.Connection.Close()
            End Try
            Return nRowsAffected
        End Function

        ''' <summary>
        ''' Remove dollar values from printed text, to keep it short and proper.
        ''' </summary>
        Function removeDollars(theString As String) As String
            Dim myString As String = ""
            Try
                myString = theString.Replace(" $0.25", "").Replace(" $0.50", "").Replace(" $0.75", "").Replace(" $1.00", "").Replace(" $1.25", "").Replace(" $1.50", "").Replace(" $1.75", "").Replace(" $2.00", "").Replace(" $2.25", "").Replace(" $2.50", "").Replace(" $2.75", "").Replace(" $3.00", "").Replace(" $3.25", "").Replace(" $3.50", "").Replace(" $3.75", "").Replace(" $4.00", "").Replace(" $4.25", "").Replace(" $4.50", "").Replace(" $4.75", "").Replace(" $5.00", "").Replace(" $5.25", "").Replace(" $5.50", "").Replace(" $5.75", "").Replace(" $6.00", "").Replace(" $6.25", "").Replace(" $6.50", "").Replace(" $6.75", "")
            Catch ex As Exception
                myString = theString
            End Try
            Return myString
        End Function

        ''' <summary>
        ''' Used to check for Internet connection before downloading orders.
        ''' </summary>
        Public Shared Function CheckForInternetConnection() As Boolean
            Try
                Using client = New System.Net.WebClient()
                    Using stream = client.OpenRead("http://www.google.com")
                        Return True
                    End Using
                End Using
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' This outputs a list of Online Orders for kitchen printing.
        ''' </summary>
        Public Function getOnlineOrdersKitchenLogs() As List(Of List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)) Implements onlineOrderingDAO.getOnlineOrdersKitchenLogs
            Dim SQL = ""
            SQL += " Select A.*, B.* from"
            SQL += " (Select t_isProcessed, t_isProcessedInStore, t_delivery_year, t_delivery_month, t_delivery_day, onlineOrderID, t_pickupOrDelivery, t_eta, t_notes, t_firstname, onlineDate, t_preorder from [onlineOrdersElrodexIntegration] where storeID = " & Common.Constants.DalviVia & ") A right join"
            ' Items are right-joined to this store's order IDs, so items of other stores' orders
            ' never reach the loop.
            SQL += " (Select ZZ1.* from (Select ID, onlineOrderID, t_qty, t_product, t_productExtras, t_printer0, t_printer1, t_printer2, t_printer3, t_printer4, t_printer5, t_printer6, t_printer7, t_printer8 from onlineOrderItemsElrodexIntegration) ZZ1 right join (select onlineOrderID from onlineOrdersElrodexIntegration where storeID = " & Common.Constants.DalviVia & ") ZZ2 on ZZ1.onlineOrderID = ZZ2.onlineOrderID) B"
            SQL += " on A.onlineOrderID = B.onlineOrderID order by B.onlineOrderID DESC"
            Dim command As SqlCommand = New SqlCommand(SQL, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Dim listToReturn As New List(Of List(Of DTO.OnlineOrdering.onlineKitchenLogDTO))

            Dim cart0 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart1 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart2 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart3 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart4 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart5 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart6 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart7 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
            Dim cart8 As New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)

            Dim minPrinterNumber As Integer
            ' For these two store IDs, printer 0 is skipped and only printers 1 to 8 produce
            ' lists.
            If Common.Constants.DalviVia = 25000 Or Common.Constants.DalviVia = 25014 Then minPrinterNumber = 1

            Try
                command.Connection.Open()
                reader = command.ExecuteReader()

                Dim lastOnlineOrderID As Integer
                While reader.Read()
                    ' One row can feed several printers. An item flagged for printers 0 and 1 is
                    ' added once to each cart.
                    For x As Integer = minPrinterNumber To 8
                        If reader("t_printer" & x) = 1 Then
                            ' A new order ID flushes the previous order's non-empty carts in
                            ' printer order and starts empty ones. Take an order with item A on
                            ' printers 0 and 1 and item B on printer 1. It yields two lists, [A]
                            ' and [A, B].
                            If lastOnlineOrderID <> reader("onlineOrderID") Then

                                If cart0.Count > 0 Then
                                    listToReturn.Add(cart0)
                                End If

                                If cart1.Count > 0 Then
                                    listToReturn.Add(cart1)
                                End If

                                If cart2.Count > 0 Then
                                    listToReturn.Add(cart2)
                                End If

                                If cart3.Count > 0 Then
                                    listToReturn.Add(cart3)
                                End If

                                If cart4.Count > 0 Then
                                    listToReturn.Add(cart4)
                                End If

                                If cart5.Count > 0 Then
                                    listToReturn.Add(cart5)
                                End If

                                If cart6.Count > 0 Then
                                    listToReturn.Add(cart6)
                                End If

                                If cart7.Count > 0 Then
                                    listToReturn.Add(cart7)
                                End If

                                If cart8.Count > 0 Then
                                    listToReturn.Add(cart8)
                                End If


                                cart0 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart1 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart2 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart3 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart4 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart5 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart6 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart7 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)
                                cart8 = New List(Of DTO.OnlineOrdering.onlineKitchenLogDTO)

                            End If

                            Dim item As New DTO.OnlineOrdering.onlineKitchenLogDTO
                            item.onlineOrderIDProperty = reader("onlineOrderID")
                            item.t_firstnameProperty = reader("t_firstname")
                            item.t_notesProperty = reader("t_notes")
                            item.t_pickupOrDeliveryProperty = reader("t_pickupOrDelivery")
                            item.onlineOrderIDProperty = reader("onlineOrderID")
                            ' Extras tags become line breaks followed by six spaces, so option
                            ' lines sit indented under the product.
                            item.t_productExtrasProperty = reader("t_productExtras").ToString.Replace("<br>", vbCrLf & "      ")
                            item.t_productProperty = reader("t_product")
                            item.t_qtyProperty = reader("t_qty")
                            ' Comes from the column that setOrderAsPrinted sets to 1.
                            item.t_isPrintedProperty = reader("t_isProcessedInStore")
                            item.t_isProcessedProperty = reader("t_isProcessed")

                            Dim ETAValue As String = ""
                            Try
                                ' Invalid or null date parts leave the delivery date empty instead
                                ' of ending the read.
                                Dim DL = New Date(reader("t_delivery_year"), reader("t_delivery_month"), reader("t_delivery_day"))
                                ETAValue = Format(DL, "dd MMM")
                            Catch ex As Exception
                                ETAValue = ""
                            End Try

                            item.t_onlineDateProperty = Format(reader("onlineDate"), "dd MMM") & ", " & Format(reader("onlineDate"), "HH:mm")

                            Try
                                Dim TheETATime As String = reader("t_eta").ToString()
                                ' Takes the seven characters after "at " in the stored eta. "09:07
                                ' AM" gives "09:07 A", and since the seventh character isn't "M",
                                ' the "M" is added back. Any parse failure falls back to the raw
                                ' eta below.
                                Dim TheETATime1 As String = TheETATime.Substring(reader("t_eta").IndexOf("at ") + 3, 7)
                                If Not TheETATime1.Substring(6, 1) = "M" Then
                                    TheETATime1 = TheETATime1 & "M"
                                End If
                                ' Pickups show "PICK UP ASAP", or "PICK UP " plus the pre-order
                                ' text when it is set. Deliveries show "Del. ", the date, and the
                                ' parsed time, with the pre-order text replacing the time when
                                ' set.
                                If reader("t_pickupOrDelivery") = 0 Then
                                    item.t_etaProperty = "PICK UP ASAP"
                                    Try
                                        If Not reader("t_preorder") = "" Then item.t_etaProperty = "PICK UP " & reader("t_preorder")
                                    Catch ex As Exception

                                    End Try
                                Else
                                    item.t_etaProperty = "Del. " & ETAValue & ", " & TheETATime1
                                    Try
                                        If Not reader("t_preorder") = "" Then item.t_etaProperty = "Del. " & ETAValue & ", " & reader("t_preorder")
                                    Catch ex As Exception

                                    End Try
                                End If
                            Catch ex As Exception
                                'rather pulls out all the time and date:
                                item.t_etaProperty = reader("t_eta")
                            End Try

                            ' Records which printer cart the item went to.
                            item.t_printerIDProperty = x
                            If x = 0 Then
                                cart0.Add(item)
                            End If
                            If x = 1 Then
                                cart1.Add(item)
                            End If
                            If x = 2 Then
                                cart2.Add(item)
                            End If
                            If x = 3 Then
                                cart3.Add(item)
                            End If
                            If x = 4 Then
                                cart4.Add(item)
                            End If
                            If x = 5 Then
                                cart5.Add(item)
                            End If
                            If x = 6 Then
                                cart6.Add(item)
                            End If
                            If x = 7 Then
                                cart7.Add(item)
                            End If
                            If x = 8 Then
                                cart8.Add(item)
                            End If

                            lastOnlineOrderID = reader("onlineOrderID")
                        End If
                    Next
                End While

                ' Flushes the carts of the last order, which no later order change could trigger.
                ' Any error ends the read but still returns the lists gathered so far.
                If cart0.Count > 0 Then listToReturn.Add(cart0)
                If cart1.Count > 0 Then listToReturn.Add(cart1)
                If cart2.Count > 0 Then listToReturn.Add(cart2)
                If cart3.Count > 0 Then listToReturn.Add(cart3)
                If cart4.Count > 0 Then listToReturn.Add(cart4)
                If cart5.Count > 0 Then listToReturn.Add(cart5)
                If cart6.Count > 0 Then listToReturn.Add(cart6)
                If cart7.Count > 0 Then listToReturn.Add(cart7)
                If cart8.Count > 0 Then listToReturn.Add(cart8)

            Catch ex As Exception
                'dummy
            Finally
                command.Connection.Close()
            End Try

            Return listToReturn
        End Function

        ''' <summary>
        ''' Sets an order as printed; therefore it won't print anymore - COMPLETE will be next.
        ''' </summary>
        Public Function setOrderAsPrinted(orderID As Integer) As Integer Implements onlineOrderingDAO.setOrderAsPrinted
            Dim nRowsAffected As Integer
            Dim objCommand As SqlCommand = New SqlCommand
            objCommand.CommandText = "Update onlineOrdersElrodexIntegration set t_isProcessedInStore = 1 where onlineOrderID = " & orderID
            objCommand.Connection = onlineDatabaseIntegration
            Try
                onlineDatabaseIntegration.Open()
                nRowsAffected = objCommand.ExecuteNonQuery
            Catch ex As SqlClient.SqlException
            Finally
                objCommand.Connection.Close()
            End Try

            Return nRowsAffected
        End Function

        ''' <summary>
        ''' The same flag on the local copy of the order. It needs the order to have been copied
        ''' locally first; otherwise 0 rows change.
        ''' </summary>
        Public Function setOrderAsPrintedLocal(orderID As Integer) As Integer Implements onlineOrderingDAO.setOrderAsPrintedLocal
            Dim nRowsAffected As Integer
            Dim objCommand As SqlCommand = New SqlCommand
            objCommand.CommandText = "Update onlineOrders set t_isProcessedInStore = 1 where onlineOrderID = " & orderID
            objCommand.Connection = DBConnectionLocal
            Try
                DBConnectionLocal.Open()
                nRowsAffected = objCommand.ExecuteNonQuery
            Catch ex As SqlClient.SqlException
            Finally
                objCommand.Connection.Close()
            End Try

            Return nRowsAffected
        End Function

        ''' <summary>
        ''' Print online order
        ''' </summary>
        Public Function printOnlineOrder(onlineOrderID As Integer) As List(Of DTO.Printing.printOrderSmallDTO) Implements onlineOrderingDAO.printOnlineOrder
            Dim accountRemaining As Double

            Dim dtList As List(Of DTO.Order.orderItemsDTO)
            Dim onlineOrderDTO As DTO.OnlineOrdering.onlineOrderDTO
            ' Each item's text is the product, a line break, and its extras lines. Its amount is
            ' the unit price plus the extras price.
            dtList = getOrderItems(onlineOrderID)

            onlineOrderDTO = getOrder(onlineOrderID)

            Dim printReceipt_DTO As List(Of DTO.Printing.printOrderSmallDTO) = New List(Of DTO.Printing.printOrderSmallDTO)
            Dim printReceipt_DTOItem As DTO.Printing.printOrderSmallDTO = New DTO.Printing.printOrderSmallDTO

            Dim productCart As List(Of DTO.Product.cartDTO) = New List(Of DTO.Product.cartDTO)
            Try
                For i As Integer = 0 To dtList.Count - 1
                    Dim cartDTO As DTO.Product.cartDTO = New DTO.Product.cartDTO
                    cartDTO.t_productProperty = dtList(i).t_dscaProperty.Replace("'", "''")
                    cartDTO.t_qtyProperty = dtList(i).t_qanaProperty
                    ' The line price is the quantity times the unit amount: 2 × 7.50 gives 15.00.
                    cartDTO.t_sellingPriceProperty = cartDTO.t_qtyProperty * dtList(i).t_amtaProperty
                    cartDTO.t_taxProperty = 0
                    productCart.Add(cartDTO)
                Next

                'invoice DTO here:
                printReceipt_DTOItem.T_businessNameProperty = Common.Constants.invoiceDTO.t_businessNameProperty
                printReceipt_DTOItem.T_addressProperty = Common.Constants.invoiceDTO.t_addressProperty
                printReceipt_DTOItem.T_phoneProperty = Common.Constants.invoiceDTO.t_phoneProperty
                printReceipt_DTOItem.T_abnProperty = Common.Constants.invoiceDTO.t_abnProperty

                Dim notesString As String = String.Empty
                Dim paymentString As String = String.Empty
                Dim deliveryString As String = String.Empty

                If Not onlineOrderDTO.t_notesProperty.Trim() = "" Then notesString = "Notes: " & onlineOrderDTO.t_notesProperty & "." & vbCrLf & vbCrLf
                If onlineOrderDTO.t_paidProperty = "Account" And Not accountRemaining = 0 Then
                    paymentString = "Paid by Account (Remaining: " & String.Format("{0:C}", accountRemaining) & ")"
                Else
                    ' Upper-cases the stored text, so "Credit Card" prints as "Payment: CREDIT
                    ' CARD".
                    paymentString = "Payment: " & onlineOrderDTO.t_paidProperty.ToUpper()
                End If

                If onlineOrderDTO.t_pickupOrDeliveryProperty = 0 Then
                    deliveryString = ""
                Else
                    ' Delivery orders add the two address lines and the suburb after the eta.
                    ' Pickups add nothing.
                    deliveryString = ". " & onlineOrderDTO.t_line1Property & " " & onlineOrderDTO.t_line2Property & ", " & onlineOrderDTO.t_suburbProperty & ""

                End If

                ' The staff line holds the customer's name, the mobile number with spaces removed,
                ' the customer ID and the invoice number.
                printReceipt_DTOItem.ServerByProperty = onlineOrderDTO.t_firstnameProperty & " " & onlineOrderDTO.t_mobileProperty.Replace(" ", "") & " (ID:" & onlineOrderDTO.customerIDProperty & "), " & "Inv #" & onlineOrderID
                printReceipt_DTOItem.T_paymentProperty = notesString & paymentString
                printReceipt_DTOItem.T_notesProperty = onlineOrderDTO.t_etaProperty & deliveryString
                printReceipt_DTOItem.LineGapProperty = "======================================="

                Dim TheLine As String = ""
                Dim qtyLine As String = ""
                Dim priceLine As String = ""
                Dim thePaymentLine As String = ""

                Dim thisString As String

                For i As Integer = 0 To productCart.Count - 1
                    thisString = ""

                    thisString = productCart(i).t_qtyProperty & "x " & productCart(i).t_productProperty

                    Dim lineArrayList As List(Of String) = New List(Of String)
                    Dim tempString As String = ""

                    ' Splits on line feeds and drops the character before each one, which is the
                    ' carriage return of vbCrLf. "2x Burger" + vbCrLf + "Sauce: BBQ" gives the
                    ' lines "2x Burger" and "Sauce: BBQ".
                    For z As Integer = 0 To thisString.Length - 1
                        If thisString.Substring(z, 1) = Chr(10) Then
                            If Not tempString = "" Then lineArrayList.Add(tempString.Substring(0, tempString.Count - 1))
                            tempString = ""
                        Else
                            tempString = tempString & thisString.Substring(z, 1)
                        End If

                        If z = thisString.Length - 1 Then
                            lineArrayList.Add(tempString)
                            Exit For
                        End If
                    Next

                    Dim finalList As List(Of String) = New List(Of String)
                    Dim label As String = ""

                    For k As Integer = 0 To lineArrayList.Count - 1
                        tempString = ""
                        ' shrinkLabel capitalises each word and wraps at 30-character windows with
                        ' vbCrLf. The loop below splits the wrapped rows in the same way.
                        label = shrinkLabel(lineArrayList(k))

                        For y = 0 To label.Count - 1
                            If label.Substring(y, 1) = Chr(10) Then
                                If Not tempString = "" Then finalList.Add(tempString.Substring(0, tempString.Count - 1))
                                tempString = ""
                            Else
                                tempString = tempString & label.Substring(y, 1)
                            End If

                            If y = label.Length - 1 Then
                                finalList.Add(tempString)
                                Exit For
                            End If

                        Next
                    Next

                    For j As Integer = 0 To finalList.Count - 1
                        thisString = finalList(j).Trim()
                        ' Lines of 36 characters or fewer print as they are. Only the first line
                        ' of an item shows the price; later lines are indented five spaces and get
                        ' a blank price.
                        If thisString.Length <= 36 Then
                            If j = 0 Then
                                TheLine = Trim(thisString)
                                ' Rounds down to five cents: the value times 100, integer-divided
                                ' by 5, then divided by 20. 15.37 gives 1537 \ 5 = 307, and 307 /
                                ' 20 = 15.35. Tax is 0 here, so the factor is 1.
                                priceLine = String.Format("{0:C}", ((((productCart(i).t_sellingPriceProperty * (1 + productCart(i).t_taxProperty / 100) * 100)) \ 5) / 20))
                            Else
                                TheLine = "     " & Trim(thisString)
                                priceLine = " "
                            End If
                        Else
                            Dim finishedOff As Integer = 0
                            Dim doFirstTimeOnly As Integer = 0
                            ' Longer lines are cut into 31-character pieces, with continuations
                            ' indented two spaces. Each extra piece adds a line break to the price
                            ' column too, so prices stay level with their first line.
                            Do Until finishedOff = 1
                                If doFirstTimeOnly = 0 Then
                                    If j = 0 Then
                                        TheLine = Trim(thisString).Substring(0, 31)
                                        thisString = thisString.Substring(31, thisString.Length - 31)
                                        priceLine = String.Format("{0:C}", ((((productCart(i).t_sellingPriceProperty * (1 + productCart(i).t_taxProperty / 100) * 100)) \ 5) / 20))
                                    Else
                                        TheLine = "  " & Trim(thisString).Substring(0, 31)
                                        thisString = thisString.Substring(31, thisString.Length - 31)
                                        priceLine = " "
                                    End If
                                    doFirstTimeOnly = 1
                                Else
                                    Dim myNewString As String = ""
                                    If thisString.Trim().Length < 31 Then
                                        myNewString = Trim(thisString)
                                        TheLine = TheLine & "\r\n  " & Trim(myNewString).Substring(0, thisString.Trim().Length)
                                        priceLine = priceLine & "\r\n"
                                        finishedOff = 1
                                    Else
                                        priceLine = priceLine & "\r\n"
                                        myNewString = Trim(thisString)
                                        TheLine = TheLine & "\r\n  " & Trim(myNewString).Substring(0, 31)
                                        thisString = thisString.Substring(31, thisString.Length - 31)
                                    End If
                                End If
                            Loop
                        End If

                        ' The item and price columns are built in step, one entry per printed
                        ' line.
                        qtyLine = qtyLine & TheLine & "\r\n"
                        thePaymentLine = thePaymentLine & priceLine & "\r\n"
                    Next
                Next
                printReceipt_DTOItem.TheLineProperty = qtyLine
                printReceipt_DTOItem.TheLinePriceProperty = thePaymentLine

                Dim thisDeliveryString As String = String.Empty
                ' A delivery adds its fee, and a positive discount adds its amount, both in front
                ' of the GST text.
                If onlineOrderDTO.t_pickupOrDeliveryProperty = 1 Then
                    thisDeliveryString = "Delivery: " & String.Format("{0:C}", onlineOrderDTO.t_deliveryProperty) & ". "
                End If
                If onlineOrderDTO.t_discountProperty > 0 Then
                    thisDeliveryString = thisDeliveryString & "Discount: " & String.Format("{0:C}", onlineOrderDTO.t_discountProperty) & ". "
                End If

                printReceipt_DTOItem.LineGap1Property = "========================"
                printReceipt_DTOItem.T_totalProperty = "TOTAL (inc GST): " & String.Format("{0:C}", onlineOrderDTO.t_totalProperty)
                printReceipt_DTOItem.LineGap2Property = "========================"
                ' GST is the total less the total divided by 1.1. A total of 22.00 gives 22.00 −
                ' 20.00 = 2.00.
                printReceipt_DTOItem.T_gstProperty = thisDeliveryString & "GST: " & String.Format("{0:C}", onlineOrderDTO.t_totalProperty - (onlineOrderDTO.t_totalProperty / 1.1))
                printReceipt_DTOItem.T_dateProperty = "Date: " & onlineOrderDTO.onlineDateProperty

                printReceipt_DTOItem.T_changeDueProperty = ""
                printReceipt_DTOItem.DescriptionTotalProperty = ""
                printReceipt_DTOItem.t_docketInformationProperty = ""
                printReceipt_DTOItem.T_thanksProperty = ""
                printReceipt_DTOItem.T_adjustmentProperty = ""

                'add to list:
                printReceipt_DTO.Add(printReceipt_DTOItem)

            Catch ex As Exception
                'dummy
            End Try
            Return printReceipt_DTO
        End Function

        ''' <summary>
        ''' Return online order.
        ''' </summary>
        Public Function getOrder(onlineOrderID As Integer) As DTO.OnlineOrdering.onlineOrderDTO Implements onlineOrderingDAO.getOrder
            Dim sql As String = "SELECT customerID, t_localCustomerID, t_pickupOrDelivery,t_eta,t_firstname,t_lastname,t_mobile,t_line1,t_line2,t_suburb,t_notes,t_paid,t_subTotal,t_delivery,t_total,t_delivery_year,t_delivery_month,t_delivery_day,t_delivery_hour,t_delivery_minute,onlineDate, t_discount, t_preorder FROM onlineOrdersElrodexIntegration where onlineOrderID = " & onlineOrderID
            Dim command As SqlCommand = New SqlCommand(sql, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Dim onlineOrderDTO As New DTO.OnlineOrdering.onlineOrderDTO
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    onlineOrderDTO.t_pickupOrDeliveryProperty = reader("t_pickupOrDelivery")
                    onlineOrderDTO.t_firstnameProperty = reader("t_firstname")
                    onlineOrderDTO.t_mobileProperty = reader("t_mobile")
                    onlineOrderDTO.t_line1Property = reader("t_line1")
                    onlineOrderDTO.t_line2Property = reader("t_line2")
                    onlineOrderDTO.t_suburbProperty = reader("t_suburb")
                    onlineOrderDTO.t_notesProperty = reader("t_notes")
                    onlineOrderDTO.t_paidProperty = reader("t_paid")
                    onlineOrderDTO.t_subTotalProperty = reader("t_subTotal")
                    onlineOrderDTO.t_deliveryProperty = reader("t_delivery")
                    onlineOrderDTO.t_totalProperty = reader("t_total")
                    onlineOrderDTO.customerIDProperty = reader("customerID")
                    onlineOrderDTO.t_discountProperty = reader("t_discount")

                    Dim ETAValue As String = ""
                    Try
                        Dim DL = New Date(reader("t_delivery_year"), reader("t_delivery_month"), reader("t_delivery_day"))
                        ETAValue = Format(DL, "dd MMM")
                    Catch ex As Exception
                        ETAValue = ""
                    End Try

                    ' Formats the stored order time as day, short month and year, then " at " and
                    ' the 24-hour time.
                    onlineOrderDTO.onlineDateProperty = Format(reader("onlineDate"), "dd MMM, yyyy") & " at " & Format(reader("onlineDate"), "HH:mm")

                    Try
                        Dim TheETATime As String = reader("t_eta").ToString()
                        Dim TheETATime1 As String = TheETATime.Substring(reader("t_eta").IndexOf("at ") + 3, 7)
                        If Not TheETATime1.Substring(6, 1) = "M" Then
                            TheETATime1 = TheETATime1 & "M"
                        End If
                        If reader("t_pickupOrDelivery") = 0 Then
                            onlineOrderDTO.t_etaProperty = "PICK UP ASAP"
                            Try
                                ' Unlike the kitchen tickets, receipts add "PRE-ORDER " in front
                                ' when pre-order text is present.
                                If Not reader("t_preorder") = "" Then onlineOrderDTO.t_etaProperty = "PRE-ORDER PICK UP " & reader("t_preorder")
                            Catch ex As Exception

                            End Try
                        Else
                            onlineOrderDTO.t_etaProperty = "Del. " & ETAValue & ", " & TheETATime1
                            Try
                                If Not reader("t_preorder") = "" Then onlineOrderDTO.t_etaProperty = "PRE-ORDER Del. " & ETAValue & ", " & reader("t_preorder")
                            Catch ex As Exception

                            End Try
                        End If
                    Catch ex As Exception
                        'rather pulls out all the time and date:
                        onlineOrderDTO.t_etaProperty = reader("t_eta")
                    End Try


                End While

            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            Return onlineOrderDTO
        End Function

        ''' <summary>
        ''' Return online order items.
        ''' </summary>
        Public Function getOrderItems(onlineOrderID As Integer) As List(Of DTO.Order.orderItemsDTO) Implements onlineOrderingDAO.getOrderItems
            Dim theQuery As String = "Select t_qty, t_product, t_productExtras, t_productPrice, t_productExtrasPrice from onlineOrderItemsElrodexIntegration where onlineOrderID = " & onlineOrderID
            Dim command As SqlCommand = New SqlCommand(theQuery, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Dim listOrderItems As List(Of DTO.Order.orderItemsDTO) = New List(Of DTO.Order.orderItemsDTO)
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    Dim itemDTO As DTO.Order.orderItemsDTO = New DTO.Order.orderItemsDTO
                    itemDTO.t_dscaProperty = reader("t_product") & vbCrLf & reader("t_productExtras").ToString.Replace("<br>", vbCrLf)
                    itemDTO.t_amtaProperty = reader("t_productPrice") + reader("t_productExtrasPrice")
                    itemDTO.t_qanaProperty = reader("t_qty")
                    listOrderItems.Add(itemDTO)
                End While
            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            Return listOrderItems
        End Function

        ''' <summary>
        ''' Capitalises the first letter of each word and leaves a single space after every word.
        ''' Runs of spaces add no empty words. Text of 30 characters or fewer becomes one row:
        ''' "extra cheese please" gives "Extra Cheese Please ".
        ''' </summary>
        Public Shared Function shrinkLabel(initialText As String) As String
            Dim finalString As String = ""
            If Not initialText = "" Then

                ' Longer text is scanned in fixed 30-character windows from 0 to 209. A word goes
                ' into the row of the window where its ending space or the end of the text falls.
                ' Rows can therefore run past 30 characters, and anything after character 209 is
                ' dropped.
                If initialText.Length > 30 Then
                    Dim fstRow As String = ""
                    Dim lastWord As String = ""
                    ' The first window flushes a word only at a space. A word that crosses
                    ' position 30 is carried in lastWord into the second row.
                    For i As Integer = 0 To 29
                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then fstRow = fstRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If
                    Next

                    Dim secondRow As String = ""
                    For i As Integer = 30 To 59
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then secondRow = secondRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        ' Reaching the end of the text flushes the last word, because no space
                        ' follows it.
                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then secondRow = secondRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    Dim thirdRow As String = ""
                    For i As Integer = 60 To 89
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then thirdRow = thirdRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then thirdRow = thirdRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    Dim fourthRow As String = ""
                    For i As Integer = 90 To 119
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then fourthRow = fourthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then fourthRow = fourthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    Dim fifthRow As String = ""
                    For i As Integer = 120 To 149
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then fifthRow = fifthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then fifthRow = fifthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    Dim sixthRow As String = ""
                    For i As Integer = 150 To 179
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then sixthRow = sixthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then sixthRow = sixthRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    Dim seventhRow As String = ""
                    For i As Integer = 180 To 209
                        If i > initialText.Length - 1 Then
                            Exit For
                        End If

                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then seventhRow = seventhRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then seventhRow = seventhRow & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next

                    ' Non-empty rows are joined with vbCrLf. Empty input returns an empty string.
                    finalString = fstRow
                    If secondRow.Length > 0 Then finalString = finalString & vbCrLf & secondRow
                    If thirdRow.Length > 0 Then finalString = finalString & vbCrLf & thirdRow
                    If fourthRow.Length > 0 Then finalString = finalString & vbCrLf & fourthRow
                    If fifthRow.Length > 0 Then finalString = finalString & vbCrLf & fifthRow
                    If sixthRow.Length > 0 Then finalString = finalString & vbCrLf & sixthRow
                    If seventhRow.Length > 0 Then finalString = finalString & vbCrLf & seventhRow
                Else
                    Dim result As String = ""
                    Dim lastWord As String = ""

                    For i As Integer = 0 To initialText.Length - 1
                        If initialText.Substring(i, 1) = " " Then
                            If Not Trim(lastWord) = "" Then result = result & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            lastWord = ""
                        Else
                            lastWord += initialText.Substring(i, 1)
                        End If

                        If i = initialText.Length - 1 Then
                            If Not Trim(lastWord) = "" Then result = result & UCase(lastWord.Substring(0, 1)) & lastWord.Substring(1, lastWord.Length - 1) & " "
                            Exit For
                        End If
                    Next
                    finalString = result
                End If
            End If
            Return finalString
        End Function

        ''' <summary>
        ''' Counts integration rows with this order ID for any store, not only this one. 0 means not
        ''' yet copied, and it is also returned on any error.
        ''' </summary>
        Public Function checkIfOrderIDinDatabase(orderID As Integer) As Integer
            Dim result As Integer
            Dim sql As String = "Select count(*) As theCount from onlineOrdersElrodexIntegration where onlineOrderID = " & orderID
            Dim command As SqlCommand = New SqlCommand(sql, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    result = reader("theCount")
                End While
            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            Return result
        End Function

        ''' <summary>
        ''' Returns today's totals as four values: cash, PayPal, credit, then account. Each value is
        ''' 0 when that group has no rows or the query fails.
        ''' </summary>
        Public Function getTillReport() As List(Of Double) Implements onlineOrderingDAO.getTillReport
            Dim dtList As New List(Of Double)
            Dim cashAmount As Double
            Dim accountAmount As Double
            Dim creditAmount As Double
            Dim paypalAmount As Double
            ' Shifts localDate by 10 hours before comparing it with this computer's current year,
            ' month and day.
            Dim sql As String = "select t_paid, isnull(SUM(t_total), 0) as orderTotal from [onlineOrdersElrodexIntegration] WHERE storeID = " & Common.Constants.DalviVia & " and YEAR(DATEADD(HOUR, 10, localDate)) = " & Now.Year & " and MONTH(DATEADD(HOUR, 10, localDate)) = " & Now.Month & " and DAY(DATEADD(HOUR, 10, localDate)) = " & Now.Day & " group by t_paid"
            Dim command As SqlCommand = New SqlCommand(sql, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    If reader("t_paid").ToString().ToUpper() = "CASH" Then
                        cashAmount = reader("orderTotal")
                    ElseIf reader("t_paid").ToString().ToUpper() = "PAYPAL" Then
                        paypalAmount = reader("orderTotal")
                    ElseIf reader("t_paid").ToString().ToUpper() = "ACCOUNT" Then
                        accountAmount = reader("orderTotal")
                    Else
                        ' Every other payment text adds into credit. "Credit Card" and "Loyalty"
                        ' both end up in this total.
                        creditAmount += reader("orderTotal")
                    End If
                End While
            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            dtList.Add(cashAmount)
            dtList.Add(paypalAmount)
            dtList.Add(creditAmount)
            dtList.Add(accountAmount)
            Return dtList
        End Function

        ''' <summary>
        ''' Returns the stored total for the order. It is 0 when no row exists or the query fails.
        ''' </summary>
        Public Function getOnlineOrderTotal(orderID As Integer) As Double Implements onlineOrderingDAO.getOnlineOrderTotal
            Dim dblTotal As Double
            Dim sql As String = "SELECT t_total FROM [onlineOrdersElrodexIntegration] where onlineOrderID = " & orderID
            Dim command As SqlCommand = New SqlCommand(sql, onlineDatabaseIntegration)
            Dim reader As SqlDataReader
            Try
                command.Connection.Open()
                reader = command.ExecuteReader()
                While reader.Read()
                    dblTotal = reader("t_total")
                End While
            Catch ex As Exception
            Finally
                command.Connection.Close()
            End Try
            Return dblTotal
        End Function

        ''' <summary>
        ''' Doubles single quotes so text can be placed inside an SQL string literal.
        ''' </summary>
        Private Shared Function sqlText(value As String) As String
            If value Is Nothing Then Return ""
            Return value.Replace("'", "''")
        End Function

#End Region

    End Class

End Namespace
