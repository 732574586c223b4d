' Shows up to four online orders from the kitchen log in four fixed boxes on the online logs
' panel, starting at the order position held in theIndex_OnlineLogs, and sends any order whose
' printed flag is 0 to its kitchen printer. doRefresh_OnlineLogs blanks the boxes through
' resetScreen_OnlineLogs, fetches every order, fills each box's labels from the order's first
' entry and lists all its items, then hands unprinted orders to printThenSetAsPrinted. That method
' reads the printer ID and docket text back from the box's own labels, so a box must be fully
' filled before it is printed. The reprint buttons resend a box's label text after a confirmation
' dialog without touching the printed flag. Per-box fields (idForBoxN, noteN) carry data from the
' refresh to the button handlers.
Imports System.Management
Imports ObbeVan.DTO.OnlineOrdering
Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rebuilds the panel from scratch on each call. With storeID 0 it only hides the panel, and if
  ''' the panel is already hidden it does nothing at all.
  ''' </summary>
  Sub doRefresh_OnlineLogs()

    If storeID = 0 Then
      'do nothing here, because the support login...
      If inner_OnlineLogs.Visible = True Then
        inner_OnlineLogs.Visible = False
        Exit Sub
      End If
    Else
      'set all values
      resetScreen_OnlineLogs()
      ' lblLogs collects the item lists of every box filled in this pass, so it is emptied before
      ' the loop appends to it.
      lblLogs.text = ""
      'pull logs for the store and and the given "id"
      Dim getOrders As ObbeVan.DAO.OnlineOrdering.onlineOrderingDAOImpl = New ObbeVan.DAO.OnlineOrdering.onlineOrderingDAOImpl()
      ' Each inner list is one order's lines; a box's header fields all come from the first entry
      ' of its inner list.
      Dim onlineOrders As List(Of List(Of onlineKitchenLogDTO))

      onlineOrders = getOrders.getOnlineOrdersKitchenLogs()

      ' The loop starts at the page position, so earlier orders are skipped. Only the first four
      ' passes match a box; any later order falls through every branch. Example: position 5 with 7
      ' orders fills boxes 1 and 2 from orders 5 and 6, while boxes 3 and 4 keep the blank state
      ' resetScreen_OnlineLogs gave them.
      For OrderCount = theIndex_OnlineLogs To onlineOrders.Count - 1
        ' A negative position always enters the loop and ends the refresh on its first pass, after
        ' every box has already been blanked.
        If theIndex_OnlineLogs < 0 Then
          Exit Sub
        End If
        If OrderCount = theIndex_OnlineLogs Then
          Dim orderID_box_1 As String = ""
          Dim items_box_1 As String = ""
          Dim theNotes As String = ""
          ' updatePrinter starts at 0 and only the first entry's printed flag changes it, so the
          ' order is printed unless that flag is nonzero.
          Dim updatePrinter As Integer
          Dim theName As String = String.Empty
          For ItemLogs = 0 To onlineOrders(OrderCount).Count - 1
            'click box 1
            Dim theItems As List(Of onlineKitchenLogDTO)
            theItems = onlineOrders(OrderCount)
            ' Only the first entry fills the header labels, enables this box's reprint and invoice
            ' buttons, and records the printer and order ID; later entries only add item lines.
            If ItemLogs = 0 Then
              lbl_inv_1_OnlineLogs.Text = "Online ID #:" & theItems.Item(0).onlineOrderIDProperty
              lbl_1_OnlineLogs.Text = theItems.Item(0).t_etaProperty & vbCrLf & "=====================" & vbCrLf
              lbl_sent_by_1_OnlineLogs.Text = theItems.Item(0).t_firstnameProperty

              btnReprint_1_OnlineLogs.Enabled = True

              btnInvoice1.Enabled = True

              lbl_time_1_OnlineLogs.Text = theItems.Item(0).t_onlineDateProperty

              ' The readable printer name goes to one label while the raw ID goes to another;
              ' printThenSetAsPrinted parses that raw ID with CInt, so it has to be written before
              ' printing below.
              displayPrinter_OnlineLogs(theItems.Item(0).t_printerIDProperty, 1)
              lbl_printer_id_1_OnlineLogs.Text = theItems.Item(0).t_printerIDProperty

              orderID_box_1 = theItems.Item(0).onlineOrderIDProperty
              updatePrinter = theItems.Item(0).t_isPrintedProperty
              ' idForBox1 is the order ID that the box 1 invoice button later copies into boxID.
              idForBox1 = theItems.Item(0).onlineOrderIDProperty
              ' Any exception while reading the first name is swallowed, leaving the name empty in
              ' the box footer, as in "Order ID#: 12 ()".
              Try
                theName = theItems.Item(0).t_firstnameProperty
              Catch ex As Exception

              End Try
              ' note1 is only written when the order has notes; resetScreen_OnlineLogs clears it
              ' first, so a note cannot carry over from an order shown earlier. It is not shown in
              ' the box and is only used by the box 1 reprint.
              If theItems.Item(0).t_notesProperty <> "" Then
                note1 = "Notes: " & theItems.Item(0).t_notesProperty
              End If

            End If
            ' Each item adds two lines: quantity and product, then its extras indented by six
            ' spaces. Example: quantity 2, product Soup, extras Bread gives "2* Soup", a line
            ' break, "      Bread", and another line break.
            items_box_1 = items_box_1 & theItems.Item(ItemLogs).t_qtyProperty & "* " & theItems.Item(ItemLogs).t_productProperty & vbCrLf & "      " & theItems.Item(ItemLogs).t_productExtrasProperty & vbCrLf
          Next
          ' Final box text: ETA line, separator, the item lines, a blank line, then the order ID
          ' and customer name in brackets.
          lbl_1_OnlineLogs.Text = lbl_1_OnlineLogs.Text & items_box_1 & vbCrLf & theNotes & "Order ID#: " & orderID_box_1 & " (" & theName & ")"
          'print "printed is 0
          If updatePrinter = 0 Then
            ' Printing comes after the box text is complete, because the docket is built from this
            ' label's text rather than from the order data.
            printThenSetAsPrinted(1, orderID_box_1)
          End If

          ' The log label gets only the item lines, without the header or footer the box shows.
          lblLogs.Text &= items_box_1 & vbCrLf

        ElseIf OrderCount = theIndex_OnlineLogs + 1 Then
          ' Box 2 repeats the box 1 steps with its own labels, buttons, idForBox2 and note2, for
          ' the order one place after the page position.
          Dim orderID_box_2 As String = ""
          Dim items_box_2 As String = ""
          Dim theNotes As String = ""
          Dim updatePrinter As Integer
          Dim theName As String = String.Empty
          For ItemLogs = 0 To onlineOrders(OrderCount).Count - 1
            'click box 2
            Dim theItems As List(Of onlineKitchenLogDTO)
            theItems = onlineOrders(OrderCount)
            If ItemLogs = 0 Then
              lbl_inv_2_OnlineLogs.Text = "Online ID #:" & theItems.Item(0).onlineOrderIDProperty
              lbl_2_OnlineLogs.Text = theItems.Item(0).t_etaProperty & vbCrLf & "=====================" & vbCrLf

              lbl_sent_by_2_OnlineLogs.Text = theItems.Item(0).t_firstnameProperty

              btnReprint_2_OnlineLogs.Enabled = True

              btnInvoice2.Enabled = True

              lbl_time_2_OnlineLogs.Text = theItems.Item(0).t_onlineDateProperty

              ' The raw printer ID label must be written before printThenSetAsPrinted(2, ...)
              ' reads it back.
              displayPrinter_OnlineLogs(theItems.Item(0).t_printerIDProperty, 2)
              lbl_printer_id_2_OnlineLogs.Text = theItems.Item(0).t_printerIDProperty
              orderID_box_2 = theItems.Item(0).onlineOrderIDProperty
              updatePrinter = theItems.Item(0).t_isPrintedProperty
              idForBox2 = theItems.Item(0).onlineOrderIDProperty
              Try
                theName = theItems.Item(0).t_firstnameProperty
              Catch ex As Exception

              End Try
              If theItems.Item(0).t_notesProperty <> "" Then
                note2 = "Notes: " & theItems.Item(0).t_notesProperty
              End If

            End If
            items_box_2 = items_box_2 & theItems.Item(ItemLogs).t_qtyProperty & "* " & theItems.Item(ItemLogs).t_productProperty & vbCrLf & "      " & theItems.Item(ItemLogs).t_productExtrasProperty & vbCrLf
          Next

          lbl_2_OnlineLogs.Text = lbl_2_OnlineLogs.Text & items_box_2 & vbCrLf & theNotes & "Order ID#: " & orderID_box_2 & " (" & theName & ")"
          'print "printed is 0
          If updatePrinter = 0 Then
            ' Called only after the box 2 text is complete, since the docket is copied from that
            ' label.
            printThenSetAsPrinted(2, orderID_box_2)
          End If
          lblLogs.Text &= items_box_2 & vbCrLf


        ElseIf OrderCount = theIndex_OnlineLogs + 2 Then
          ' Box 3 follows the same steps for the order two places after the page position, using
          ' idForBox3 and note3.
          Dim orderID_box_3 As String = ""
          Dim items_box_3 As String = ""
          Dim theNotes As String = ""
          Dim updatePrinter As Integer
          Dim theName As String = String.Empty
          For ItemLogs = 0 To onlineOrders(OrderCount).Count - 1
            'click box 3
            Dim theItems As List(Of onlineKitchenLogDTO)
            theItems = onlineOrders(OrderCount)
            If ItemLogs = 0 Then
              lbl_inv_3_OnlineLogs.Text = "Online ID #:" & theItems.Item(0).onlineOrderIDProperty
              lbl_3_OnlineLogs.Text = theItems.Item(0).t_etaProperty & vbCrLf & "=====================" & vbCrLf

              lbl_sent_by_3_OnlineLogs.Text = theItems.Item(0).t_firstnameProperty

              btnReprint_3_OnlineLogs.Enabled = True

              btnInvoice3.Enabled = True

              lbl_time_3_OnlineLogs.Text = theItems.Item(0).t_onlineDateProperty

              displayPrinter_OnlineLogs(theItems.Item(0).t_printerIDProperty, 3)
              lbl_printer_id_3_OnlineLogs.Text = theItems.Item(0).t_printerIDProperty
              orderID_box_3 = theItems.Item(0).onlineOrderIDProperty
              updatePrinter = theItems.Item(0).t_isPrintedProperty
              idForBox3 = theItems.Item(0).onlineOrderIDProperty
              Try
                theName = theItems.Item(0).t_firstnameProperty
              Catch ex As Exception

              End Try
              If theItems.Item(0).t_notesProperty <> "" Then
                note3 = "Notes: " & theItems.Item(0).t_notesProperty
              End If

            End If
            items_box_3 = items_box_3 & theItems.Item(ItemLogs).t_qtyProperty & "* " & theItems.Item(ItemLogs).t_productProperty & vbCrLf & "      " & theItems.Item(ItemLogs).t_productExtrasProperty & vbCrLf
          Next
          lbl_3_OnlineLogs.Text = lbl_3_OnlineLogs.Text & items_box_3 & vbCrLf & theNotes & "Order ID#: " & orderID_box_3 & " (" & theName & ")"

          'print "printed is 0
          If updatePrinter = 0 Then
            ' Prints box 3 from its finished label text and its printer ID label.
            printThenSetAsPrinted(3, orderID_box_3)
          End If
          lblLogs.Text &= items_box_3 & vbCrLf

        ElseIf OrderCount = theIndex_OnlineLogs + 3 Then
          ' Box 4 follows the same steps for the order three places after the page position, using
          ' idForBox4 and note4.
          Dim orderID_box_4 As String = ""
          Dim items_box_4 As String = ""
          Dim theNotes As String = ""
          Dim updatePrinter As Integer
          Dim theName As String = String.Empty
          For ItemLogs = 0 To onlineOrders(OrderCount).Count - 1
            'click box 4
            Dim theItems As List(Of onlineKitchenLogDTO)
            theItems = onlineOrders(OrderCount)
            If ItemLogs = 0 Then
              lbl_inv_4_OnlineLogs.Text = "Online ID #:" & theItems.Item(0).onlineOrderIDProperty
              lbl_4_OnlineLogs.Text = theItems.Item(0).t_etaProperty & vbCrLf & "=====================" & vbCrLf

              lbl_sent_by_4_OnlineLogs.Text = theItems.Item(0).t_firstnameProperty

              btnReprint_4_OnlineLogs.Enabled = True

              btnInvoice4.Enabled = True

              lbl_time_4_OnlineLogs.Text = theItems.Item(0).t_onlineDateProperty

              displayPrinter_OnlineLogs(theItems.Item(0).t_printerIDProperty, 4)
              lbl_printer_id_4_OnlineLogs.Text = theItems.Item(0).t_printerIDProperty
              orderID_box_4 = theItems.Item(0).onlineOrderIDProperty
              updatePrinter = theItems.Item(0).t_isPrintedProperty
              idForBox4 = theItems.Item(0).onlineOrderIDProperty
              Try
                theName = theItems.Item(0).t_firstnameProperty
              Catch ex As Exception

              End Try
              If theItems.Item(0).t_notesProperty <> "" Then
                note4 = "Notes: " & theItems.Item(0).t_notesProperty
              End If

            End If
            items_box_4 = items_box_4 & theItems.Item(ItemLogs).t_qtyProperty & "* " & theItems.Item(ItemLogs).t_productProperty & vbCrLf & "      " & theItems.Item(ItemLogs).t_productExtrasProperty & vbCrLf
          Next
          lbl_4_OnlineLogs.Text = lbl_4_OnlineLogs.Text & items_box_4 & vbCrLf & theNotes & "Order ID#: " & orderID_box_4 & " (" & theName & ")"
          'print "printed is 0
          If updatePrinter = 0 Then
            ' Prints box 4 from its finished label text and its printer ID label.
            printThenSetAsPrinted(4, orderID_box_4)
          End If
          lblLogs.Text &= items_box_4 & vbCrLf
        End If

      Next
    End If

  End Sub
  ''' <summary>
  ''' Reset all controls on the screen
  ''' </summary>
  Sub resetScreen_OnlineLogs()
    ' Notes are cleared because the refresh only overwrites a note when the new order has one.
    note1 = ""
    note2 = ""
    note3 = ""
    note4 = ""
    ' All buttons start disabled so only boxes that receive an order in this refresh become
    ' clickable.
    btnInvoice1.Enabled = False
    btnInvoice2.Enabled = False
    btnInvoice3.Enabled = False
    btnInvoice4.Enabled = False
    lbl_inv_1_OnlineLogs.Text = ""
    lbl_1_OnlineLogs.Text = ""
    lbl_time_1_OnlineLogs.Text = ""
    lbl_sent_by_1_OnlineLogs.Text = ""
    ' Only the printer name labels are blanked here; the raw printer ID labels keep whatever text
    ' the last refresh wrote.
    lbl_printer_1_OnlineLogs.Text = ""
    btnReprint_1_OnlineLogs.Enabled = False

    lbl_inv_2_OnlineLogs.Text = ""
    lbl_2_OnlineLogs.Text = ""
    lbl_time_2_OnlineLogs.Text = ""
    lbl_sent_by_2_OnlineLogs.Text = ""
    lbl_printer_2_OnlineLogs.Text = ""
    btnReprint_2_OnlineLogs.Enabled = False

    lbl_inv_3_OnlineLogs.Text = ""
    lbl_3_OnlineLogs.Text = ""
    lbl_time_3_OnlineLogs.Text = ""
    lbl_sent_by_3_OnlineLogs.Text = ""
    lbl_printer_3_OnlineLogs.Text = ""
    btnReprint_3_OnlineLogs.Enabled = False

    lbl_inv_4_OnlineLogs.Text = ""
    lbl_4_OnlineLogs.Text = ""
    lbl_time_4_OnlineLogs.Text = ""
    lbl_sent_by_4_OnlineLogs.Text = ""
    lbl_printer_4_OnlineLogs.Text = ""
    btnReprint_4_OnlineLogs.Enabled = False
  End Sub
  ''' <summary>
  ''' Displays the name of the Printer being used by the Batch.
  ''' </summary>
  Sub displayPrinter_OnlineLogs(printerID As Integer, fromBox As Integer)
    ' whichLabel starts as a new Label that is not on the form, so a fromBox outside 1 to 4 writes
    ' the name where it is never seen.
    Dim whichLabel As New Label
    If fromBox = 1 Then
      whichLabel = lbl_printer_1_OnlineLogs
    ElseIf fromBox = 2 Then
      whichLabel = lbl_printer_2_OnlineLogs
    ElseIf fromBox = 3 Then
      whichLabel = lbl_printer_3_OnlineLogs
    ElseIf fromBox = 4 Then
      whichLabel = lbl_printer_4_OnlineLogs
    End If
    ' The stored ID is shifted down by one before matching. Example: ID 0 becomes -1 and shows
    ' "LOCAL"; ID 1 shows T_printerNameProperty; ID 2 the bar printer option; ID 3 the pizza
    ' option; IDs 4 to 8 the options for printers A to E. Any other ID leaves the label unchanged,
    ' which after a reset is blank.
    printerID = printerID - 1
    Select Case printerID
      Case -1
        whichLabel.Text = "LOCAL"
      Case 0
        whichLabel.Text = (Common.Constants.optionsDTO.T_printerNameProperty)
      Case 1
        whichLabel.Text = (Common.Constants.optionsDTO.T_sentToPrinterBarProperty)
      Case 2
        whichLabel.Text = (Common.Constants.optionsDTO.T_sentToPrinterPizzaProperty)
      Case 3
        whichLabel.Text = (Common.Constants.optionsDTO.t_printerAProperty)
      Case 4
        whichLabel.Text = (Common.Constants.optionsDTO.t_printerBProperty)
      Case 5
        whichLabel.Text = (Common.Constants.optionsDTO.t_printerCProperty)
      Case 6
        whichLabel.Text = (Common.Constants.optionsDTO.t_printerDProperty)
      Case 7
        whichLabel.Text = (Common.Constants.optionsDTO.t_printerEProperty)

    End Select
  End Sub
  ''' <summary>
  ''' Sets the Order as printed after successfully sending the print.
  ''' </summary>
  Sub printThenSetAsPrinted(theIndex As Integer, orderID As Integer)
    ' One DAO instance serves both the remote and the local printed flag updates at the end.
    Dim doSetPrinted As ObbeVan.DAO.OnlineOrdering.onlineOrderingDAOImpl
    doSetPrinted = New ObbeVan.DAO.OnlineOrdering.onlineOrderingDAOImpl
    ' A theIndex other than 1 to 4 skips every branch, so nothing is printed yet the order still
    ' reaches the marking steps below.
    If theIndex = 1 Then
      Dim whichLabel As Label
      Dim GOTPrinterID As Integer
      ' CInt throws if this label does not hold a number, so the refresh must have filled this box
      ' before the call.
      GOTPrinterID = CInt(lbl_printer_id_1_OnlineLogs.Text)

      whichLabel = lbl_1_OnlineLogs
      Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
      Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
      ' The order ID goes in the docket's ServerBy field; reprints put their own fixed text there
      ' instead.
      receiptDt.ServerByProperty = orderID
      ' "HH:mm tt" gives a 24-hour time with an AM/PM designator, for example "14:05 PM".
      receiptDt.T_notesProperty = "Printed: " & Now.ToString("HH:mm tt")
      receiptDt.LineGapProperty = ""
      ' Real line breaks become the literal characters backslash r backslash n and each single
      ' quote is doubled; the print routine receives the docket text in this escaped form.
      receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''")
      receiptDt.T_dateProperty = ""
      receiptDcol.Add(receiptDt)

      ' printReceipt_DTO is shared state on Common.doPrint and must be set just before
      ' printReceipt_Kitchen, which takes only the printer ID.
      Common.doPrint.printReceipt_DTO = receiptDcol
      If Common.doPrint.printReceipt_Kitchen(GOTPrinterID) = 0 Then Exit Sub
    ElseIf theIndex = 2 Then
      ' Boxes 2 to 4 build the same one-entry docket from their own printer ID label and box
      ' label.
      Dim whichLabel As Label
      Dim GOTPrinterID As Integer
      GOTPrinterID = CInt(lbl_printer_id_2_OnlineLogs.Text)

      whichLabel = lbl_2_OnlineLogs
      Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
      Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
      receiptDt.ServerByProperty = orderID
      receiptDt.T_notesProperty = "Printed: " & Now.ToString("HH:mm tt")
      receiptDt.LineGapProperty = ""
      receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''")
      receiptDt.T_dateProperty = ""
      receiptDcol.Add(receiptDt)

      Common.doPrint.printReceipt_DTO = receiptDcol
      If Common.doPrint.printReceipt_Kitchen(GOTPrinterID) = 0 Then Exit Sub

    ElseIf theIndex = 3 Then
      Dim whichLabel As Label
      Dim GOTPrinterID As Integer
      GOTPrinterID = CInt(lbl_printer_id_3_OnlineLogs.Text)

      whichLabel = lbl_3_OnlineLogs
      Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
      Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
      receiptDt.ServerByProperty = orderID
      receiptDt.T_notesProperty = "Printed: " & Now.ToString("HH:mm tt")
      receiptDt.LineGapProperty = ""
      receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''")
      receiptDt.T_dateProperty = ""
      receiptDcol.Add(receiptDt)

      Common.doPrint.printReceipt_DTO = receiptDcol
      If Common.doPrint.printReceipt_Kitchen(GOTPrinterID) = 0 Then Exit Sub
    ElseIf theIndex = 4 Then
      Dim whichLabel As Label
      Dim GOTPrinterID As Integer
      GOTPrinterID = CInt(lbl_printer_id_4_OnlineLogs.Text)

      whichLabel = lbl_4_OnlineLogs
      Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
      Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
      receiptDt.ServerByProperty = orderID
      receiptDt.T_notesProperty = "Printed: " & Now.ToString("HH:mm tt")
      receiptDt.LineGapProperty = ""
      receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''")
      receiptDt.T_dateProperty = ""
      receiptDcol.Add(receiptDt)

      Common.doPrint.printReceipt_DTO = receiptDcol
      If Common.doPrint.printReceipt_Kitchen(GOTPrinterID) = 0 Then Exit Sub

    End If
    ' The order is marked printed only after the docket went out. If printing failed, the Exit Sub
    ' above leaves it unmarked, and the next refresh prints it again.
    doSetPrinted.setOrderAsPrinted(orderID)
    'update local DB
    If Common.Constants.isSQLInstalled = 1 Then
      ' A local copy of the order is also marked when isSQLInstalled is 1, and only after the
      ' remote update has run.
      doSetPrinted.setOrderAsPrintedLocal(orderID)
    End If

  End Sub
  ''' <summary>
  ''' Reprints box 1 on request. The panel is disabled while the modal confirmation dialog is open
  ''' and re-enabled whatever the answer; returnClick 2 cancels and any other value goes ahead.
  ''' </summary>
  Private Sub btnReprint_1_OnlineLogs_Click(sender As Object, e As EventArgs) Handles btnReprint_1_OnlineLogs.Click

    inner_OnlineLogs.Enabled = False

    frmError.lblError.Text = "You are about to resend this order to the " & lbl_printer_1_OnlineLogs.Text & " Printer." & vbCrLf & "Are you sure?"
    frmError.ShowDialog()
    inner_OnlineLogs.Enabled = True
    If frmError.returnClick = 2 Then
      Exit Sub
    End If
    Dim whichLabel As Label
    Dim GOTPrinterID As Integer
    ' CInt needs the raw printer ID the last refresh wrote for box 1.
    GOTPrinterID = CInt(lbl_printer_id_1_OnlineLogs.Text)

    whichLabel = lbl_1_OnlineLogs
    Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
    Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
    ' Unlike the automatic print, ServerBy holds fixed reprint text, the docket gets a trailing
    ' escaped line break, and note1 goes in the date field.
    receiptDt.ServerByProperty = "Reprinted by: Administrator"
    receiptDt.T_notesProperty = "Reprinted: " & Now.ToString("HH:mm tt")
    receiptDt.LineGapProperty = ""
    receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''") & "\r\n"
    receiptDt.T_dateProperty = note1
    receiptDcol.Add(receiptDt)

    Common.doPrint.printReceipt_DTO = receiptDcol
    ' The return value is ignored: a reprint never changes the printed flag, whether or not the
    ' printer accepted it.
    Common.doPrint.printReceipt_Kitchen(GOTPrinterID)

  End Sub

  ''' <summary>
  ''' Same confirmation and reprint steps as box 1, using box 2's printer labels, its text and
  ''' note2.
  ''' </summary>
  Private Sub btnReprint_2_OnlineLogs_Click(sender As Object, e As EventArgs) Handles btnReprint_2_OnlineLogs.Click

    inner_OnlineLogs.Enabled = False
    frmError.lblError.Text = "You are about to resend this order to the " & lbl_printer_2_OnlineLogs.Text & " Printer." & vbCrLf & "Are you sure?"
    frmError.ShowDialog()
    inner_OnlineLogs.Enabled = True
    If frmError.returnClick = 2 Then
      Exit Sub
    End If
    Dim whichLabel As Label
    Dim GOTPrinterID As Integer
    GOTPrinterID = CInt(lbl_printer_id_2_OnlineLogs.Text)

    whichLabel = lbl_2_OnlineLogs
    Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
    Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
    receiptDt.ServerByProperty = "Reprinted by: Administrator"
    receiptDt.T_notesProperty = "Reprinted: " & Now.ToString("HH:mm tt")
    receiptDt.LineGapProperty = ""
    receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''") & "\r\n"
    receiptDt.T_dateProperty = note2
    receiptDcol.Add(receiptDt)

    Common.doPrint.printReceipt_DTO = receiptDcol
    ' As with box 1, the print result is not checked and no flag is updated.
    Common.doPrint.printReceipt_Kitchen(GOTPrinterID)

  End Sub

  ''' <summary>
  ''' Same confirmation and reprint steps as box 1, using box 3's printer labels, its text and
  ''' note3.
  ''' </summary>
  Private Sub btnReprint_3_OnlineLogs_Click(sender As Object, e As EventArgs) Handles btnReprint_3_OnlineLogs.Click
    inner_OnlineLogs.Enabled = False
    frmError.lblError.Text = "You are about to resend this order to the " & lbl_printer_3_OnlineLogs.Text & " Printer." & vbCrLf & "Are you sure?"
    frmError.ShowDialog()
    inner_OnlineLogs.Enabled = True
    If frmError.returnClick = 2 Then
      Exit Sub
    End If
    Dim whichLabel As Label
    Dim GOTPrinterID As Integer
    GOTPrinterID = CInt(lbl_printer_id_3_OnlineLogs.Text)

    whichLabel = lbl_3_OnlineLogs
    Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
    Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
    receiptDt.ServerByProperty = "Reprinted by: Administrator"
    receiptDt.T_notesProperty = "Reprinted: " & Now.ToString("HH:mm tt")
    receiptDt.LineGapProperty = ""
    receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''") & "\r\n"
    receiptDt.T_dateProperty = note3
    receiptDcol.Add(receiptDt)

    Common.doPrint.printReceipt_DTO = receiptDcol
    ' The print result is ignored here too; reprinting never marks or unmarks the order.
    Common.doPrint.printReceipt_Kitchen(GOTPrinterID)
  End Sub

  ''' <summary>
  ''' Same confirmation and reprint steps as box 1, using box 4's printer labels, its text and
  ''' note4.
  ''' </summary>
  Private Sub btnReprint_4_OnlineLogs_Click(sender As Object, e As EventArgs) Handles btnReprint_4_OnlineLogs.Click
    inner_OnlineLogs.Enabled = False
    frmError.lblError.Text = "You are about to resend this order to the " & lbl_printer_4_OnlineLogs.Text & " Printer." & vbCrLf & "Are you sure?"
    frmError.ShowDialog()
    inner_OnlineLogs.Enabled = True

    If frmError.returnClick = 2 Then
      Exit Sub
    End If
    Dim whichLabel As Label
    Dim GOTPrinterID As Integer
    GOTPrinterID = CInt(lbl_printer_id_4_OnlineLogs.Text)

    whichLabel = lbl_4_OnlineLogs
    Dim receiptDcol As New List(Of ObbeVan.DTO.Printing.printOrderSmallDTO)
    Dim receiptDt As New ObbeVan.DTO.Printing.printOrderSmallDTO
    receiptDt.ServerByProperty = "Reprinted by: Administrator"
    receiptDt.T_notesProperty = "Reprinted: " & Now.ToString("HH:mm tt")
    receiptDt.LineGapProperty = ""
    receiptDt.TheLineProperty = whichLabel.Text.Replace(vbCrLf, "\r\n").Replace("'", "''") & "\r\n"
    receiptDt.T_dateProperty = note4
    receiptDcol.Add(receiptDt)

    Common.doPrint.printReceipt_DTO = receiptDcol
    ' The print result is ignored, so a failed reprint leaves no trace in the order's printed
    ' flag.
    Common.doPrint.printReceipt_Kitchen(GOTPrinterID)

  End Sub

  ''' <summary>
  ''' boxID is set from the order ID recorded for box 1 at the last refresh, before
  ''' doLoadPayDalviVia is called.
  ''' </summary>
  Private Sub btnInvoice1_Click(sender As Object, e As EventArgs) Handles btnInvoice1.Click
    boxID = idForBox1
    doLoadPayDalviVia()


  End Sub

End Class
