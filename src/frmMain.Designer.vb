Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.trayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.btnDoEnd = New System.Windows.Forms.Button()
        Me.btnDoStart = New System.Windows.Forms.Button()
        Me.xPanel_OnlineLogs = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblPay4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblPay5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblPay3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblPay2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPay1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnInviteSMS = New System.Windows.Forms.Button()
        Me.btnPrevious_OnlineLogs = New System.Windows.Forms.Button()
        Me.btnNext_OnlineLogs = New System.Windows.Forms.Button()
        Me.btnFirst_OnlineLogs = New System.Windows.Forms.Button()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.inner_OnlineLogs = New System.Windows.Forms.Panel()
        Me.Panel10_OnlineLogs = New System.Windows.Forms.Panel()
        Me.btnInvoice4 = New System.Windows.Forms.Button()
        Me.Panel11_OnlineLogs = New System.Windows.Forms.Panel()
        Me.lbl_printer_id_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_time_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_sent_by_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_printer_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.btnReprint_4_OnlineLogs = New System.Windows.Forms.Button()
        Me.lbl_inv_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_4_OnlineLogs = New System.Windows.Forms.Label()
        Me.Panel8_OnlineLogs = New System.Windows.Forms.Panel()
        Me.btnInvoice3 = New System.Windows.Forms.Button()
        Me.Panel9_OnlineLogs = New System.Windows.Forms.Panel()
        Me.lbl_printer_id_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_time_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_sent_by_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_printer_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.btnReprint_3_OnlineLogs = New System.Windows.Forms.Button()
        Me.lbl_inv_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_3_OnlineLogs = New System.Windows.Forms.Label()
        Me.Panel6_OnlineLogs = New System.Windows.Forms.Panel()
        Me.btnInvoice2 = New System.Windows.Forms.Button()
        Me.Panel7_OnlineLogs = New System.Windows.Forms.Panel()
        Me.lbl_printer_id_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_time_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_sent_by_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_printer_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.btnReprint_2_OnlineLogs = New System.Windows.Forms.Button()
        Me.lbl_inv_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_2_OnlineLogs = New System.Windows.Forms.Label()
        Me.Panel4_OnlineLogs = New System.Windows.Forms.Panel()
        Me.btnInvoice1 = New System.Windows.Forms.Button()
        Me.Panel5_OnlineLogs = New System.Windows.Forms.Panel()
        Me.lbl_printer_id_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_time_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_sent_by_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_printer_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.btnReprint_1_OnlineLogs = New System.Windows.Forms.Button()
        Me.lbl_inv_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.lbl_1_OnlineLogs = New System.Windows.Forms.Label()
        Me.xPanel_InviteSMS = New System.Windows.Forms.Panel()
        Me.inner_InviteSMS = New System.Windows.Forms.Panel()
        Me.lblInviteError = New System.Windows.Forms.Label()
        Me.btn_Invite_Clear = New System.Windows.Forms.Button()
        Me.lblInviteNumber = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.btn_Invite_7 = New System.Windows.Forms.Button()
        Me.btn_Invite_8 = New System.Windows.Forms.Button()
        Me.btn_Invite_9 = New System.Windows.Forms.Button()
        Me.btn_Invite_4 = New System.Windows.Forms.Button()
        Me.btn_Invite_5 = New System.Windows.Forms.Button()
        Me.btn_Invite_6 = New System.Windows.Forms.Button()
        Me.btn_Invite_1 = New System.Windows.Forms.Button()
        Me.btn_Invite_2 = New System.Windows.Forms.Button()
        Me.btn_Invite_3 = New System.Windows.Forms.Button()
        Me.btn_Invite_0 = New System.Windows.Forms.Button()
        Me.btnSendInviteSMS = New System.Windows.Forms.Button()
        Me.btnCancelInviteSMS = New System.Windows.Forms.Button()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLogs = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.inner_PayDalviVia = New System.Windows.Forms.Panel()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btn5Cents_i = New System.Windows.Forms.PictureBox()
        Me.btn10Cents_i = New System.Windows.Forms.PictureBox()
        Me.btn20Cents_i = New System.Windows.Forms.PictureBox()
        Me.btn50Cents_i = New System.Windows.Forms.PictureBox()
        Me.btn1Dollar_i = New System.Windows.Forms.PictureBox()
        Me.btn2Dollars_i = New System.Windows.Forms.PictureBox()
        Me.btnCancelPayTakeaway_i = New System.Windows.Forms.Button()
        Me.btn_7_i = New System.Windows.Forms.Button()
        Me.lblTotal_2_i = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.btnClearLast_i = New System.Windows.Forms.Button()
        Me.txtAmountEntered_i = New System.Windows.Forms.TextBox()
        Me.txtChange = New System.Windows.Forms.TextBox()
        Me.btn50Dollars_i = New System.Windows.Forms.Button()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.btn20Dollars_i = New System.Windows.Forms.Button()
        Me.txtTotal_i = New System.Windows.Forms.TextBox()
        Me.btn10Dollars_i = New System.Windows.Forms.Button()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.btn5Dollars_i = New System.Windows.Forms.Button()
        Me.btnCash_i = New System.Windows.Forms.Button()
        Me.lblAlreadyPaid_i = New System.Windows.Forms.TextBox()
        Me.btn_Dot_i = New System.Windows.Forms.Button()
        Me.btn_0_i = New System.Windows.Forms.Button()
        Me.btn_3_i = New System.Windows.Forms.Button()
        Me.btn_8_i = New System.Windows.Forms.Button()
        Me.btn_2_i = New System.Windows.Forms.Button()
        Me.btn_9_i = New System.Windows.Forms.Button()
        Me.btn_1_i = New System.Windows.Forms.Button()
        Me.btn_4_i = New System.Windows.Forms.Button()
        Me.btn_6_i = New System.Windows.Forms.Button()
        Me.btn_5_i = New System.Windows.Forms.Button()
        Me.xPanel_OnlineLogs.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.inner_OnlineLogs.SuspendLayout()
        Me.Panel10_OnlineLogs.SuspendLayout()
        Me.Panel11_OnlineLogs.SuspendLayout()
        Me.Panel8_OnlineLogs.SuspendLayout()
        Me.Panel9_OnlineLogs.SuspendLayout()
        Me.Panel6_OnlineLogs.SuspendLayout()
        Me.Panel7_OnlineLogs.SuspendLayout()
        Me.Panel4_OnlineLogs.SuspendLayout()
        Me.Panel5_OnlineLogs.SuspendLayout()
        Me.xPanel_InviteSMS.SuspendLayout()
        Me.inner_InviteSMS.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.inner_PayDalviVia.SuspendLayout()
        CType(Me.btn5Cents_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn10Cents_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn20Cents_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn50Cents_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn1Dollar_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn2Dollars_i, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trayIcon
        '
        Me.trayIcon.Icon = CType(resources.GetObject("trayIcon.Icon"), System.Drawing.Icon)
        Me.trayIcon.Text = "Dalvivia Integration Service"
        '
        'btnDoEnd
        '
        Me.btnDoEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDoEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDoEnd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.btnDoEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoEnd.Font = New System.Drawing.Font("Segoe UI", 14.75!)
        Me.btnDoEnd.ForeColor = System.Drawing.Color.White
        Me.btnDoEnd.Location = New System.Drawing.Point(2, -2)
        Me.btnDoEnd.Name = "btnDoEnd"
        Me.btnDoEnd.Size = New System.Drawing.Size(35, 53)
        Me.btnDoEnd.TabIndex = 822
        Me.btnDoEnd.Text = "X"
        Me.btnDoEnd.UseVisualStyleBackColor = False
        '
        'btnDoStart
        '
        Me.btnDoStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnDoStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDoStart.FlatAppearance.BorderSize = 0
        Me.btnDoStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoStart.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.btnDoStart.ForeColor = System.Drawing.Color.White
        Me.btnDoStart.Location = New System.Drawing.Point(-1, 515)
        Me.btnDoStart.Name = "btnDoStart"
        Me.btnDoStart.Size = New System.Drawing.Size(189, 87)
        Me.btnDoStart.TabIndex = 835
        Me.btnDoStart.Text = "&Start Service"
        Me.btnDoStart.UseVisualStyleBackColor = False
        '
        'xPanel_OnlineLogs
        '
        Me.xPanel_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.xPanel_OnlineLogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.xPanel_OnlineLogs.Controls.Add(Me.Panel3)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label7)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label6)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label5)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label1)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Panel1)
        Me.xPanel_OnlineLogs.Controls.Add(Me.btnMinimize)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label154)
        Me.xPanel_OnlineLogs.Controls.Add(Me.Label153)
        Me.xPanel_OnlineLogs.Controls.Add(Me.btnDoEnd)
        Me.xPanel_OnlineLogs.Controls.Add(Me.TextBox20)
        Me.xPanel_OnlineLogs.Controls.Add(Me.btnDoStart)
        Me.xPanel_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.xPanel_OnlineLogs.Location = New System.Drawing.Point(6, 6)
        Me.xPanel_OnlineLogs.Name = "xPanel_OnlineLogs"
        Me.xPanel_OnlineLogs.Size = New System.Drawing.Size(190, 760)
        Me.xPanel_OnlineLogs.TabIndex = 918
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblPay4)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.lblPay5)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lblPay3)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.lblPay2)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblPay1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Location = New System.Drawing.Point(7, 81)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(168, 228)
        Me.Panel3.TabIndex = 767
        '
        'lblPay4
        '
        Me.lblPay4.AutoSize = True
        Me.lblPay4.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.lblPay4.ForeColor = System.Drawing.Color.Black
        Me.lblPay4.Location = New System.Drawing.Point(86, 143)
        Me.lblPay4.Name = "lblPay4"
        Me.lblPay4.Size = New System.Drawing.Size(44, 20)
        Me.lblPay4.TabIndex = 977
        Me.lblPay4.Text = "$0.00"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(16, 143)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 20)
        Me.Label18.TabIndex = 976
        Me.Label18.Text = "Account:"
        '
        'lblPay5
        '
        Me.lblPay5.AutoSize = True
        Me.lblPay5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPay5.ForeColor = System.Drawing.Color.Black
        Me.lblPay5.Location = New System.Drawing.Point(71, 188)
        Me.lblPay5.Name = "lblPay5"
        Me.lblPay5.Size = New System.Drawing.Size(49, 20)
        Me.lblPay5.TabIndex = 975
        Me.lblPay5.Text = "$0.00"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(22, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(123, 20)
        Me.Label15.TabIndex = 974
        Me.Label15.Text = "-------------------"
        '
        'lblPay3
        '
        Me.lblPay3.AutoSize = True
        Me.lblPay3.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.lblPay3.ForeColor = System.Drawing.Color.Black
        Me.lblPay3.Location = New System.Drawing.Point(86, 113)
        Me.lblPay3.Name = "lblPay3"
        Me.lblPay3.Size = New System.Drawing.Size(44, 20)
        Me.lblPay3.TabIndex = 973
        Me.lblPay3.Text = "$0.00"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 20)
        Me.Label14.TabIndex = 972
        Me.Label14.Text = "CC:"
        '
        'lblPay2
        '
        Me.lblPay2.AutoSize = True
        Me.lblPay2.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.lblPay2.ForeColor = System.Drawing.Color.Black
        Me.lblPay2.Location = New System.Drawing.Point(86, 82)
        Me.lblPay2.Name = "lblPay2"
        Me.lblPay2.Size = New System.Drawing.Size(44, 20)
        Me.lblPay2.TabIndex = 971
        Me.lblPay2.Text = "$0.00"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 20)
        Me.Label12.TabIndex = 970
        Me.Label12.Text = "PayPal:"
        '
        'lblPay1
        '
        Me.lblPay1.AutoSize = True
        Me.lblPay1.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.lblPay1.ForeColor = System.Drawing.Color.Black
        Me.lblPay1.Location = New System.Drawing.Point(86, 52)
        Me.lblPay1.Name = "lblPay1"
        Me.lblPay1.Size = New System.Drawing.Size(44, 20)
        Me.lblPay1.TabIndex = 969
        Me.lblPay1.Text = "$0.00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 20)
        Me.Label9.TabIndex = 968
        Me.Label9.Text = "Cash:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 20)
        Me.Label8.TabIndex = 967
        Me.Label8.Text = "Till Report"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 362)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 140)
        Me.Label7.TabIndex = 966
        Me.Label7.Text = "This free to use software " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "helps you integrate with " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your online orders. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To start the " &
    "integration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "process, please click " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Start Service'."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 343)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(161, 17)
        Me.Label6.TabIndex = 965
        Me.Label6.Text = "================="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 322)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 21)
        Me.Label5.TabIndex = 964
        Me.Label5.Text = "Dalvivia Integration"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 613)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 19)
        Me.Label1.TabIndex = 963
        Me.Label1.Text = "Navigation Panel"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnInviteSMS)
        Me.Panel1.Controls.Add(Me.btnPrevious_OnlineLogs)
        Me.Panel1.Controls.Add(Me.btnNext_OnlineLogs)
        Me.Panel1.Controls.Add(Me.btnFirst_OnlineLogs)
        Me.Panel1.Location = New System.Drawing.Point(0, 635)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(189, 125)
        Me.Panel1.TabIndex = 962
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnUpdate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnUpdate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 8.75!)
        Me.btnUpdate.ForeColor = System.Drawing.Color.Silver
        Me.btnUpdate.Location = New System.Drawing.Point(118, 69)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(63, 44)
        Me.btnUpdate.TabIndex = 776
        Me.btnUpdate.Text = "Update Software"
        Me.btnUpdate.UseVisualStyleBackColor = False
        Me.btnUpdate.Visible = False
        '
        'btnInviteSMS
        '
        Me.btnInviteSMS.BackColor = System.Drawing.Color.Transparent
        Me.btnInviteSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnInviteSMS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnInviteSMS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnInviteSMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.btnInviteSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInviteSMS.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.btnInviteSMS.ForeColor = System.Drawing.Color.Transparent
        Me.btnInviteSMS.Location = New System.Drawing.Point(6, 69)
        Me.btnInviteSMS.Name = "btnInviteSMS"
        Me.btnInviteSMS.Size = New System.Drawing.Size(167, 44)
        Me.btnInviteSMS.TabIndex = 775
        Me.btnInviteSMS.Text = "Invite via SMS"
        Me.btnInviteSMS.UseVisualStyleBackColor = False
        '
        'btnPrevious_OnlineLogs
        '
        Me.btnPrevious_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious_OnlineLogs.BackgroundImage = My.Resources.Resources.doBack
        Me.btnPrevious_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrevious_OnlineLogs.Enabled = False
        Me.btnPrevious_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.btnPrevious_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevious_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevious_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnPrevious_OnlineLogs.Location = New System.Drawing.Point(72, 11)
        Me.btnPrevious_OnlineLogs.Name = "btnPrevious_OnlineLogs"
        Me.btnPrevious_OnlineLogs.Size = New System.Drawing.Size(50, 50)
        Me.btnPrevious_OnlineLogs.TabIndex = 772
        Me.btnPrevious_OnlineLogs.UseVisualStyleBackColor = False
        '
        'btnNext_OnlineLogs
        '
        Me.btnNext_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnNext_OnlineLogs.BackgroundImage = My.Resources.Resources.doNext
        Me.btnNext_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNext_OnlineLogs.Enabled = False
        Me.btnNext_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.btnNext_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNext_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNext_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnNext_OnlineLogs.Location = New System.Drawing.Point(125, 11)
        Me.btnNext_OnlineLogs.Name = "btnNext_OnlineLogs"
        Me.btnNext_OnlineLogs.Size = New System.Drawing.Size(50, 50)
        Me.btnNext_OnlineLogs.TabIndex = 773
        Me.btnNext_OnlineLogs.UseVisualStyleBackColor = False
        '
        'btnFirst_OnlineLogs
        '
        Me.btnFirst_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnFirst_OnlineLogs.BackgroundImage = My.Resources.Resources.doFirst
        Me.btnFirst_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFirst_OnlineLogs.Enabled = False
        Me.btnFirst_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.btnFirst_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFirst_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFirst_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnFirst_OnlineLogs.Location = New System.Drawing.Point(12, 11)
        Me.btnFirst_OnlineLogs.Name = "btnFirst_OnlineLogs"
        Me.btnFirst_OnlineLogs.Size = New System.Drawing.Size(50, 50)
        Me.btnFirst_OnlineLogs.TabIndex = 774
        Me.btnFirst_OnlineLogs.UseVisualStyleBackColor = False
        '
        'btnMinimize
        '
        Me.btnMinimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnMinimize.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.Font = New System.Drawing.Font("Segoe UI", 24.25!)
        Me.btnMinimize.ForeColor = System.Drawing.Color.White
        Me.btnMinimize.Location = New System.Drawing.Point(39, -2)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(35, 53)
        Me.btnMinimize.TabIndex = 961
        Me.btnMinimize.Text = "-"
        Me.btnMinimize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMinimize.UseVisualStyleBackColor = False
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Segoe UI", 7.75!)
        Me.Label154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label154.Location = New System.Drawing.Point(80, 33)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(92, 13)
        Me.Label154.TabIndex = 960
        Me.Label154.Text = "By Elrodex Pty Ltd"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Segoe UI", 16.25!, System.Drawing.FontStyle.Bold)
        Me.Label153.ForeColor = System.Drawing.Color.White
        Me.Label153.Location = New System.Drawing.Point(77, 4)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(96, 30)
        Me.Label153.TabIndex = 959
        Me.Label153.Text = "Dalvivia"
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.TextBox20.Location = New System.Drawing.Point(3000, 22)
        Me.TextBox20.Multiline = True
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(348, 152)
        Me.TextBox20.TabIndex = 958
        '
        'inner_OnlineLogs
        '
        Me.inner_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.inner_OnlineLogs.Controls.Add(Me.Panel10_OnlineLogs)
        Me.inner_OnlineLogs.Controls.Add(Me.Panel8_OnlineLogs)
        Me.inner_OnlineLogs.Controls.Add(Me.Panel6_OnlineLogs)
        Me.inner_OnlineLogs.Controls.Add(Me.Panel4_OnlineLogs)
        Me.inner_OnlineLogs.Location = New System.Drawing.Point(200, 6)
        Me.inner_OnlineLogs.Name = "inner_OnlineLogs"
        Me.inner_OnlineLogs.Size = New System.Drawing.Size(820, 760)
        Me.inner_OnlineLogs.TabIndex = 967
        '
        'Panel10_OnlineLogs
        '
        Me.Panel10_OnlineLogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10_OnlineLogs.Controls.Add(Me.btnInvoice4)
        Me.Panel10_OnlineLogs.Controls.Add(Me.Panel11_OnlineLogs)
        Me.Panel10_OnlineLogs.Controls.Add(Me.btnReprint_4_OnlineLogs)
        Me.Panel10_OnlineLogs.Controls.Add(Me.lbl_inv_4_OnlineLogs)
        Me.Panel10_OnlineLogs.Controls.Add(Me.lbl_4_OnlineLogs)
        Me.Panel10_OnlineLogs.Location = New System.Drawing.Point(620, 0)
        Me.Panel10_OnlineLogs.Name = "Panel10_OnlineLogs"
        Me.Panel10_OnlineLogs.Size = New System.Drawing.Size(200, 760)
        Me.Panel10_OnlineLogs.TabIndex = 771
        '
        'btnInvoice4
        '
        Me.btnInvoice4.BackColor = System.Drawing.Color.Transparent
        Me.btnInvoice4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnInvoice4.Enabled = False
        Me.btnInvoice4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvoice4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvoice4.ForeColor = System.Drawing.Color.Transparent
        Me.btnInvoice4.Location = New System.Drawing.Point(138, 622)
        Me.btnInvoice4.Name = "btnInvoice4"
        Me.btnInvoice4.Size = New System.Drawing.Size(63, 36)
        Me.btnInvoice4.TabIndex = 767
        Me.btnInvoice4.Text = "&Invoice"
        Me.btnInvoice4.UseVisualStyleBackColor = False
        '
        'Panel11_OnlineLogs
        '
        Me.Panel11_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel11_OnlineLogs.Controls.Add(Me.lbl_printer_id_4_OnlineLogs)
        Me.Panel11_OnlineLogs.Controls.Add(Me.lbl_time_4_OnlineLogs)
        Me.Panel11_OnlineLogs.Controls.Add(Me.lbl_sent_by_4_OnlineLogs)
        Me.Panel11_OnlineLogs.Controls.Add(Me.lbl_printer_4_OnlineLogs)
        Me.Panel11_OnlineLogs.Controls.Add(Me.Label140)
        Me.Panel11_OnlineLogs.Controls.Add(Me.Label141)
        Me.Panel11_OnlineLogs.Controls.Add(Me.Label142)
        Me.Panel11_OnlineLogs.Location = New System.Drawing.Point(-2, 658)
        Me.Panel11_OnlineLogs.Name = "Panel11_OnlineLogs"
        Me.Panel11_OnlineLogs.Size = New System.Drawing.Size(200, 100)
        Me.Panel11_OnlineLogs.TabIndex = 765
        '
        'lbl_printer_id_4_OnlineLogs
        '
        Me.lbl_printer_id_4_OnlineLogs.AutoSize = True
        Me.lbl_printer_id_4_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_id_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_id_4_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lbl_printer_id_4_OnlineLogs.Location = New System.Drawing.Point(138, 82)
        Me.lbl_printer_id_4_OnlineLogs.Name = "lbl_printer_id_4_OnlineLogs"
        Me.lbl_printer_id_4_OnlineLogs.Size = New System.Drawing.Size(62, 17)
        Me.lbl_printer_id_4_OnlineLogs.TabIndex = 13
        Me.lbl_printer_id_4_OnlineLogs.Text = "Printer ID"
        Me.lbl_printer_id_4_OnlineLogs.Visible = False
        '
        'lbl_time_4_OnlineLogs
        '
        Me.lbl_time_4_OnlineLogs.AutoSize = True
        Me.lbl_time_4_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_time_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_time_4_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_time_4_OnlineLogs.Location = New System.Drawing.Point(83, 66)
        Me.lbl_time_4_OnlineLogs.Name = "lbl_time_4_OnlineLogs"
        Me.lbl_time_4_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_time_4_OnlineLogs.TabIndex = 10
        '
        'lbl_sent_by_4_OnlineLogs
        '
        Me.lbl_sent_by_4_OnlineLogs.AutoSize = True
        Me.lbl_sent_by_4_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_sent_by_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_sent_by_4_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_sent_by_4_OnlineLogs.Location = New System.Drawing.Point(83, 41)
        Me.lbl_sent_by_4_OnlineLogs.Name = "lbl_sent_by_4_OnlineLogs"
        Me.lbl_sent_by_4_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_sent_by_4_OnlineLogs.TabIndex = 9
        '
        'lbl_printer_4_OnlineLogs
        '
        Me.lbl_printer_4_OnlineLogs.AutoSize = True
        Me.lbl_printer_4_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_4_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lbl_printer_4_OnlineLogs.Location = New System.Drawing.Point(83, 16)
        Me.lbl_printer_4_OnlineLogs.Name = "lbl_printer_4_OnlineLogs"
        Me.lbl_printer_4_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_printer_4_OnlineLogs.TabIndex = 8
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label140.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label140.ForeColor = System.Drawing.Color.Silver
        Me.Label140.Location = New System.Drawing.Point(15, 66)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(68, 17)
        Me.Label140.TabIndex = 7
        Me.Label140.Text = "Time Sent:"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label141.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label141.ForeColor = System.Drawing.Color.Silver
        Me.Label141.Location = New System.Drawing.Point(15, 41)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(54, 17)
        Me.Label141.TabIndex = 6
        Me.Label141.Text = "Sent by:"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label142.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label142.ForeColor = System.Drawing.Color.Silver
        Me.Label142.Location = New System.Drawing.Point(15, 16)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(49, 17)
        Me.Label142.TabIndex = 5
        Me.Label142.Text = "Printer:"
        '
        'btnReprint_4_OnlineLogs
        '
        Me.btnReprint_4_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnReprint_4_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReprint_4_OnlineLogs.Enabled = False
        Me.btnReprint_4_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_4_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_4_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_4_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReprint_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint_4_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnReprint_4_OnlineLogs.Location = New System.Drawing.Point(-1, 622)
        Me.btnReprint_4_OnlineLogs.Name = "btnReprint_4_OnlineLogs"
        Me.btnReprint_4_OnlineLogs.Size = New System.Drawing.Size(140, 36)
        Me.btnReprint_4_OnlineLogs.TabIndex = 764
        Me.btnReprint_4_OnlineLogs.Text = "&Reprint"
        Me.btnReprint_4_OnlineLogs.UseVisualStyleBackColor = False
        '
        'lbl_inv_4_OnlineLogs
        '
        Me.lbl_inv_4_OnlineLogs.AutoSize = True
        Me.lbl_inv_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_inv_4_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lbl_inv_4_OnlineLogs.Location = New System.Drawing.Point(70, 9)
        Me.lbl_inv_4_OnlineLogs.Name = "lbl_inv_4_OnlineLogs"
        Me.lbl_inv_4_OnlineLogs.Size = New System.Drawing.Size(0, 19)
        Me.lbl_inv_4_OnlineLogs.TabIndex = 5
        '
        'lbl_4_OnlineLogs
        '
        Me.lbl_4_OnlineLogs.AutoSize = True
        Me.lbl_4_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lbl_4_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_4_OnlineLogs.Location = New System.Drawing.Point(1, 38)
        Me.lbl_4_OnlineLogs.Name = "lbl_4_OnlineLogs"
        Me.lbl_4_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_4_OnlineLogs.TabIndex = 4
        '
        'Panel8_OnlineLogs
        '
        Me.Panel8_OnlineLogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8_OnlineLogs.Controls.Add(Me.btnInvoice3)
        Me.Panel8_OnlineLogs.Controls.Add(Me.Panel9_OnlineLogs)
        Me.Panel8_OnlineLogs.Controls.Add(Me.btnReprint_3_OnlineLogs)
        Me.Panel8_OnlineLogs.Controls.Add(Me.lbl_inv_3_OnlineLogs)
        Me.Panel8_OnlineLogs.Controls.Add(Me.lbl_3_OnlineLogs)
        Me.Panel8_OnlineLogs.Location = New System.Drawing.Point(414, 0)
        Me.Panel8_OnlineLogs.Name = "Panel8_OnlineLogs"
        Me.Panel8_OnlineLogs.Size = New System.Drawing.Size(200, 760)
        Me.Panel8_OnlineLogs.TabIndex = 770
        '
        'btnInvoice3
        '
        Me.btnInvoice3.BackColor = System.Drawing.Color.Transparent
        Me.btnInvoice3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnInvoice3.Enabled = False
        Me.btnInvoice3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvoice3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvoice3.ForeColor = System.Drawing.Color.Transparent
        Me.btnInvoice3.Location = New System.Drawing.Point(138, 622)
        Me.btnInvoice3.Name = "btnInvoice3"
        Me.btnInvoice3.Size = New System.Drawing.Size(63, 36)
        Me.btnInvoice3.TabIndex = 767
        Me.btnInvoice3.Text = "&Invoice"
        Me.btnInvoice3.UseVisualStyleBackColor = False
        '
        'Panel9_OnlineLogs
        '
        Me.Panel9_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel9_OnlineLogs.Controls.Add(Me.lbl_printer_id_3_OnlineLogs)
        Me.Panel9_OnlineLogs.Controls.Add(Me.lbl_time_3_OnlineLogs)
        Me.Panel9_OnlineLogs.Controls.Add(Me.lbl_sent_by_3_OnlineLogs)
        Me.Panel9_OnlineLogs.Controls.Add(Me.lbl_printer_3_OnlineLogs)
        Me.Panel9_OnlineLogs.Controls.Add(Me.Label143)
        Me.Panel9_OnlineLogs.Controls.Add(Me.Label144)
        Me.Panel9_OnlineLogs.Controls.Add(Me.Label145)
        Me.Panel9_OnlineLogs.Location = New System.Drawing.Point(-2, 658)
        Me.Panel9_OnlineLogs.Name = "Panel9_OnlineLogs"
        Me.Panel9_OnlineLogs.Size = New System.Drawing.Size(200, 100)
        Me.Panel9_OnlineLogs.TabIndex = 765
        '
        'lbl_printer_id_3_OnlineLogs
        '
        Me.lbl_printer_id_3_OnlineLogs.AutoSize = True
        Me.lbl_printer_id_3_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_id_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_id_3_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lbl_printer_id_3_OnlineLogs.Location = New System.Drawing.Point(138, 82)
        Me.lbl_printer_id_3_OnlineLogs.Name = "lbl_printer_id_3_OnlineLogs"
        Me.lbl_printer_id_3_OnlineLogs.Size = New System.Drawing.Size(62, 17)
        Me.lbl_printer_id_3_OnlineLogs.TabIndex = 13
        Me.lbl_printer_id_3_OnlineLogs.Text = "Printer ID"
        Me.lbl_printer_id_3_OnlineLogs.Visible = False
        '
        'lbl_time_3_OnlineLogs
        '
        Me.lbl_time_3_OnlineLogs.AutoSize = True
        Me.lbl_time_3_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_time_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_time_3_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_time_3_OnlineLogs.Location = New System.Drawing.Point(85, 66)
        Me.lbl_time_3_OnlineLogs.Name = "lbl_time_3_OnlineLogs"
        Me.lbl_time_3_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_time_3_OnlineLogs.TabIndex = 10
        '
        'lbl_sent_by_3_OnlineLogs
        '
        Me.lbl_sent_by_3_OnlineLogs.AutoSize = True
        Me.lbl_sent_by_3_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_sent_by_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_sent_by_3_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_sent_by_3_OnlineLogs.Location = New System.Drawing.Point(85, 41)
        Me.lbl_sent_by_3_OnlineLogs.Name = "lbl_sent_by_3_OnlineLogs"
        Me.lbl_sent_by_3_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_sent_by_3_OnlineLogs.TabIndex = 9
        '
        'lbl_printer_3_OnlineLogs
        '
        Me.lbl_printer_3_OnlineLogs.AutoSize = True
        Me.lbl_printer_3_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_3_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lbl_printer_3_OnlineLogs.Location = New System.Drawing.Point(85, 16)
        Me.lbl_printer_3_OnlineLogs.Name = "lbl_printer_3_OnlineLogs"
        Me.lbl_printer_3_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_printer_3_OnlineLogs.TabIndex = 8
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label143.ForeColor = System.Drawing.Color.Silver
        Me.Label143.Location = New System.Drawing.Point(15, 66)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(68, 17)
        Me.Label143.TabIndex = 7
        Me.Label143.Text = "Time Sent:"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label144.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label144.ForeColor = System.Drawing.Color.Silver
        Me.Label144.Location = New System.Drawing.Point(15, 41)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(54, 17)
        Me.Label144.TabIndex = 6
        Me.Label144.Text = "Sent by:"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label145.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label145.ForeColor = System.Drawing.Color.Silver
        Me.Label145.Location = New System.Drawing.Point(15, 16)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(49, 17)
        Me.Label145.TabIndex = 5
        Me.Label145.Text = "Printer:"
        '
        'btnReprint_3_OnlineLogs
        '
        Me.btnReprint_3_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnReprint_3_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReprint_3_OnlineLogs.Enabled = False
        Me.btnReprint_3_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_3_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_3_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_3_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReprint_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint_3_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnReprint_3_OnlineLogs.Location = New System.Drawing.Point(-1, 622)
        Me.btnReprint_3_OnlineLogs.Name = "btnReprint_3_OnlineLogs"
        Me.btnReprint_3_OnlineLogs.Size = New System.Drawing.Size(140, 36)
        Me.btnReprint_3_OnlineLogs.TabIndex = 764
        Me.btnReprint_3_OnlineLogs.Text = "&Reprint"
        Me.btnReprint_3_OnlineLogs.UseVisualStyleBackColor = False
        '
        'lbl_inv_3_OnlineLogs
        '
        Me.lbl_inv_3_OnlineLogs.AutoSize = True
        Me.lbl_inv_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_inv_3_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lbl_inv_3_OnlineLogs.Location = New System.Drawing.Point(70, 9)
        Me.lbl_inv_3_OnlineLogs.Name = "lbl_inv_3_OnlineLogs"
        Me.lbl_inv_3_OnlineLogs.Size = New System.Drawing.Size(0, 19)
        Me.lbl_inv_3_OnlineLogs.TabIndex = 5
        '
        'lbl_3_OnlineLogs
        '
        Me.lbl_3_OnlineLogs.AutoSize = True
        Me.lbl_3_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lbl_3_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_3_OnlineLogs.Location = New System.Drawing.Point(1, 38)
        Me.lbl_3_OnlineLogs.Name = "lbl_3_OnlineLogs"
        Me.lbl_3_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_3_OnlineLogs.TabIndex = 4
        '
        'Panel6_OnlineLogs
        '
        Me.Panel6_OnlineLogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6_OnlineLogs.Controls.Add(Me.btnInvoice2)
        Me.Panel6_OnlineLogs.Controls.Add(Me.Panel7_OnlineLogs)
        Me.Panel6_OnlineLogs.Controls.Add(Me.btnReprint_2_OnlineLogs)
        Me.Panel6_OnlineLogs.Controls.Add(Me.lbl_inv_2_OnlineLogs)
        Me.Panel6_OnlineLogs.Controls.Add(Me.lbl_2_OnlineLogs)
        Me.Panel6_OnlineLogs.Location = New System.Drawing.Point(207, 0)
        Me.Panel6_OnlineLogs.Name = "Panel6_OnlineLogs"
        Me.Panel6_OnlineLogs.Size = New System.Drawing.Size(200, 760)
        Me.Panel6_OnlineLogs.TabIndex = 769
        '
        'btnInvoice2
        '
        Me.btnInvoice2.BackColor = System.Drawing.Color.Transparent
        Me.btnInvoice2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnInvoice2.Enabled = False
        Me.btnInvoice2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvoice2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvoice2.ForeColor = System.Drawing.Color.Transparent
        Me.btnInvoice2.Location = New System.Drawing.Point(136, 622)
        Me.btnInvoice2.Name = "btnInvoice2"
        Me.btnInvoice2.Size = New System.Drawing.Size(63, 36)
        Me.btnInvoice2.TabIndex = 767
        Me.btnInvoice2.Text = "&Invoice"
        Me.btnInvoice2.UseVisualStyleBackColor = False
        '
        'Panel7_OnlineLogs
        '
        Me.Panel7_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel7_OnlineLogs.Controls.Add(Me.lbl_printer_id_2_OnlineLogs)
        Me.Panel7_OnlineLogs.Controls.Add(Me.lbl_time_2_OnlineLogs)
        Me.Panel7_OnlineLogs.Controls.Add(Me.lbl_sent_by_2_OnlineLogs)
        Me.Panel7_OnlineLogs.Controls.Add(Me.lbl_printer_2_OnlineLogs)
        Me.Panel7_OnlineLogs.Controls.Add(Me.Label147)
        Me.Panel7_OnlineLogs.Controls.Add(Me.Label148)
        Me.Panel7_OnlineLogs.Controls.Add(Me.Label149)
        Me.Panel7_OnlineLogs.Location = New System.Drawing.Point(-2, 658)
        Me.Panel7_OnlineLogs.Name = "Panel7_OnlineLogs"
        Me.Panel7_OnlineLogs.Size = New System.Drawing.Size(200, 100)
        Me.Panel7_OnlineLogs.TabIndex = 765
        '
        'lbl_printer_id_2_OnlineLogs
        '
        Me.lbl_printer_id_2_OnlineLogs.AutoSize = True
        Me.lbl_printer_id_2_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_id_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_id_2_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lbl_printer_id_2_OnlineLogs.Location = New System.Drawing.Point(138, 82)
        Me.lbl_printer_id_2_OnlineLogs.Name = "lbl_printer_id_2_OnlineLogs"
        Me.lbl_printer_id_2_OnlineLogs.Size = New System.Drawing.Size(62, 17)
        Me.lbl_printer_id_2_OnlineLogs.TabIndex = 12
        Me.lbl_printer_id_2_OnlineLogs.Text = "Printer ID"
        Me.lbl_printer_id_2_OnlineLogs.Visible = False
        '
        'lbl_time_2_OnlineLogs
        '
        Me.lbl_time_2_OnlineLogs.AutoSize = True
        Me.lbl_time_2_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_time_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_time_2_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_time_2_OnlineLogs.Location = New System.Drawing.Point(85, 66)
        Me.lbl_time_2_OnlineLogs.Name = "lbl_time_2_OnlineLogs"
        Me.lbl_time_2_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_time_2_OnlineLogs.TabIndex = 10
        '
        'lbl_sent_by_2_OnlineLogs
        '
        Me.lbl_sent_by_2_OnlineLogs.AutoSize = True
        Me.lbl_sent_by_2_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_sent_by_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_sent_by_2_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_sent_by_2_OnlineLogs.Location = New System.Drawing.Point(85, 41)
        Me.lbl_sent_by_2_OnlineLogs.Name = "lbl_sent_by_2_OnlineLogs"
        Me.lbl_sent_by_2_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_sent_by_2_OnlineLogs.TabIndex = 9
        '
        'lbl_printer_2_OnlineLogs
        '
        Me.lbl_printer_2_OnlineLogs.AutoSize = True
        Me.lbl_printer_2_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_2_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lbl_printer_2_OnlineLogs.Location = New System.Drawing.Point(85, 16)
        Me.lbl_printer_2_OnlineLogs.Name = "lbl_printer_2_OnlineLogs"
        Me.lbl_printer_2_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_printer_2_OnlineLogs.TabIndex = 8
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label147.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label147.ForeColor = System.Drawing.Color.Silver
        Me.Label147.Location = New System.Drawing.Point(15, 66)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(68, 17)
        Me.Label147.TabIndex = 7
        Me.Label147.Text = "Time Sent:"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label148.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label148.ForeColor = System.Drawing.Color.Silver
        Me.Label148.Location = New System.Drawing.Point(15, 41)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(54, 17)
        Me.Label148.TabIndex = 6
        Me.Label148.Text = "Sent by:"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label149.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label149.ForeColor = System.Drawing.Color.Silver
        Me.Label149.Location = New System.Drawing.Point(15, 16)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(49, 17)
        Me.Label149.TabIndex = 5
        Me.Label149.Text = "Printer:"
        '
        'btnReprint_2_OnlineLogs
        '
        Me.btnReprint_2_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnReprint_2_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReprint_2_OnlineLogs.Enabled = False
        Me.btnReprint_2_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_2_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_2_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_2_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReprint_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint_2_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnReprint_2_OnlineLogs.Location = New System.Drawing.Point(-2, 622)
        Me.btnReprint_2_OnlineLogs.Name = "btnReprint_2_OnlineLogs"
        Me.btnReprint_2_OnlineLogs.Size = New System.Drawing.Size(140, 36)
        Me.btnReprint_2_OnlineLogs.TabIndex = 764
        Me.btnReprint_2_OnlineLogs.Text = "&Reprint"
        Me.btnReprint_2_OnlineLogs.UseVisualStyleBackColor = False
        '
        'lbl_inv_2_OnlineLogs
        '
        Me.lbl_inv_2_OnlineLogs.AutoSize = True
        Me.lbl_inv_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_inv_2_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lbl_inv_2_OnlineLogs.Location = New System.Drawing.Point(70, 9)
        Me.lbl_inv_2_OnlineLogs.Name = "lbl_inv_2_OnlineLogs"
        Me.lbl_inv_2_OnlineLogs.Size = New System.Drawing.Size(0, 19)
        Me.lbl_inv_2_OnlineLogs.TabIndex = 5
        '
        'lbl_2_OnlineLogs
        '
        Me.lbl_2_OnlineLogs.AutoSize = True
        Me.lbl_2_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lbl_2_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_2_OnlineLogs.Location = New System.Drawing.Point(1, 38)
        Me.lbl_2_OnlineLogs.Name = "lbl_2_OnlineLogs"
        Me.lbl_2_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_2_OnlineLogs.TabIndex = 4
        '
        'Panel4_OnlineLogs
        '
        Me.Panel4_OnlineLogs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4_OnlineLogs.Controls.Add(Me.btnInvoice1)
        Me.Panel4_OnlineLogs.Controls.Add(Me.Panel5_OnlineLogs)
        Me.Panel4_OnlineLogs.Controls.Add(Me.btnReprint_1_OnlineLogs)
        Me.Panel4_OnlineLogs.Controls.Add(Me.lbl_inv_1_OnlineLogs)
        Me.Panel4_OnlineLogs.Controls.Add(Me.lbl_1_OnlineLogs)
        Me.Panel4_OnlineLogs.Location = New System.Drawing.Point(0, 0)
        Me.Panel4_OnlineLogs.Name = "Panel4_OnlineLogs"
        Me.Panel4_OnlineLogs.Size = New System.Drawing.Size(200, 760)
        Me.Panel4_OnlineLogs.TabIndex = 767
        '
        'btnInvoice1
        '
        Me.btnInvoice1.BackColor = System.Drawing.Color.Transparent
        Me.btnInvoice1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnInvoice1.Enabled = False
        Me.btnInvoice1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnInvoice1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvoice1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvoice1.ForeColor = System.Drawing.Color.Transparent
        Me.btnInvoice1.Location = New System.Drawing.Point(138, 622)
        Me.btnInvoice1.Name = "btnInvoice1"
        Me.btnInvoice1.Size = New System.Drawing.Size(63, 36)
        Me.btnInvoice1.TabIndex = 766
        Me.btnInvoice1.Text = "&Invoice"
        Me.btnInvoice1.UseVisualStyleBackColor = False
        '
        'Panel5_OnlineLogs
        '
        Me.Panel5_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel5_OnlineLogs.Controls.Add(Me.lbl_printer_id_1_OnlineLogs)
        Me.Panel5_OnlineLogs.Controls.Add(Me.lbl_time_1_OnlineLogs)
        Me.Panel5_OnlineLogs.Controls.Add(Me.lbl_sent_by_1_OnlineLogs)
        Me.Panel5_OnlineLogs.Controls.Add(Me.lbl_printer_1_OnlineLogs)
        Me.Panel5_OnlineLogs.Controls.Add(Me.Label150)
        Me.Panel5_OnlineLogs.Controls.Add(Me.Label151)
        Me.Panel5_OnlineLogs.Controls.Add(Me.Label152)
        Me.Panel5_OnlineLogs.Location = New System.Drawing.Point(-2, 658)
        Me.Panel5_OnlineLogs.Name = "Panel5_OnlineLogs"
        Me.Panel5_OnlineLogs.Size = New System.Drawing.Size(200, 100)
        Me.Panel5_OnlineLogs.TabIndex = 765
        '
        'lbl_printer_id_1_OnlineLogs
        '
        Me.lbl_printer_id_1_OnlineLogs.AutoSize = True
        Me.lbl_printer_id_1_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_id_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_id_1_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lbl_printer_id_1_OnlineLogs.Location = New System.Drawing.Point(138, 82)
        Me.lbl_printer_id_1_OnlineLogs.Name = "lbl_printer_id_1_OnlineLogs"
        Me.lbl_printer_id_1_OnlineLogs.Size = New System.Drawing.Size(62, 17)
        Me.lbl_printer_id_1_OnlineLogs.TabIndex = 11
        Me.lbl_printer_id_1_OnlineLogs.Text = "Printer ID"
        Me.lbl_printer_id_1_OnlineLogs.Visible = False
        '
        'lbl_time_1_OnlineLogs
        '
        Me.lbl_time_1_OnlineLogs.AutoSize = True
        Me.lbl_time_1_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_time_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_time_1_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_time_1_OnlineLogs.Location = New System.Drawing.Point(84, 66)
        Me.lbl_time_1_OnlineLogs.Name = "lbl_time_1_OnlineLogs"
        Me.lbl_time_1_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_time_1_OnlineLogs.TabIndex = 10
        '
        'lbl_sent_by_1_OnlineLogs
        '
        Me.lbl_sent_by_1_OnlineLogs.AutoSize = True
        Me.lbl_sent_by_1_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_sent_by_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_sent_by_1_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_sent_by_1_OnlineLogs.Location = New System.Drawing.Point(84, 41)
        Me.lbl_sent_by_1_OnlineLogs.Name = "lbl_sent_by_1_OnlineLogs"
        Me.lbl_sent_by_1_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_sent_by_1_OnlineLogs.TabIndex = 9
        '
        'lbl_printer_1_OnlineLogs
        '
        Me.lbl_printer_1_OnlineLogs.AutoSize = True
        Me.lbl_printer_1_OnlineLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_printer_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.lbl_printer_1_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lbl_printer_1_OnlineLogs.Location = New System.Drawing.Point(84, 16)
        Me.lbl_printer_1_OnlineLogs.Name = "lbl_printer_1_OnlineLogs"
        Me.lbl_printer_1_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_printer_1_OnlineLogs.TabIndex = 8
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label150.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label150.ForeColor = System.Drawing.Color.Silver
        Me.Label150.Location = New System.Drawing.Point(15, 66)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(68, 17)
        Me.Label150.TabIndex = 7
        Me.Label150.Text = "Time Sent:"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label151.ForeColor = System.Drawing.Color.Silver
        Me.Label151.Location = New System.Drawing.Point(15, 41)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(54, 17)
        Me.Label151.TabIndex = 6
        Me.Label151.Text = "Sent by:"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label152.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Label152.ForeColor = System.Drawing.Color.Silver
        Me.Label152.Location = New System.Drawing.Point(15, 16)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(49, 17)
        Me.Label152.TabIndex = 5
        Me.Label152.Text = "Printer:"
        '
        'btnReprint_1_OnlineLogs
        '
        Me.btnReprint_1_OnlineLogs.BackColor = System.Drawing.Color.Transparent
        Me.btnReprint_1_OnlineLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReprint_1_OnlineLogs.Enabled = False
        Me.btnReprint_1_OnlineLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_1_OnlineLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_1_OnlineLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnReprint_1_OnlineLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReprint_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReprint_1_OnlineLogs.ForeColor = System.Drawing.Color.Transparent
        Me.btnReprint_1_OnlineLogs.Location = New System.Drawing.Point(-1, 622)
        Me.btnReprint_1_OnlineLogs.Name = "btnReprint_1_OnlineLogs"
        Me.btnReprint_1_OnlineLogs.Size = New System.Drawing.Size(140, 36)
        Me.btnReprint_1_OnlineLogs.TabIndex = 764
        Me.btnReprint_1_OnlineLogs.Text = "&Reprint"
        Me.btnReprint_1_OnlineLogs.UseVisualStyleBackColor = False
        '
        'lbl_inv_1_OnlineLogs
        '
        Me.lbl_inv_1_OnlineLogs.AutoSize = True
        Me.lbl_inv_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lbl_inv_1_OnlineLogs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lbl_inv_1_OnlineLogs.Location = New System.Drawing.Point(70, 9)
        Me.lbl_inv_1_OnlineLogs.Name = "lbl_inv_1_OnlineLogs"
        Me.lbl_inv_1_OnlineLogs.Size = New System.Drawing.Size(0, 19)
        Me.lbl_inv_1_OnlineLogs.TabIndex = 5
        '
        'lbl_1_OnlineLogs
        '
        Me.lbl_1_OnlineLogs.AutoSize = True
        Me.lbl_1_OnlineLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lbl_1_OnlineLogs.ForeColor = System.Drawing.Color.White
        Me.lbl_1_OnlineLogs.Location = New System.Drawing.Point(1, 38)
        Me.lbl_1_OnlineLogs.Name = "lbl_1_OnlineLogs"
        Me.lbl_1_OnlineLogs.Size = New System.Drawing.Size(0, 17)
        Me.lbl_1_OnlineLogs.TabIndex = 4
        '
        'xPanel_InviteSMS
        '
        Me.xPanel_InviteSMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.xPanel_InviteSMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.xPanel_InviteSMS.Controls.Add(Me.inner_InviteSMS)
        Me.xPanel_InviteSMS.Controls.Add(Me.TextBox22)
        Me.xPanel_InviteSMS.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.xPanel_InviteSMS.Location = New System.Drawing.Point(5000, 5000)
        Me.xPanel_InviteSMS.Name = "xPanel_InviteSMS"
        Me.xPanel_InviteSMS.Size = New System.Drawing.Size(820, 760)
        Me.xPanel_InviteSMS.TabIndex = 920
        '
        'inner_InviteSMS
        '
        Me.inner_InviteSMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.inner_InviteSMS.Controls.Add(Me.lblInviteError)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_Clear)
        Me.inner_InviteSMS.Controls.Add(Me.lblInviteNumber)
        Me.inner_InviteSMS.Controls.Add(Me.Label139)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_7)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_8)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_9)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_4)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_5)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_6)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_1)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_2)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_3)
        Me.inner_InviteSMS.Controls.Add(Me.btn_Invite_0)
        Me.inner_InviteSMS.Controls.Add(Me.btnSendInviteSMS)
        Me.inner_InviteSMS.Controls.Add(Me.btnCancelInviteSMS)
        Me.inner_InviteSMS.Location = New System.Drawing.Point(0, 0)
        Me.inner_InviteSMS.Name = "inner_InviteSMS"
        Me.inner_InviteSMS.Size = New System.Drawing.Size(820, 760)
        Me.inner_InviteSMS.TabIndex = 967
        '
        'lblInviteError
        '
        Me.lblInviteError.AutoSize = True
        Me.lblInviteError.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteError.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.lblInviteError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblInviteError.Location = New System.Drawing.Point(19, 574)
        Me.lblInviteError.Name = "lblInviteError"
        Me.lblInviteError.Size = New System.Drawing.Size(0, 25)
        Me.lblInviteError.TabIndex = 875
        '
        'btn_Invite_Clear
        '
        Me.btn_Invite_Clear.BackColor = System.Drawing.Color.Gray
        Me.btn_Invite_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_Clear.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.btn_Invite_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_Clear.Location = New System.Drawing.Point(270, 342)
        Me.btn_Invite_Clear.Name = "btn_Invite_Clear"
        Me.btn_Invite_Clear.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_Clear.TabIndex = 874
        Me.btn_Invite_Clear.Text = "Clear"
        Me.btn_Invite_Clear.UseVisualStyleBackColor = False
        '
        'lblInviteNumber
        '
        Me.lblInviteNumber.AutoSize = True
        Me.lblInviteNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteNumber.Font = New System.Drawing.Font("Segoe UI", 24.25!)
        Me.lblInviteNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblInviteNumber.Location = New System.Drawing.Point(262, 123)
        Me.lblInviteNumber.Name = "lblInviteNumber"
        Me.lblInviteNumber.Size = New System.Drawing.Size(92, 45)
        Me.lblInviteNumber.TabIndex = 873
        Me.lblInviteNumber.Text = "0424"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Font = New System.Drawing.Font("Segoe UI", 16.25!)
        Me.Label139.ForeColor = System.Drawing.Color.White
        Me.Label139.Location = New System.Drawing.Point(169, 65)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(387, 30)
        Me.Label139.TabIndex = 872
        Me.Label139.Text = "Please enter customer mobile number:"
        '
        'btn_Invite_7
        '
        Me.btn_Invite_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_7.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_7.Location = New System.Drawing.Point(270, 186)
        Me.btn_Invite_7.Name = "btn_Invite_7"
        Me.btn_Invite_7.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_7.TabIndex = 861
        Me.btn_Invite_7.Text = "7"
        Me.btn_Invite_7.UseVisualStyleBackColor = False
        '
        'btn_Invite_8
        '
        Me.btn_Invite_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_8.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_8.Location = New System.Drawing.Point(365, 186)
        Me.btn_Invite_8.Name = "btn_Invite_8"
        Me.btn_Invite_8.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_8.TabIndex = 862
        Me.btn_Invite_8.Text = "8"
        Me.btn_Invite_8.UseVisualStyleBackColor = False
        '
        'btn_Invite_9
        '
        Me.btn_Invite_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_9.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_9.Location = New System.Drawing.Point(460, 186)
        Me.btn_Invite_9.Name = "btn_Invite_9"
        Me.btn_Invite_9.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_9.TabIndex = 863
        Me.btn_Invite_9.Text = "9"
        Me.btn_Invite_9.UseVisualStyleBackColor = False
        '
        'btn_Invite_4
        '
        Me.btn_Invite_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_4.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_4.Location = New System.Drawing.Point(270, 238)
        Me.btn_Invite_4.Name = "btn_Invite_4"
        Me.btn_Invite_4.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_4.TabIndex = 864
        Me.btn_Invite_4.Text = "4"
        Me.btn_Invite_4.UseVisualStyleBackColor = False
        '
        'btn_Invite_5
        '
        Me.btn_Invite_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_5.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_5.Location = New System.Drawing.Point(365, 238)
        Me.btn_Invite_5.Name = "btn_Invite_5"
        Me.btn_Invite_5.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_5.TabIndex = 865
        Me.btn_Invite_5.Text = "5"
        Me.btn_Invite_5.UseVisualStyleBackColor = False
        '
        'btn_Invite_6
        '
        Me.btn_Invite_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_6.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_6.Location = New System.Drawing.Point(460, 238)
        Me.btn_Invite_6.Name = "btn_Invite_6"
        Me.btn_Invite_6.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_6.TabIndex = 866
        Me.btn_Invite_6.Text = "6"
        Me.btn_Invite_6.UseVisualStyleBackColor = False
        '
        'btn_Invite_1
        '
        Me.btn_Invite_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_1.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_1.Location = New System.Drawing.Point(270, 290)
        Me.btn_Invite_1.Name = "btn_Invite_1"
        Me.btn_Invite_1.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_1.TabIndex = 867
        Me.btn_Invite_1.Text = "1"
        Me.btn_Invite_1.UseVisualStyleBackColor = False
        '
        'btn_Invite_2
        '
        Me.btn_Invite_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_2.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_2.Location = New System.Drawing.Point(365, 290)
        Me.btn_Invite_2.Name = "btn_Invite_2"
        Me.btn_Invite_2.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_2.TabIndex = 868
        Me.btn_Invite_2.Text = "2"
        Me.btn_Invite_2.UseVisualStyleBackColor = False
        '
        'btn_Invite_3
        '
        Me.btn_Invite_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_3.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_3.Location = New System.Drawing.Point(460, 290)
        Me.btn_Invite_3.Name = "btn_Invite_3"
        Me.btn_Invite_3.Size = New System.Drawing.Size(96, 53)
        Me.btn_Invite_3.TabIndex = 869
        Me.btn_Invite_3.Text = "3"
        Me.btn_Invite_3.UseVisualStyleBackColor = False
        '
        'btn_Invite_0
        '
        Me.btn_Invite_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btn_Invite_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Invite_0.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Invite_0.ForeColor = System.Drawing.Color.White
        Me.btn_Invite_0.Location = New System.Drawing.Point(365, 342)
        Me.btn_Invite_0.Name = "btn_Invite_0"
        Me.btn_Invite_0.Size = New System.Drawing.Size(191, 53)
        Me.btn_Invite_0.TabIndex = 870
        Me.btn_Invite_0.Text = "0"
        Me.btn_Invite_0.UseVisualStyleBackColor = False
        '
        'btnSendInviteSMS
        '
        Me.btnSendInviteSMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.btnSendInviteSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSendInviteSMS.FlatAppearance.BorderSize = 0
        Me.btnSendInviteSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendInviteSMS.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.btnSendInviteSMS.ForeColor = System.Drawing.Color.Transparent
        Me.btnSendInviteSMS.Location = New System.Drawing.Point(270, 401)
        Me.btnSendInviteSMS.Name = "btnSendInviteSMS"
        Me.btnSendInviteSMS.Size = New System.Drawing.Size(286, 59)
        Me.btnSendInviteSMS.TabIndex = 859
        Me.btnSendInviteSMS.Text = "Send Invite SMS"
        Me.btnSendInviteSMS.UseVisualStyleBackColor = False
        '
        'btnCancelInviteSMS
        '
        Me.btnCancelInviteSMS.BackColor = System.Drawing.Color.White
        Me.btnCancelInviteSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancelInviteSMS.FlatAppearance.BorderSize = 0
        Me.btnCancelInviteSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelInviteSMS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelInviteSMS.ForeColor = System.Drawing.Color.Black
        Me.btnCancelInviteSMS.Location = New System.Drawing.Point(15, 704)
        Me.btnCancelInviteSMS.Name = "btnCancelInviteSMS"
        Me.btnCancelInviteSMS.Size = New System.Drawing.Size(137, 44)
        Me.btnCancelInviteSMS.TabIndex = 860
        Me.btnCancelInviteSMS.Text = "<< Cancel"
        Me.btnCancelInviteSMS.UseVisualStyleBackColor = False
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.TextBox22.Location = New System.Drawing.Point(3000, 22)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(348, 152)
        Me.TextBox22.TabIndex = 958
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblLogs)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(1040, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 759)
        Me.Panel2.TabIndex = 768
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(58, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 23)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "========="
        '
        'lblLogs
        '
        Me.lblLogs.AutoSize = True
        Me.lblLogs.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblLogs.ForeColor = System.Drawing.Color.White
        Me.lblLogs.Location = New System.Drawing.Point(22, 71)
        Me.lblLogs.Name = "lblLogs"
        Me.lblLogs.Size = New System.Drawing.Size(181, 17)
        Me.lblLogs.TabIndex = 7
        Me.lblLogs.Text = "There are no kitchen logs yet!"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(65, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Printer Logs"
        '
        'inner_PayDalviVia
        '
        Me.inner_PayDalviVia.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.inner_PayDalviVia.Controls.Add(Me.Label166)
        Me.inner_PayDalviVia.Controls.Add(Me.btnPrint)
        Me.inner_PayDalviVia.Controls.Add(Me.btn5Cents_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn10Cents_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn20Cents_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn50Cents_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn1Dollar_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn2Dollars_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btnCancelPayTakeaway_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_7_i)
        Me.inner_PayDalviVia.Controls.Add(Me.lblTotal_2_i)
        Me.inner_PayDalviVia.Controls.Add(Me.Label160)
        Me.inner_PayDalviVia.Controls.Add(Me.btnClearLast_i)
        Me.inner_PayDalviVia.Controls.Add(Me.txtAmountEntered_i)
        Me.inner_PayDalviVia.Controls.Add(Me.txtChange)
        Me.inner_PayDalviVia.Controls.Add(Me.btn50Dollars_i)
        Me.inner_PayDalviVia.Controls.Add(Me.Label163)
        Me.inner_PayDalviVia.Controls.Add(Me.btn20Dollars_i)
        Me.inner_PayDalviVia.Controls.Add(Me.txtTotal_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn10Dollars_i)
        Me.inner_PayDalviVia.Controls.Add(Me.Label165)
        Me.inner_PayDalviVia.Controls.Add(Me.btn5Dollars_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btnCash_i)
        Me.inner_PayDalviVia.Controls.Add(Me.lblAlreadyPaid_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_Dot_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_0_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_3_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_8_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_2_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_9_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_1_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_4_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_6_i)
        Me.inner_PayDalviVia.Controls.Add(Me.btn_5_i)
        Me.inner_PayDalviVia.Location = New System.Drawing.Point(5000, 5000)
        Me.inner_PayDalviVia.Name = "inner_PayDalviVia"
        Me.inner_PayDalviVia.Size = New System.Drawing.Size(820, 760)
        Me.inner_PayDalviVia.TabIndex = 967
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.Transparent
        Me.Label166.Font = New System.Drawing.Font("Segoe UI", 11.75!)
        Me.Label166.ForeColor = System.Drawing.Color.DarkGray
        Me.Label166.Location = New System.Drawing.Point(172, 583)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(96, 21)
        Me.Label166.TabIndex = 881
        Me.Label166.Text = "Print Invoice"
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnPrint.BackgroundImage = My.Resources.Resources.receipt
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(181, 505)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(77, 75)
        Me.btnPrint.TabIndex = 880
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btn5Cents_i
        '
        Me.btn5Cents_i.BackgroundImage = My.Resources.Resources._5_cents
        Me.btn5Cents_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn5Cents_i.Location = New System.Drawing.Point(449, 283)
        Me.btn5Cents_i.Name = "btn5Cents_i"
        Me.btn5Cents_i.Size = New System.Drawing.Size(58, 58)
        Me.btn5Cents_i.TabIndex = 879
        Me.btn5Cents_i.TabStop = False
        '
        'btn10Cents_i
        '
        Me.btn10Cents_i.BackgroundImage = My.Resources.Resources._10_cents
        Me.btn10Cents_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn10Cents_i.Location = New System.Drawing.Point(449, 227)
        Me.btn10Cents_i.Name = "btn10Cents_i"
        Me.btn10Cents_i.Size = New System.Drawing.Size(58, 58)
        Me.btn10Cents_i.TabIndex = 878
        Me.btn10Cents_i.TabStop = False
        '
        'btn20Cents_i
        '
        Me.btn20Cents_i.BackgroundImage = My.Resources.Resources._20_cents
        Me.btn20Cents_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn20Cents_i.Location = New System.Drawing.Point(449, 170)
        Me.btn20Cents_i.Name = "btn20Cents_i"
        Me.btn20Cents_i.Size = New System.Drawing.Size(58, 58)
        Me.btn20Cents_i.TabIndex = 877
        Me.btn20Cents_i.TabStop = False
        '
        'btn50Cents_i
        '
        Me.btn50Cents_i.BackgroundImage = My.Resources.Resources._50_cents
        Me.btn50Cents_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn50Cents_i.Location = New System.Drawing.Point(449, 113)
        Me.btn50Cents_i.Name = "btn50Cents_i"
        Me.btn50Cents_i.Size = New System.Drawing.Size(57, 57)
        Me.btn50Cents_i.TabIndex = 876
        Me.btn50Cents_i.TabStop = False
        '
        'btn1Dollar_i
        '
        Me.btn1Dollar_i.BackgroundImage = My.Resources.Resources._1_dollar
        Me.btn1Dollar_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn1Dollar_i.Location = New System.Drawing.Point(449, 56)
        Me.btn1Dollar_i.Name = "btn1Dollar_i"
        Me.btn1Dollar_i.Size = New System.Drawing.Size(57, 57)
        Me.btn1Dollar_i.TabIndex = 875
        Me.btn1Dollar_i.TabStop = False
        '
        'btn2Dollars_i
        '
        Me.btn2Dollars_i.BackgroundImage = My.Resources.Resources._2_dollar
        Me.btn2Dollars_i.Location = New System.Drawing.Point(449, -1)
        Me.btn2Dollars_i.Name = "btn2Dollars_i"
        Me.btn2Dollars_i.Size = New System.Drawing.Size(55, 55)
        Me.btn2Dollars_i.TabIndex = 874
        Me.btn2Dollars_i.TabStop = False
        '
        'btnCancelPayTakeaway_i
        '
        Me.btnCancelPayTakeaway_i.BackColor = System.Drawing.Color.White
        Me.btnCancelPayTakeaway_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancelPayTakeaway_i.FlatAppearance.BorderSize = 0
        Me.btnCancelPayTakeaway_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelPayTakeaway_i.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelPayTakeaway_i.ForeColor = System.Drawing.Color.Black
        Me.btnCancelPayTakeaway_i.Location = New System.Drawing.Point(9, 706)
        Me.btnCancelPayTakeaway_i.Name = "btnCancelPayTakeaway_i"
        Me.btnCancelPayTakeaway_i.Size = New System.Drawing.Size(113, 44)
        Me.btnCancelPayTakeaway_i.TabIndex = 858
        Me.btnCancelPayTakeaway_i.Text = "&Cancel"
        Me.btnCancelPayTakeaway_i.UseVisualStyleBackColor = False
        '
        'btn_7_i
        '
        Me.btn_7_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_7_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_7_i.FlatAppearance.BorderSize = 0
        Me.btn_7_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_7_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_7_i.ForeColor = System.Drawing.Color.White
        Me.btn_7_i.Location = New System.Drawing.Point(9, 0)
        Me.btn_7_i.Name = "btn_7_i"
        Me.btn_7_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_7_i.TabIndex = 688
        Me.btn_7_i.Text = "7"
        Me.btn_7_i.UseVisualStyleBackColor = False
        '
        'lblTotal_2_i
        '
        Me.lblTotal_2_i.AutoSize = True
        Me.lblTotal_2_i.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal_2_i.Font = New System.Drawing.Font("Segoe UI", 32.0!)
        Me.lblTotal_2_i.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblTotal_2_i.Location = New System.Drawing.Point(612, 304)
        Me.lblTotal_2_i.Name = "lblTotal_2_i"
        Me.lblTotal_2_i.Size = New System.Drawing.Size(126, 59)
        Me.lblTotal_2_i.TabIndex = 768
        Me.lblTotal_2_i.Text = "$0.00"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.BackColor = System.Drawing.Color.Transparent
        Me.Label160.Font = New System.Drawing.Font("Segoe UI", 11.75!)
        Me.Label160.ForeColor = System.Drawing.Color.DarkGray
        Me.Label160.Location = New System.Drawing.Point(584, 412)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(69, 21)
        Me.Label160.TabIndex = 724
        Me.Label160.Text = "Amount:"
        '
        'btnClearLast_i
        '
        Me.btnClearLast_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClearLast_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClearLast_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnClearLast_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearLast_i.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.btnClearLast_i.ForeColor = System.Drawing.Color.White
        Me.btnClearLast_i.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearLast_i.Location = New System.Drawing.Point(9, 409)
        Me.btnClearLast_i.Name = "btnClearLast_i"
        Me.btnClearLast_i.Size = New System.Drawing.Size(440, 71)
        Me.btnClearLast_i.TabIndex = 767
        Me.btnClearLast_i.Text = "Clear" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pay"
        Me.btnClearLast_i.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearLast_i.UseVisualStyleBackColor = False
        '
        'txtAmountEntered_i
        '
        Me.txtAmountEntered_i.BackColor = System.Drawing.Color.LightGray
        Me.txtAmountEntered_i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmountEntered_i.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.txtAmountEntered_i.Location = New System.Drawing.Point(657, 400)
        Me.txtAmountEntered_i.Name = "txtAmountEntered_i"
        Me.txtAmountEntered_i.ReadOnly = True
        Me.txtAmountEntered_i.Size = New System.Drawing.Size(162, 33)
        Me.txtAmountEntered_i.TabIndex = 687
        Me.txtAmountEntered_i.Text = "$0.00"
        Me.txtAmountEntered_i.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChange
        '
        Me.txtChange.BackColor = System.Drawing.Color.LightGray
        Me.txtChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChange.Font = New System.Drawing.Font("Segoe UI", 17.75!)
        Me.txtChange.ForeColor = System.Drawing.Color.Black
        Me.txtChange.Location = New System.Drawing.Point(622, 442)
        Me.txtChange.Name = "txtChange"
        Me.txtChange.ReadOnly = True
        Me.txtChange.Size = New System.Drawing.Size(197, 39)
        Me.txtChange.TabIndex = 686
        Me.txtChange.Text = "$0.00"
        Me.txtChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn50Dollars_i
        '
        Me.btn50Dollars_i.BackColor = System.Drawing.Color.Gray
        Me.btn50Dollars_i.BackgroundImage = My.Resources.Resources._50Dollars
        Me.btn50Dollars_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn50Dollars_i.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btn50Dollars_i.FlatAppearance.BorderSize = 0
        Me.btn50Dollars_i.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn50Dollars_i.ForeColor = System.Drawing.Color.White
        Me.btn50Dollars_i.Location = New System.Drawing.Point(269, 218)
        Me.btn50Dollars_i.Name = "btn50Dollars_i"
        Me.btn50Dollars_i.Size = New System.Drawing.Size(180, 74)
        Me.btn50Dollars_i.TabIndex = 765
        Me.btn50Dollars_i.UseVisualStyleBackColor = False
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.BackColor = System.Drawing.Color.Transparent
        Me.Label163.Font = New System.Drawing.Font("Segoe UI", 11.75!)
        Me.Label163.ForeColor = System.Drawing.Color.White
        Me.Label163.Location = New System.Drawing.Point(553, 458)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(66, 21)
        Me.Label163.TabIndex = 685
        Me.Label163.Text = "Change:"
        '
        'btn20Dollars_i
        '
        Me.btn20Dollars_i.BackColor = System.Drawing.Color.Gray
        Me.btn20Dollars_i.BackgroundImage = My.Resources.Resources._20Dollars
        Me.btn20Dollars_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn20Dollars_i.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btn20Dollars_i.FlatAppearance.BorderSize = 0
        Me.btn20Dollars_i.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn20Dollars_i.ForeColor = System.Drawing.Color.White
        Me.btn20Dollars_i.Location = New System.Drawing.Point(269, 145)
        Me.btn20Dollars_i.Name = "btn20Dollars_i"
        Me.btn20Dollars_i.Size = New System.Drawing.Size(180, 74)
        Me.btn20Dollars_i.TabIndex = 764
        Me.btn20Dollars_i.UseVisualStyleBackColor = False
        '
        'txtTotal_i
        '
        Me.txtTotal_i.BackColor = System.Drawing.Color.Gray
        Me.txtTotal_i.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal_i.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.txtTotal_i.ForeColor = System.Drawing.Color.White
        Me.txtTotal_i.Location = New System.Drawing.Point(657, 368)
        Me.txtTotal_i.Name = "txtTotal_i"
        Me.txtTotal_i.ReadOnly = True
        Me.txtTotal_i.Size = New System.Drawing.Size(162, 33)
        Me.txtTotal_i.TabIndex = 683
        Me.txtTotal_i.Text = "$0.00"
        Me.txtTotal_i.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn10Dollars_i
        '
        Me.btn10Dollars_i.BackColor = System.Drawing.Color.Gray
        Me.btn10Dollars_i.BackgroundImage = My.Resources.Resources._10Dollars
        Me.btn10Dollars_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn10Dollars_i.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btn10Dollars_i.FlatAppearance.BorderSize = 0
        Me.btn10Dollars_i.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10Dollars_i.ForeColor = System.Drawing.Color.White
        Me.btn10Dollars_i.Location = New System.Drawing.Point(269, 72)
        Me.btn10Dollars_i.Name = "btn10Dollars_i"
        Me.btn10Dollars_i.Size = New System.Drawing.Size(180, 74)
        Me.btn10Dollars_i.TabIndex = 763
        Me.btn10Dollars_i.UseVisualStyleBackColor = False
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.BackColor = System.Drawing.Color.Transparent
        Me.Label165.Font = New System.Drawing.Font("Segoe UI", 11.75!)
        Me.Label165.ForeColor = System.Drawing.Color.DarkGray
        Me.Label165.Location = New System.Drawing.Point(567, 379)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(88, 21)
        Me.Label165.TabIndex = 682
        Me.Label165.Text = "Remaining:"
        '
        'btn5Dollars_i
        '
        Me.btn5Dollars_i.BackColor = System.Drawing.Color.Gray
        Me.btn5Dollars_i.BackgroundImage = My.Resources.Resources._5Dollars
        Me.btn5Dollars_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn5Dollars_i.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.btn5Dollars_i.FlatAppearance.BorderSize = 0
        Me.btn5Dollars_i.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5Dollars_i.ForeColor = System.Drawing.Color.White
        Me.btn5Dollars_i.Location = New System.Drawing.Point(269, -1)
        Me.btn5Dollars_i.Name = "btn5Dollars_i"
        Me.btn5Dollars_i.Size = New System.Drawing.Size(180, 74)
        Me.btn5Dollars_i.TabIndex = 762
        Me.btn5Dollars_i.UseVisualStyleBackColor = False
        '
        'btnCash_i
        '
        Me.btnCash_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btnCash_i.BackgroundImage = My.Resources.Resources.payCash
        Me.btnCash_i.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCash_i.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCash_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCash_i.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.btnCash_i.ForeColor = System.Drawing.Color.White
        Me.btnCash_i.Location = New System.Drawing.Point(547, 3)
        Me.btnCash_i.Name = "btnCash_i"
        Me.btnCash_i.Size = New System.Drawing.Size(272, 298)
        Me.btnCash_i.TabIndex = 7
        Me.btnCash_i.Text = "Cash"
        Me.btnCash_i.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCash_i.UseVisualStyleBackColor = False
        '
        'lblAlreadyPaid_i
        '
        Me.lblAlreadyPaid_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAlreadyPaid_i.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblAlreadyPaid_i.Font = New System.Drawing.Font("Segoe UI", 14.75!)
        Me.lblAlreadyPaid_i.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblAlreadyPaid_i.Location = New System.Drawing.Point(9, 300)
        Me.lblAlreadyPaid_i.Multiline = True
        Me.lblAlreadyPaid_i.Name = "lblAlreadyPaid_i"
        Me.lblAlreadyPaid_i.ReadOnly = True
        Me.lblAlreadyPaid_i.Size = New System.Drawing.Size(440, 100)
        Me.lblAlreadyPaid_i.TabIndex = 761
        '
        'btn_Dot_i
        '
        Me.btn_Dot_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Dot_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Dot_i.FlatAppearance.BorderSize = 0
        Me.btn_Dot_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dot_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Dot_i.ForeColor = System.Drawing.Color.White
        Me.btn_Dot_i.Location = New System.Drawing.Point(181, 219)
        Me.btn_Dot_i.Name = "btn_Dot_i"
        Me.btn_Dot_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_Dot_i.TabIndex = 698
        Me.btn_Dot_i.Text = "."
        Me.btn_Dot_i.UseVisualStyleBackColor = False
        '
        'btn_0_i
        '
        Me.btn_0_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_0_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_0_i.FlatAppearance.BorderSize = 0
        Me.btn_0_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_0_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_0_i.ForeColor = System.Drawing.Color.White
        Me.btn_0_i.Location = New System.Drawing.Point(9, 219)
        Me.btn_0_i.Name = "btn_0_i"
        Me.btn_0_i.Size = New System.Drawing.Size(171, 72)
        Me.btn_0_i.TabIndex = 697
        Me.btn_0_i.Text = "0"
        Me.btn_0_i.UseVisualStyleBackColor = False
        '
        'btn_3_i
        '
        Me.btn_3_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_3_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_3_i.FlatAppearance.BorderSize = 0
        Me.btn_3_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_3_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_3_i.ForeColor = System.Drawing.Color.White
        Me.btn_3_i.Location = New System.Drawing.Point(181, 146)
        Me.btn_3_i.Name = "btn_3_i"
        Me.btn_3_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_3_i.TabIndex = 696
        Me.btn_3_i.Text = "3"
        Me.btn_3_i.UseVisualStyleBackColor = False
        '
        'btn_8_i
        '
        Me.btn_8_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_8_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_8_i.FlatAppearance.BorderSize = 0
        Me.btn_8_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_8_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_8_i.ForeColor = System.Drawing.Color.White
        Me.btn_8_i.Location = New System.Drawing.Point(95, 0)
        Me.btn_8_i.Name = "btn_8_i"
        Me.btn_8_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_8_i.TabIndex = 689
        Me.btn_8_i.Text = "8"
        Me.btn_8_i.UseVisualStyleBackColor = False
        '
        'btn_2_i
        '
        Me.btn_2_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_2_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_2_i.FlatAppearance.BorderSize = 0
        Me.btn_2_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_2_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_2_i.ForeColor = System.Drawing.Color.White
        Me.btn_2_i.Location = New System.Drawing.Point(95, 146)
        Me.btn_2_i.Name = "btn_2_i"
        Me.btn_2_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_2_i.TabIndex = 695
        Me.btn_2_i.Text = "2"
        Me.btn_2_i.UseVisualStyleBackColor = False
        '
        'btn_9_i
        '
        Me.btn_9_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_9_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_9_i.FlatAppearance.BorderSize = 0
        Me.btn_9_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_9_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_9_i.ForeColor = System.Drawing.Color.White
        Me.btn_9_i.Location = New System.Drawing.Point(181, 0)
        Me.btn_9_i.Name = "btn_9_i"
        Me.btn_9_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_9_i.TabIndex = 690
        Me.btn_9_i.Text = "9"
        Me.btn_9_i.UseVisualStyleBackColor = False
        '
        'btn_1_i
        '
        Me.btn_1_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_1_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_1_i.FlatAppearance.BorderSize = 0
        Me.btn_1_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_1_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_1_i.ForeColor = System.Drawing.Color.White
        Me.btn_1_i.Location = New System.Drawing.Point(9, 146)
        Me.btn_1_i.Name = "btn_1_i"
        Me.btn_1_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_1_i.TabIndex = 694
        Me.btn_1_i.Text = "1"
        Me.btn_1_i.UseVisualStyleBackColor = False
        '
        'btn_4_i
        '
        Me.btn_4_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_4_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_4_i.FlatAppearance.BorderSize = 0
        Me.btn_4_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_4_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_4_i.ForeColor = System.Drawing.Color.White
        Me.btn_4_i.Location = New System.Drawing.Point(9, 73)
        Me.btn_4_i.Name = "btn_4_i"
        Me.btn_4_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_4_i.TabIndex = 691
        Me.btn_4_i.Text = "4"
        Me.btn_4_i.UseVisualStyleBackColor = False
        '
        'btn_6_i
        '
        Me.btn_6_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_6_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_6_i.FlatAppearance.BorderSize = 0
        Me.btn_6_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_6_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_6_i.ForeColor = System.Drawing.Color.White
        Me.btn_6_i.Location = New System.Drawing.Point(181, 73)
        Me.btn_6_i.Name = "btn_6_i"
        Me.btn_6_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_6_i.TabIndex = 693
        Me.btn_6_i.Text = "6"
        Me.btn_6_i.UseVisualStyleBackColor = False
        '
        'btn_5_i
        '
        Me.btn_5_i.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_5_i.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_5_i.FlatAppearance.BorderSize = 0
        Me.btn_5_i.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_5_i.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_5_i.ForeColor = System.Drawing.Color.White
        Me.btn_5_i.Location = New System.Drawing.Point(95, 73)
        Me.btn_5_i.Name = "btn_5_i"
        Me.btn_5_i.Size = New System.Drawing.Size(85, 72)
        Me.btn_5_i.TabIndex = 692
        Me.btn_5_i.Text = "5"
        Me.btn_5_i.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Controls.Add(Me.inner_PayDalviVia)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.inner_OnlineLogs)
        Me.Controls.Add(Me.xPanel_InviteSMS)
        Me.Controls.Add(Me.xPanel_OnlineLogs)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Dalvivia Integration Service"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.xPanel_OnlineLogs.ResumeLayout(False)
        Me.xPanel_OnlineLogs.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.inner_OnlineLogs.ResumeLayout(False)
        Me.Panel10_OnlineLogs.ResumeLayout(False)
        Me.Panel10_OnlineLogs.PerformLayout()
        Me.Panel11_OnlineLogs.ResumeLayout(False)
        Me.Panel11_OnlineLogs.PerformLayout()
        Me.Panel8_OnlineLogs.ResumeLayout(False)
        Me.Panel8_OnlineLogs.PerformLayout()
        Me.Panel9_OnlineLogs.ResumeLayout(False)
        Me.Panel9_OnlineLogs.PerformLayout()
        Me.Panel6_OnlineLogs.ResumeLayout(False)
        Me.Panel6_OnlineLogs.PerformLayout()
        Me.Panel7_OnlineLogs.ResumeLayout(False)
        Me.Panel7_OnlineLogs.PerformLayout()
        Me.Panel4_OnlineLogs.ResumeLayout(False)
        Me.Panel4_OnlineLogs.PerformLayout()
        Me.Panel5_OnlineLogs.ResumeLayout(False)
        Me.Panel5_OnlineLogs.PerformLayout()
        Me.xPanel_InviteSMS.ResumeLayout(False)
        Me.xPanel_InviteSMS.PerformLayout()
        Me.inner_InviteSMS.ResumeLayout(False)
        Me.inner_InviteSMS.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.inner_PayDalviVia.ResumeLayout(False)
        Me.inner_PayDalviVia.PerformLayout()
        CType(Me.btn5Cents_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn10Cents_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn20Cents_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn50Cents_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn1Dollar_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn2Dollars_i, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
