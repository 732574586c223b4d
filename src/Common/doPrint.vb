' Sends order data to printers through Crystal Reports. Callers fill the shared printReceipt_DTO
' list, then call printReceipt for a receipt or printReceipt_Kitchen for a docket, while
' printToZebraPrinter prints a list passed in directly. The receipt and kitchen methods rewrite
' formula text from the first list entry. The kitchen and label methods choose a printer name from
' Constants.optionsDTO by a numeric ID. Constants.optionsDTO and Constants.invoiceDTO must be
' assigned before the kitchen method runs, or it fails inside its Try and returns 0.
Imports System.IO
Imports ObbeVan.DTO.Printing
Namespace Common
Public Class doPrint
    ''' <summary>
    ''' Shared by printReceipt and printReceipt_Kitchen, which bind the whole list as report data
    ''' but take formula text from entry 0 only; it is never cleared here, so callers replace its
    ''' contents between jobs.
    ''' </summary>
    Public Shared printReceipt_DTO As New List(Of printOrderSmallDTO)


    ''' <summary>
    ''' Appends one line to a fixed log file, stamped with the current time, and writes a header
    ''' line first when the file is new.
    ''' </summary>
    Public Shared Sub addLogs(log As String)
        Dim path As String = "C:/ElrodexPOS/DalviVia/logs.txt"

        ' File creation sits outside the Try, so a failure here (for example a missing folder)
        ' reaches the caller, while a failed append below is ignored.
        If File.Exists(path) = False Then
            'Create the log file if it doesn't exist
            Using sw As StreamWriter = File.CreateText(path)
                sw.WriteLine("File created at " & Now & vbNewLine)
            End Using
        End If

        Try
            ' The final True appends rather than overwrites, and Now is formatted with the current
            ' culture.
            My.Computer.FileSystem.WriteAllText(path, log & " at " & Now & vbNewLine, True)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the report's own printer, since no PrinterName is set, and indexes entry 0 with no
    ''' count check, so an empty list throws into the Catch below.
    ''' </summary>
    Public Shared Function printReceipt() As Integer
        Try
            Using printOrderSmallReceipt As New printOrderSmall
                printOrderSmallReceipt.SetDataSource(printReceipt_DTO)
                ' VB does not process escapes, so "\r\n" matches the literal four characters; the
                ' text becomes a quoted Crystal formula with chr(10) breaks, e.g. Soup\r\nRice
                ' becomes 'Soup' + chr(10) + 'Rice'.
                printOrderSmallReceipt.DataDefinition.FormulaFields(1).Text = "'" & printReceipt_DTO(0).TheLineProperty.Replace("\r\n", "' + chr(10) + '") & "'"

                ' FormulaFields are addressed by position, so indexes 0, 1 and 2 rely on the
                ' formula order defined in the report.
                printOrderSmallReceipt.DataDefinition.FormulaFields(0).Text = "'" & printReceipt_DTO(0).TheLinePriceProperty.Replace("\r\n", "' + chr(10) + '") & "'"

                ' Fetched before the visibility check so the offer field can be collapsed together
                ' with the line; a missing object name throws into the Catch.
                Dim offerField As CrystalDecisions.CrystalReports.Engine.FieldObject = printOrderSmallReceipt.ReportDefinition.ReportObjects("t_dockerOffer")
                ' Single quotes are doubled first so an apostrophe cannot end the formula literal,
                ' e.g. Joe's becomes 'Joe''s'.
                printOrderSmallReceipt.DataDefinition.FormulaFields(2).Text = "'" & printReceipt_DTO(0).t_docketInformationProperty.Replace("'", "''").Replace("\r\n", "' + chr(10) + '") & "'"

                ' A value of 0 hides the separator and the offer text by shrinking both to zero
                ' width rather than removing them.
                If printReceipt_DTO(0).t_lineVisibleProperty = 0 Then
                    Dim line As CrystalDecisions.CrystalReports.Engine.LineObject = printOrderSmallReceipt.ReportDefinition.ReportObjects("Line1")
                    line.Right = 0
                    offerField.Width = 0
                End If
                ' Prints one uncollated copy with a page range of 0 to 2.
                printOrderSmallReceipt.PrintToPrinter(1, False, 0, 2)
            End Using
        Catch ex As Exception
            ' Every failure in the Try, including a data or index error, is reported through this
            ' Crystal installation dialog, followed by the raw message and stack trace.
            frmInformation.lblInformation.Text = "It seems that Crystal Report isn't installed properly (Error: " & ex.Message & "." & vbCrLf & vbCrLf & "Click OK to download/install Crystal Report from the" & vbCrLf & "ELRODEX POS website && fix this problem." & vbCrLf & vbCrLf & "(Exit ELRODEX POS, restart after installation is complete!)"
            frmInformation.ShowDialog()
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Function

    ''' <summary>
    ''' Prints nothing when the list is empty or the first line text is empty, or for printer ID -1.
    ''' Returns 1 when no error came up; any error is swallowed and 0 is returned, so the caller
    ''' knows the docket did not go out.
    ''' </summary>
    Public Shared Function printReceipt_Kitchen(printerID As Integer) As Integer
        Try
            If printReceipt_DTO.Count > 0 Then
                If printReceipt_DTO(0).TheLineProperty <> "" Then
                    ' The report is disposed at End Using even when printing throws.
                    Using printOrderSmallKitchenReceipt As New printOrderSmallKitchen
                        printOrderSmallKitchenReceipt.SetDataSource(printReceipt_DTO)
                        ' This text object receives the font changes below; only the first
                        ' business-name rule that matches applies.
                        Dim linesText As CrystalDecisions.CrystalReports.Engine.TextObject = printOrderSmallKitchenReceipt.ReportDefinition.ReportObjects("txt7")
                        printOrderSmallKitchenReceipt.DataDefinition.FormulaFields(0).Text = "'" & printReceipt_DTO(0).TheLineProperty.Replace("\r\n", "' + chr(10) + '") & "'"
                        ' Adds 6 points, e.g. 10 becomes 16, keeping the current style.
                        If Constants.invoiceDTO.t_businessNameProperty.ToUpper.Contains("YOUNG MANDARIN") Then
                            Dim theFontSize As Single = linesText.Font.Size
                            theFontSize = theFontSize + 6
                            linesText.ApplyFont(New Font(linesText.Font.Name, theFontSize, linesText.Font.Style, linesText.Font.Unit))
                        ElseIf Constants.invoiceDTO.t_businessNameProperty.ToUpper.Contains("VOLCANO") Or Constants.invoiceDTO.t_businessNameProperty.ToUpper.Contains("DISTILLERY WOODFIRE") Or Constants.invoiceDTO.t_businessNameProperty.ToUpper.Contains("SHANGHAI NOOO DUMPLING CHAT") Then
                            Dim theFontSize As Single = linesText.Font.Size
                            ' Offsets the size by the font setting minus 12, so it can shrink:
                            ' with a base of 10, a setting of 14 gives 12 and a setting of 9 gives
                            ' 7; the style is forced to Regular.
                            theFontSize = theFontSize + (Constants.otherSettings.t_fontProperty - 12)
                            linesText.ApplyFont(New Font(linesText.Font.Name, theFontSize, FontStyle.Regular, linesText.Font.Unit))
                        ElseIf Constants.invoiceDTO.t_businessNameProperty.ToUpper.Contains("CALTEX") Then
                            ' Sets a fixed 10 points whatever the setting.
                            Dim theFontSize As Single = 10
                            linesText.ApplyFont(New Font(linesText.Font.Name, theFontSize, linesText.Font.Style, linesText.Font.Unit))
                        ElseIf Constants.otherSettings.t_fontProperty > 12 Then
                            Dim theFontSize As Single = linesText.Font.Size
                            theFontSize = theFontSize + (Constants.otherSettings.t_fontProperty - 12)
                            linesText.ApplyFont(New Font(linesText.Font.Name, theFontSize, linesText.Font.Style, linesText.Font.Unit))
                        End If
                        ' An empty or "NETWORK" setting leaves the report's own printer in place. IDs
                        ' outside 0 to 7 also keep it, and the docket still prints below; -1 prints
                        ' nothing.
                        If printerID = 0 Then '0 = FOH printer
                            If UCase(Constants.optionsDTO.T_printerNameProperty) <> "NETWORK" And UCase(Constants.optionsDTO.T_printerNameProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_printerNameProperty
                            End If
                        ElseIf printerID = 1 Then '1 = BAR printer
                            If UCase(Constants.optionsDTO.T_sentToPrinterBarProperty) <> "NETWORK" And UCase(Constants.optionsDTO.T_sentToPrinterBarProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_sentToPrinterBarProperty
                            End If
                        ElseIf printerID = 2 Then '2 = PIZZA printer
                            If UCase(Constants.optionsDTO.T_sentToPrinterPizzaProperty) <> "NETWORK" And UCase(Constants.optionsDTO.T_sentToPrinterPizzaProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_sentToPrinterPizzaProperty
                            End If
                        ElseIf printerID = 3 Then '3 = A printer
                            If UCase(Constants.optionsDTO.t_printerAProperty) <> "NETWORK" And UCase(Constants.optionsDTO.t_printerAProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerAProperty
                            End If
                        ElseIf printerID = 4 Then '4 = B printer
                            If UCase(Constants.optionsDTO.t_printerBProperty) <> "NETWORK" And UCase(Constants.optionsDTO.t_printerBProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerBProperty
                            End If
                        ElseIf printerID = 5 Then '5 = C printer
                            If UCase(Constants.optionsDTO.t_printerCProperty) <> "NETWORK" And UCase(Constants.optionsDTO.t_printerCProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerCProperty
                            End If
                        ElseIf printerID = 6 Then '6 = D printer
                            If UCase(Constants.optionsDTO.t_printerDProperty) <> "NETWORK" And UCase(Constants.optionsDTO.t_printerDProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerDProperty
                            End If
                        ElseIf printerID = 7 Then '7 = E printer
                            If UCase(Constants.optionsDTO.t_printerEProperty) <> "NETWORK" And UCase(Constants.optionsDTO.t_printerEProperty) <> "" Then
                                printOrderSmallKitchenReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerEProperty
                            End If
                        ElseIf printerID = -1 Then
                            'Dont print any thing.
                        End If
                        If printerID <> -1 Then printOrderSmallKitchenReceipt.PrintToPrinter(1, False, 0, 2)
                    End Using
                End If
            End If
            Return 1
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Printer names are assigned as stored, with no empty or "NETWORK" check. Returns 1 once the
    ''' label is sent; errors are swallowed and 0 is returned.
    ''' </summary>
    Public Shared Function printToZebraPrinter(theList As List(Of printOrderSmallDTO), printerID As Integer) As Integer
        ' Unlike the kitchen method, IDs outside 0 to 7, including -1, keep the report's default
        ' printer and still print.
        Try
            Using printToZebraPrinterReceipt As New printToZebra
                ' The caller's list is bound directly; the shared printReceipt_DTO is not used.
                printToZebraPrinterReceipt.SetDataSource(theList)

                If printerID = 0 Then '0 = FOH printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_printerNameProperty
                ElseIf printerID = 1 Then '1 = BAR printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_sentToPrinterBarProperty
                ElseIf printerID = 2 Then '2 = PIZZA printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.T_sentToPrinterPizzaProperty
                ElseIf printerID = 3 Then '3 = A printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerAProperty
                ElseIf printerID = 4 Then '4 = B printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerBProperty
                ElseIf printerID = 5 Then '5 = C printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerCProperty
                ElseIf printerID = 6 Then '6 = D printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerDProperty
                ElseIf printerID = 7 Then '7 = E printer
                    printToZebraPrinterReceipt.PrintOptions.PrinterName = Constants.optionsDTO.t_printerEProperty
                End If
                printToZebraPrinterReceipt.PrintToPrinter(1, False, 0, 2)
            End Using
            ' Reached only after the print call returns, so 1 means the job was handed to the
            ' printer.
            Return 1

        Catch ex As Exception

        End Try

    End Function
End Class
End Namespace
