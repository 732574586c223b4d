' Runs the main window of a background poller: on load it exits if another copy is running and
' picks a default culture, and the start button reads the registry and a settings text file into
' shared Constants before launching a worker thread. That thread calls doPoll roughly every 21
' seconds, and doPoll marshals onto the UI thread before downloading online orders and running the
' till report. setPOSSettings runs before the thread is created, so the Constants it fills are set
' before the first poll. Minimizing hides the form to the tray icon, and closing aborts the worker
' and ends the process.
Imports System.IO
Imports ObbeVan.Common
Imports ObbeVan.DTO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The count includes the current process, so only a count of 2 or more is taken as a second
    ''' copy; that case shows the dialog and ends the whole program with End.
    ''' </summary>
    Public Sub IsProcessRunning()
        If (checkProcessIsActiveCount("DalviViaIntegrationService.exe") > 1) Then
            frmInformation.lblInformation.Text = "Dalvivia is already running. Please check for icon near the clock."
            frmInformation.ShowDialog()
            End
        Else

            'not running
        End If
    End Sub
    ''' <summary>
    ''' Queries WMI for every Win32_Process instance and counts those whose trimmed Caption equals
    ''' name once both are upper-cased, so "dalviviaintegrationservice.exe" matches
    ''' "DalviViaIntegrationService.exe".
    ''' </summary>
    Public Function checkProcessIsActiveCount(ByVal name As String) As Integer
        Try

            'here we're going to get a list of all running processes on
            'the computer
            Dim [myClass] As New System.Management.ManagementClass("Win32_process")
            Dim objCol = [myClass].GetInstances
            Dim count = 0
            For Each objItem As System.Management.ManagementObject In objCol
                ' Caption holds the executable name with its extension, so name must include
                ' ".exe" to match anything.
                Dim tmpName As String = objItem.GetPropertyValue("Caption").ToString.Trim
                If (tmpName.ToUpper = name.ToUpper) Then
                    count += 1
                End If
            Next
            Return count
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' If Start was never pressed, loopThread is Nothing and Abort throws; the empty Catch lets
    ''' closing go on regardless.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            loopThread.Abort()
        Catch ex As Exception

        End Try
        trayIcon.ShowBalloonTip(2, "Program Status", "Dalvivia Service is stopping...", ToolTipIcon.Info)
        ' Disposing the icon removes it from the tray before End stops the process, so no stale
        ' icon is left behind.
        trayIcon.Dispose()
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        IsProcessRunning()
        ' Only ja-JP and en-US are kept as they are; any other culture, for example en-GB or
        ' fr-FR, falls back to en-AU.
        If (System.Threading.Thread.CurrentThread.CurrentCulture.ToString() = "ja-JP") Then
            Constants.defaultCulture = "ja-JP"
        ElseIf (System.Threading.Thread.CurrentThread.CurrentCulture.ToString() = "en-US") Then
            Constants.defaultCulture = "en-US"
        Else
            Constants.defaultCulture = "en-AU"
        End If
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click


    End Sub

    Private Sub btnDoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoStart.Click
        ' isOpen = 1 marks that a worker thread has been started, so later presses only show a
        ' balloon and hide to the tray instead of starting a second loop.
        If (isOpen = 1) Then
            trayIcon.ShowBalloonTip(2, "Already Running", "Dalvivia is already running...", ToolTipIcon.Info)
            goToTray()
        Else
            ' A positive onlineID both sets isSQLInstalled and, inside checkIfDalviViaEnabled,
            ' builds dbConnectionString; setPOSSettings runs either way and ends the program if
            ' the settings file cannot be read.
            If (checkIfDalviViaEnabled() > 0) Then
                Constants.isSQLInstalled = 1
            End If
            setPOSSettings()

            Try
                Try
                    ' isOpen is set before the thread starts and put back to 0 in either Catch, so
                    ' a failed start leaves the button able to try again.
                    isOpen = 1
                    btnDoStart.Text = "Service Running .."

                    btnFirst_OnlineLogs.Enabled = True
                    btnPrevious_OnlineLogs.Enabled = True
                    btnNext_OnlineLogs.Enabled = True


                    loopThread = New System.Threading.Thread(AddressOf keepLooping)
                    loopThread.Start()

                Catch ex As ServiceModel.CommunicationException
                    trayIcon.ShowBalloonTip(2, "Program Status Error", ex.Message, ToolTipIcon.Error)
                    isOpen = 0
                End Try
            Catch ex As Exception
                trayIcon.ShowBalloonTip(2, "Program Status Error", ex.Message, ToolTipIcon.Error)
                isOpen = 0
            End Try

        End If
    End Sub

    Private Sub btnDoEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoEnd.Click
        Me.Close()
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Reads onlineID and serverIP from the native HKLM key and, when that read fails or gives 0,
    ''' from the Wow6432Node view. A missing key makes OpenSubKey return Nothing, so GetValue throws
    ''' and onlineID becomes 0. The connection string is only built for a positive onlineID, which
    ''' is also the return value.
    ''' </summary>
    Public Function checkIfDalviViaEnabled() As Integer

        Dim dalviViaKey As Microsoft.Win32.RegistryKey
        Dim getServerIp As String = String.Empty
        Dim getOnlineID As Integer
        Try
            dalviViaKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\POS Inc.", False)
            getOnlineID = dalviViaKey.GetValue("onlineID")
            getServerIp = dalviViaKey.GetValue("serverIP")
        Catch ex As Exception
            getOnlineID = 0
        End Try
        If (getOnlineID = 0) Then
            Try
                dalviViaKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\POS Inc.", False)
                getOnlineID = dalviViaKey.GetValue("onlineID")
                getServerIp = dalviViaKey.GetValue("serverIP")
            Catch ex As Exception
                getOnlineID = 0
            End Try
        End If

        If (getOnlineID > 0) Then

            ' "." and an empty server IP both connect to the RENROVIA instance on the user's
            ' domain name. Any other value is used as the host.
            If (getServerIp = ".") Then
                Constants.dbConnectionString = "Data Source=" & Environment.UserDomainName & "\RENROVIA;Initial Catalog=renroVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD"
            ElseIf (Not (getServerIp = "")) Then
                Constants.dbConnectionString = "Data Source=" & getServerIp & "\RENROVIA;Initial Catalog=renroVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD"
            Else
                Constants.dbConnectionString = "Data Source=" & Environment.UserDomainName & "\RENROVIA;Initial Catalog=renroVia;Persist Security Info=True;User ID=sa;Password=YOUR_DB_PASSWORD"
            End If
        End If
        Return getOnlineID
    End Function

    ''' <summary>
    ''' Minimizing is the only route to the tray besides a repeat Start press, and the balloon tells
    ''' the user polling goes on while the window is hidden.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If (Me.WindowState = FormWindowState.Minimized) Then
            goToTray()
            trayIcon.ShowBalloonTip(2, "Dalvivia Running..", "Dalvivia Service is still running in the background ..", ToolTipIcon.Info)
        End If
    End Sub

    Private Sub trayIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trayIcon.Click
        Me.Visible = True
        ' The window comes back maximized, not at its earlier size.
        WindowState = FormWindowState.Maximized
    End Sub
    Public Sub setPOSSettings()
        doPrint.addLogs("0- Reading file..")
        'Ref to settings.
        Dim line As String = ""
        Dim printerNames As List(Of String)
        ' ctr starts at the Integer default of 0 and counts file lines, including blank ones.
        Dim ctr As Integer

        Try
            Dim objReader As New StreamReader("C:\ElrodexPOS\DalviVia\DalviVia.txt")
            Dim arrText As ArrayList = New ArrayList()
            Do
                line = objReader.ReadLine()

                ' ReadLine gives Nothing only at end of file, which also ends the loop.
                If (Not (line) Is Nothing) Then
                    arrText.Add(line)
                End If
            Loop Until line Is Nothing
            objReader.Close()


            printerNames = New List(Of String)
            Dim optionsDTO = New RenroViaForTakeaway.optionsDTO
            Dim invoiceDTO = New RenroViaForTakeaway.invoiceDTO

            For Each line In arrText

                If (ctr = 0) Then
                    storeID = line
                    Constants.DalviVia = line
                    doPrint.addLogs("0.1- ID: " & line)
                End If


                ' Ctr values 1 to 8 fill printerNames with exactly eight entries when the file is
                ' long enough, so printerNames(0) comes from the file's second line.
                If (ctr >= 1 And ctr < 9) Then
                    If (line = "empty") Then
                        printerNames.Add("")
                    Else
                        printerNames.Add(line)
                    End If
                End If


                If (ctr = 9) Then
                    If (line = "empty") Then
                        optionsDTO.T_printerNameProperty = ""
                    Else
                        optionsDTO.T_printerNameProperty = line
                    End If
                End If

                If (ctr = 10) Then
                    If (line = "empty") Then
                        optionsDTO.T_sentToPrinterBarProperty = ""
                    Else
                        optionsDTO.T_sentToPrinterBarProperty = line
                    End If
                End If

                If (ctr = 11) Then
                    If (line = "empty") Then
                        optionsDTO.T_sentToPrinterPizzaProperty = ""
                    Else
                        optionsDTO.T_sentToPrinterPizzaProperty = line
                    End If
                End If

                If (ctr = 12) Then
                    If (line = "empty") Then
                        optionsDTO.t_printerAProperty = ""
                    Else
                        optionsDTO.t_printerAProperty = line
                    End If
                End If

                If (ctr = 13) Then
                    If (line = "empty") Then
                        optionsDTO.t_printerBProperty = ""
                    Else
                        optionsDTO.t_printerBProperty = line
                    End If
                End If

                If (ctr = 14) Then
                    If (line = "empty") Then
                        optionsDTO.t_printerCProperty = ""
                    Else
                        optionsDTO.t_printerCProperty = line
                    End If
                End If

                If (ctr = 15) Then
                    If (line = "empty") Then
                        optionsDTO.t_printerDProperty = ""
                    Else
                        optionsDTO.t_printerDProperty = line
                    End If
                End If

                If (ctr = 16) Then
                    If (line = "empty") Then
                        optionsDTO.t_printerEProperty = ""
                    Else
                        optionsDTO.t_printerEProperty = line
                    End If
                End If

                If (ctr = 17) Then
                    'business name
                    invoiceDTO.t_businessNameProperty = line
                End If

                If (ctr = 18) Then
                    invoiceDTO.t_addressProperty = line
                End If

                If (ctr = 19) Then
                    invoiceDTO.t_abnProperty = line
                End If

                If (ctr = 20) Then
                    invoiceDTO.t_phoneProperty = line
                End If
                ctr = ctr + 1
            Next

            ' Everything from here to the end of the Try block is fixed defaults, not values read
            ' from the file.
            Constants.printerNames = printerNames
            Constants.otherSettings.IDProperty = 1
            Constants.otherSettings.t_fontProperty = 12
            Constants.otherSettings.t_cash_drawerProperty = 1
            Constants.otherSettings.t_orderOrTakeawayProperty = 0
            Constants.otherSettings.t_insideProperty = ""
            Constants.otherSettings.t_outsideProperty = ""
            Constants.otherSettings.t_upstairsProperty = ""
            Constants.otherSettings.t_downstairsProperty = ""


            Constants.otherSettings.t_page_1Property = "1"
            Constants.otherSettings.t_page_2Property = "2"
            Constants.otherSettings.t_page_3Property = "3"
            Constants.otherSettings.t_page_4Property = "4"

            optionsDTO.outOfStockReminderProperty = 0
            optionsDTO.stockReminderProperty = 0
            optionsDTO.t_passProperty = 0
            optionsDTO.isTyroProperty = 0
            optionsDTO.staffDiscountNoteProperty = 0
            optionsDTO.alwaysPrintProperty = 0
            optionsDTO.reLogoutProperty = 0
            optionsDTO.customerDisplayProperty = 0
            optionsDTO.isPCEftposProperty = 0

            optionsDTO.T_cashDrawerProperty = ""

            ' optionsDTO and invoiceDTO are published to Constants only after every line has been
            ' applied.
            Constants.optionsDTO = optionsDTO
            invoiceDTO.t_schoolProperty = ""
            Constants.invoiceDTO = invoiceDTO

        Catch ex As Exception
            doPrint.addLogs("0.2- Error: " & ex.Message)
            MsgBox("ERROR File 'C:\ElrodexPOS\DalviVia\DalviVia.txt' doesn't exit.", MsgBoxStyle.Critical, "Dalvivia by ELRODEX")
            End
        End Try
    End Sub

    Public Sub goToTray()
        Me.Hide()
        trayIcon.Visible = True
    End Sub

    ''' <summary>
    ''' Loops until Abort is called in FormClosing. The 21000 ms sleep comes after each poll, so the
    ''' gap between poll starts is 21 seconds plus the time the poll takes.
    ''' </summary>
    Public Sub keepLooping()
        While (1 = 1)
            doPoll()
            System.Threading.Thread.Sleep(21000)
        End While
    End Sub

    Public Sub doPoll()
        ' Invoke runs doPoll on the UI thread and blocks the worker until it returns, so the form
        ' does not respond while downloads and the till report run.
        If Me.InvokeRequired Then
            Dim d As New delDoPoll(AddressOf doPoll)
            Me.Invoke(d)
        Else
            ' Errors are swallowed so that one failed poll does not end keepLooping.
            Try

                doLoadOnlineOrdering()
                doTillReport()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub doLoadOnlineOrdering()
        ' The log index is reset to 0 before doRefresh_OnlineLogs runs after each download.
        theIndex_OnlineLogs = 0
        Dim onlineBusiness As New DAO.OnlineOrdering.onlineOrderingDAOImpl

        doPrint.addLogs("1- Downloading new orders")
        ' Numbered log entries mark the steps; "1-" here and "12-" after the refresh bracket one
        ' download pass.
        onlineBusiness.downloadNewOrders()
        doRefresh_OnlineLogs()
        doPrint.addLogs("12- Finished Downloading new orders")
    End Sub

End Class
