Imports ObbeVan.Common
Imports ObbeVan.DTO.Printing
Imports ObbeVan.DTO.RenroViaForTakeaway

''' <summary>
''' The kitchen docket's routing and font rules in doPrint.printReceipt_Kitchen.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Resets the printer output and the shared settings that printReceipt_Kitchen reads. These are
    ''' the front printer FOH, the bar printer (BAR unless given), PIZZA and printers A to E, plus
    ''' the business name and font setting that choose the docket font.
    ''' </summary>
    Private Shared Sub Setup(Optional business As String = "Obbe Van Takeaway", Optional font As Integer = 12, Optional bar As String = "BAR")
        ClearPrinters()
        Constants.optionsDTO = New optionsDTO With {.T_printerNameProperty = "FOH", .T_sentToPrinterBarProperty = bar, .T_sentToPrinterPizzaProperty = "PIZZA",
            .t_printerAProperty = "A", .t_printerBProperty = "B", .t_printerCProperty = "C", .t_printerDProperty = "D", .t_printerEProperty = "E"}
        Constants.invoiceDTO = New invoiceDTO With {.t_businessNameProperty = business}
        Constants.otherSettings.t_fontProperty = font
    End Sub

    Private Shared Sub PrintDocket(line As String, printerID As Integer)
        ' The kitchen print reads its lines from the shared printReceipt_DTO list, so each docket
        ' is one entry set there just before printing.
        doPrint.printReceipt_DTO = New List(Of printOrderSmallDTO) From {New printOrderSmallDTO With {.TheLineProperty = line}}
        doPrint.printReceipt_Kitchen(printerID)
    End Sub

    <Fact>
    Public Sub ADocketForPrinterOneGoesToTheBarPrinter()
        Setup()
        ' VB strings have no escapes, so this text holds a literal backslash-r-backslash-n and a
        ' doubled apostrophe. The docket shows a real line break and a single apostrophe instead.
        PrintDocket("2* Pad Thai\r\nOrder ID#: 5 (Joe''s)", 1)
        Dim docket = Printed("BAR")
        Assert.Contains("{@theLines}" & vbLf & "2* Pad Thai" & vbLf & "Order ID#: 5 (Joe's)", docket)
        ' With Obbe Van Takeaway and font setting 12, the docket text is 9pt.
        Assert.Contains("txt7 font: 9pt", docket)
    End Sub

    <Theory>
    <InlineData(0, "FOH")>
    <InlineData(2, "PIZZA")>
    <InlineData(7, "E")>
    <InlineData(9, "default")>
    Public Sub EachPrinterIDGoesToItsPrinter(printerID As Integer, printer As String)
        ' Printer ID 0 goes to the front printer, 1 to BAR, 2 to PIZZA and 7 to E. An ID with no
        ' printer, such as 9, goes to the default printer.
        Setup()
        PrintDocket("1* Rice", printerID)
        Assert.Contains("1* Rice", Printed(printer))
    End Sub

    <Theory>
    <InlineData("NETWORK")>
    <InlineData("")>
    Public Sub ANetworkOrEmptyPrinterNameKeepsTheDefaultPrinter(bar As String)
        ' When the bar printer's name is NETWORK or empty, the docket falls back to the default
        ' printer.
        Setup(bar:=bar)
        PrintDocket("1* Rice", 1)
        Assert.Contains("1* Rice", Printed("default"))
    End Sub

    <Theory>
    <InlineData("", 1)>
    <InlineData("1* Rice", -1)>
    Public Sub AnEmptyDocketOrPrinterMinusOnePrintsNothing(line As String, printerID As Integer)
        Setup()
        PrintDocket(line, printerID)
        ' Setup deleted the printers folder, so its absence shows that nothing reached any
        ' printer.
        Assert.False(Directory.Exists(Path.Combine(Folder, "printers")))
    End Sub

    <Theory>
    <InlineData("Young Mandarin", 12, "15pt")>
    <InlineData("Volcano Grill", 10, "7pt")>
    <InlineData("Caltex Ashgrove", 16, "10pt")>
    <InlineData("Obbe Van Takeaway", 15, "12pt")>
    <InlineData("Obbe Van Takeaway", 10, "9pt")>
    Public Sub TheDocketFontFollowsTheBusinessAndFontSetting(business As String, font As Integer, size As String)
        ' The size depends on the business name together with the font setting. Obbe Van Takeaway
        ' gives 12pt at 15 but 9pt at 10, while Young Mandarin gives 15pt at 12.
        Setup(business, font)
        PrintDocket("1* Rice", 1)
        Assert.Contains("txt7 font: " & size, Printed("BAR"))
    End Sub
End Class
