Imports System.Data.SqlClient
Imports System.Reflection
Imports ObbeVan.Common

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out a shop as the program expects it, in a working folder of its own: the settings file
''' and log folder under C:/ElrodexPOS/DalviVia, the registry values, orders in the SQL Server
''' stand-in's DalviVia catalog; and drives frmMain like a user.
''' </summary>
Public Module TestShop
    Public Const Online As String = "Data Source=onlinedb.example,43279;Initial Catalog=DalviVia;User ID=sa;Password=test"
    Public Const Local As String = "Data Source=localhost\RENROVIA;Initial Catalog=renroVia;User ID=sa;Password=test"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "obbevan-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Settings As String = Path.Combine(Folder, "C:", "ElrodexPOS", "DalviVia")
    Private nextOrderID As Integer = Environment.TickCount Mod 100000 * 10

    Sub New()
        Directory.CreateDirectory(Settings)
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(TestShop).Assembly.Location), "beeper.wav"), Path.Combine(Settings, "beeper.wav"))
        Directory.SetCurrentDirectory(Folder)
    End Sub

    ''' <summary>
    ''' The settings file for a store: BAR and FOH printers, the rest empty.
    ''' </summary>
    Public Sub WriteSettings(store As String, Optional business As String = "Obbe Van Takeaway")
        Dim lines = {store, "FOH", "BAR", "empty", "empty", "empty", "empty", "empty", "empty", "FOH", "BAR", "empty", "empty", "empty", "empty", "empty", "empty", business, "1 Example Street", "12 345 678 901", "07 3000 0000"}
        File.WriteAllLines(Path.Combine(Settings, "DalviVia.txt"), lines)
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\POS Inc.")
            key.SetValue("onlineID", CInt(Val(store)))
            key.SetValue("serverIP", "localhost")
        End Using
    End Sub

    Public Function NewOrderID() As Integer
        nextOrderID += 1
        Return nextOrderID
    End Function

    Public Function Sql(connection As String, text As String, ParamArray values() As Object) As Object
        Using db As New SqlConnection(connection)
            db.Open()
            Using command As New SqlCommand(text, db)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Puts an online order for the store into DalviVia, placed now or at placedUtc: one item a (product, qty,
    ''' price) triple, the customer, delivery address and payment card (Nothing pays by account).
    ''' </summary>
    Public Function PutOrder(store As Integer, total As Double, Optional card As String = "VISA", Optional delivery As Integer = 0, Optional discount As Double = 0, Optional note As String = "", Optional items As Object() = Nothing, Optional placedUtc As Date? = Nothing) As Integer
        Dim orderID = NewOrderID()
        Sql(Online, "insert into users (t_userID, t_name, t_mobile, t_email) values (@p0, @p1, @p2, @p3)", orderID, "Cust" & orderID, "0411 444 555", "c@example.com")
        Sql(Online, "insert into userAddress (t_userID, t_deliveryApp, t_deliveryStreet, t_deliverySuburb, t_deliveryPostcode, t_deliveryState) values (@p0, @p1, @p2, @p3, @p4, @p5)", orderID, "2", "10 River Road", "Milton", "4064", "QLD")
        Sql(Online, "insert into orders (t_orderID, t_storeID, t_customerID, t_delivery, t_total, t_discount, t_deliveryFee, t_date, t_note) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", orderID, store, orderID, delivery, total, discount, If(delivery = 1, 5.0, 0.0), If(placedUtc, Date.UtcNow), note)
        items = If(items, New Object() {"Pad Thai", 1, total})
        For i = 0 To items.Length - 1 Step 3
            Sql(Online, "insert into orderItems (t_uniqueID, t_orderID, t_qty, t_productID, t_product, t_priceInc) values (@p0, @p1, @p2, @p3, @p4, @p5)", i + 1, orderID, items(i + 1), i + 1, items(i), items(i + 2))
        Next
        Sql(Online, "insert into orderPayment (t_orderID, t_card) values (@p0, @p1)", orderID, If(card, CObj(DBNull.Value)))
        Return orderID
    End Function

    ''' <summary>
    ''' What the printer stand-in printed to a printer since the last call, which clears it.
    ''' </summary>
    Public Function Printed(printer As String) As String
        Dim file = Path.Combine(Folder, "printers", printer & ".txt")
        If Not IO.File.Exists(file) Then Return ""
        Dim text = IO.File.ReadAllText(file)
        IO.File.Delete(file)
        Return text
    End Function

    Public Sub ClearPrinters()
        If Directory.Exists(Path.Combine(Folder, "printers")) Then Directory.Delete(Path.Combine(Folder, "printers"), True)
    End Sub

    Public Function Logs() As String
        Dim file = Path.Combine(Settings, "logs.txt")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    Public Function OpenMain() As frmMain
        Dim form As New frmMain
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Opens the main window for the store and presses Start Service; returns once the first
    ''' poll, which the polling thread hands to the window, has run. The thread is then stopped
    ''' so that the test alone drives the window.
    ''' </summary>
    Public Function StartService(store As Integer, Optional business As String = "Obbe Van Takeaway") As frmMain
        WriteSettings(store.ToString, business)
        ClearPrinters()
        Dim before = Logs().Length
        Dim form = OpenMain()
        form.btnDoStart.PerformClick()
        PumpUntil(Function() Logs().Length > before AndAlso Logs().Substring(before).Contains("12- Finished Downloading new orders"))
        StopPolling(form)
        Return form
    End Function

    Public Sub StopPolling(form As frmMain)
        Dim polling = CType(GetType(frmMain).GetField("loopThread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Threading.Thread)
        If polling IsNot Nothing Then polling.Abort()
    End Sub

    ''' <summary>
    ''' Closes the window without its FormClosing handler, which ends the whole process.
    ''' </summary>
    Public Sub CloseMain(form As frmMain)
        StopPolling(form)
        form.Hide()
        ' Mono's NotifyIcon does not join the form's container, so the form's Dispose leaves it.
        form.trayIcon.Dispose()
        form.Dispose()
        Application.DoEvents()
        ' Finalizers that reach X run now, while the display is still open, not at exit.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' Clicks a control that has no PerformClick, such as a PictureBox, as the mouse does.
    ''' </summary>
    Public Sub ClickOn(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub PumpUntil(done As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim until = Now.AddSeconds(seconds)
        While Not done()
            If Now > until Then Throw New TimeoutException("Timed out waiting")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Answers the next modal form of type T that opens on this thread, from inside its modal
    ''' loop.
    ''' </summary>
    Public Sub AnswerDialog(Of T As Form)(answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                   If dialog IsNot Nothing Then
                                       timer.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Closes the next message box (MsgBox) on this thread; the function returns its text.
    ''' </summary>
    Public Function AnswerMessageBox() As Func(Of String)
        Dim text As String = Nothing
        AnswerDialog(Of Form)(Sub(box)
                                  text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                  box.Close()
                              End Sub)
        Return Function() text
    End Function
End Module
