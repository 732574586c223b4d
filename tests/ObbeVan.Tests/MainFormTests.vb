Imports System.Globalization
Imports System.Threading
Imports ObbeVan.Common

''' <summary>
''' The main window in this process: opening, Start Service with the registry and settings, the
''' SMS invite keypad and the tray.
''' </summary>
Public Class MainFormTests

    <Theory>
    <InlineData("ja-JP", "ja-JP")>
    <InlineData("en-US", "en-US")>
    <InlineData("fr-FR", "en-AU")>
    Public Sub OpensMaximisedAtTheCornerAndKeepsOnlyJapaneseOrUsCulture(culture As String, kept As String)
        ' The culture is saved here and put back in Finally, so the row's culture does not outlive
        ' this test even when an assertion throws.
        Dim saved = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        Try
            ' The culture is set before the form opens because Constants.defaultCulture is checked
            ' after opening; the fr-FR row expects en-AU, so a culture other than the two kept
            ' ones is replaced.
            Dim form = OpenMain()
            Assert.Equal("Dalvivia Integration Service", form.Text)
            ' Mono reads WindowState back as Normal; the window manager's maximised window fills the screen.
            PumpUntil(Function() form.Bounds = Screen.PrimaryScreen.Bounds, 5)
            Assert.Equal(kept, Constants.defaultCulture)
            CloseMain(form)
        Finally
            Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact>
    Public Sub StartServiceReadsRegistryAndSettingsThenSecondPressGoesToTray()
        ' Starting the service fills the shared Constants checked below: the connection string,
        ' the SQL flag, the store number 25001, and the printer and invoice settings.
        Dim form = StartService(25001)
        Assert.Equal("Service Running ..", form.btnDoStart.Text)
        Assert.Contains("Data Source=localhost\RENROVIA;Initial Catalog=renroVia", Constants.dbConnectionString)
        Assert.Equal(1, Constants.isSQLInstalled)
        Assert.Equal(25001, Constants.DalviVia)
        Assert.Equal("FOH", Constants.optionsDTO.T_printerNameProperty)
        Assert.Equal("BAR", Constants.optionsDTO.T_sentToPrinterBarProperty)
        ' "empty" names no printer.
        Assert.True(String.IsNullOrEmpty(Constants.optionsDTO.T_sentToPrinterPizzaProperty))
        ' Only the first eight printer slots are compared; the two named printers come first and
        ' the unnamed slots hold empty strings, like the pizza printer above.
        Assert.Equal({"FOH", "BAR", "", "", "", "", "", ""}, Constants.printerNames.Take(8).ToArray())
        Assert.Equal("Obbe Van Takeaway", Constants.invoiceDTO.t_businessNameProperty)
        Assert.Equal("07 3000 0000", Constants.invoiceDTO.t_phoneProperty)
        Assert.Contains("0.1- ID: 25001", Logs())

        ' A second press on the started button does not start again; it hides the window and shows
        ' the tray icon.
        form.btnDoStart.PerformClick()
        Assert.False(form.Visible)
        Assert.True(form.trayIcon.Visible)

        ' A NotifyIcon has no PerformClick: raise its Click as a click on the icon does.
        GetType(NotifyIcon).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.trayIcon, {EventArgs.Empty})
        ' Coming back from the tray is waited for with PumpUntil rather than asserted at once,
        ' using the same limit of 5 as the opening test.
        PumpUntil(Function() form.Visible AndAlso form.Bounds = Screen.PrimaryScreen.Bounds, 5)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub StartServiceFindsTheStoreUnderWow6432NodeAndUsesTheDomainForADot()
        ' The plain key is removed first, so the store can only be found through the Wow6432Node
        ' branch; False keeps the delete from throwing when the key is absent.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\POS Inc.", False)
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Wow6432Node\POS Inc.")
            key.SetValue("onlineID", 25002)
            key.SetValue("serverIP", ".")
        End Using
        ' The shared flag is reset so a value left by an earlier test cannot carry into this
        ' check.
        Constants.isSQLInstalled = 0
        Dim form = OpenMain()
        Try
            ' The lookup returns the onlineID written above, 25002, and the server "." becomes the
            ' user's domain name in the connection string.
            Assert.Equal(25002, form.checkIfDalviViaEnabled())
            Assert.StartsWith("Data Source=" & Environment.UserDomainName & "\RENROVIA;", Constants.dbConnectionString)
        Finally
            CloseMain(form)
            ' The cleanup is in Finally so the Wow6432Node key cannot reach tests that expect the
            ' plain key.
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\Wow6432Node\POS Inc.", False)
        End Try
    End Sub

    <Fact>
    Public Sub SmsInviteChecksTheNumberThenClosesForAnEnabledStore()
        ' The store number decides the last step: 25009 lets the send go through, while 25001
        ' later gets the not-enabled message.
        Constants.DalviVia = 25009
        Dim form = OpenMain()
        form.btnInviteSMS.PerformClick()
        ' The panel is shown by moving it to (202, 6) and hidden by moving it to (5000, 5000), not
        ' by toggling its visibility.
        Assert.Equal(New Point(202, 6), form.xPanel_InviteSMS.Location)
        For Each digit In {form.btn_Invite_0, form.btn_Invite_5, form.btn_Invite_1, form.btn_Invite_2}
            digit.PerformClick()
        Next
        Assert.Equal("0512", form.lblInviteNumber.Text)
        form.btnSendInviteSMS.PerformClick()
        Assert.Equal("Please enter a valid mobile number. E.g: 0411444555", form.lblInviteError.Text)

        form.btn_Invite_Clear.PerformClick()
        Assert.Equal("", form.lblInviteNumber.Text)
        ' This number has ten digits but starts 05 and is still rejected, while the same digits
        ' starting 04 are accepted below.
        For Each digit In {form.btn_Invite_0, form.btn_Invite_5, form.btn_Invite_1, form.btn_Invite_1, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_5, form.btn_Invite_5, form.btn_Invite_5}
            digit.PerformClick()
        Next
        form.btnSendInviteSMS.PerformClick()
        Assert.Equal("Please enter a valid mobile number. E.g: 0411444555", form.lblInviteError.Text)

        form.btnCancelInviteSMS.PerformClick()
        form.btnInviteSMS.PerformClick()
        For Each digit In {form.btn_Invite_0, form.btn_Invite_4, form.btn_Invite_1, form.btn_Invite_1, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_5, form.btn_Invite_5, form.btn_Invite_5}
            digit.PerformClick()
        Next
        ' A valid send clears the error, moves the panel off to (5000, 5000) and puts the online
        ' logs panel back at (202, 6).
        form.btnSendInviteSMS.PerformClick()
        Assert.Equal("", form.lblInviteError.Text)
        Assert.Equal(New Point(5000, 5000), form.xPanel_InviteSMS.Location)
        Assert.Equal(New Point(202, 6), form.inner_OnlineLogs.Location)

        Constants.DalviVia = 25001
        form.btnInviteSMS.PerformClick()
        For Each digit In {form.btn_Invite_0, form.btn_Invite_4, form.btn_Invite_1, form.btn_Invite_1, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_4, form.btn_Invite_5, form.btn_Invite_5, form.btn_Invite_5}
            digit.PerformClick()
        Next
        ' AnswerMessageBox is set up before the click so the modal box is answered and its text
        ' captured; the number passes, but store 25001 is refused.
        Dim message = AnswerMessageBox()
        form.btnSendInviteSMS.PerformClick()
        Assert.Equal("This feature is not enabled for your store.", message())
        Assert.Equal(New Point(5000, 5000), form.xPanel_InviteSMS.Location)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub MinimiseHidesToTheTray()
        Dim form = OpenMain()
        form.btnMinimize.PerformClick()
        ' Hiding is waited for with PumpUntil and not asserted at once; the tray icon then stands
        ' in for the window.
        PumpUntil(Function() Not form.Visible, 5)
        Assert.True(form.trayIcon.Visible)

        CloseMain(form)
    End Sub
End Class
