<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TimerCheckLPT = New System.Windows.Forms.Timer(Me.components)
        Me.lblErrorLog = New System.Windows.Forms.Label()
        Me.ComboBoxCoinCheckerType = New System.Windows.Forms.ComboBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.InfoTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCounter8 = New System.Windows.Forms.TextBox()
        Me.txtValue8 = New System.Windows.Forms.TextBox()
        Me.txtPortID8 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCounter7 = New System.Windows.Forms.TextBox()
        Me.txtValue7 = New System.Windows.Forms.TextBox()
        Me.txtPortID7 = New System.Windows.Forms.TextBox()
        Me.btnResetCounter = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCounter6 = New System.Windows.Forms.TextBox()
        Me.txtValue6 = New System.Windows.Forms.TextBox()
        Me.txtPortID6 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCounter5 = New System.Windows.Forms.TextBox()
        Me.txtValue5 = New System.Windows.Forms.TextBox()
        Me.txtPortID5 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCounter4 = New System.Windows.Forms.TextBox()
        Me.txtValue4 = New System.Windows.Forms.TextBox()
        Me.txtPortID4 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCounter3 = New System.Windows.Forms.TextBox()
        Me.txtValue3 = New System.Windows.Forms.TextBox()
        Me.txtPortID3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCounter2 = New System.Windows.Forms.TextBox()
        Me.txtValue2 = New System.Windows.Forms.TextBox()
        Me.txtPortID2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCounter1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtValue1 = New System.Windows.Forms.TextBox()
        Me.txtPortID1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LCurrency = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LPortID = New System.Windows.Forms.Label()
        Me.LValue = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LSoftwarerevision = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBuildcode = New System.Windows.Forms.Label()
        Me.LID = New System.Windows.Forms.Label()
        Me.LProductcode = New System.Windows.Forms.Label()
        Me.LSerial = New System.Windows.Forms.Label()
        Me.btn_Activate = New System.Windows.Forms.Button()
        Me.TimerCheckStreamFile = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCheckccTalk = New System.Windows.Forms.Timer(Me.components)
        Me.TimerReconnect = New System.Windows.Forms.Timer(Me.components)
        Me.ListBoxLog = New System.Windows.Forms.ListBox()
        Me.lbl_Timer = New System.Windows.Forms.Label()
        Me.lbl_State = New System.Windows.Forms.Label()
        Me.lbl_Stats = New System.Windows.Forms.Label()
        Me.tmrExpiration = New System.Windows.Forms.Timer(Me.components)
        Me.InfoTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerCheckLPT
        '
        Me.TimerCheckLPT.Interval = 80
        '
        'lblErrorLog
        '
        Me.lblErrorLog.AutoSize = True
        Me.lblErrorLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorLog.Location = New System.Drawing.Point(10, 315)
        Me.lblErrorLog.Name = "lblErrorLog"
        Me.lblErrorLog.Size = New System.Drawing.Size(71, 13)
        Me.lblErrorLog.TabIndex = 15
        Me.lblErrorLog.Text = "Event Logger"
        '
        'ComboBoxCoinCheckerType
        '
        Me.ComboBoxCoinCheckerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCoinCheckerType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCoinCheckerType.FormattingEnabled = True
        Me.ComboBoxCoinCheckerType.Items.AddRange(New Object() {"--- Please Select ---", "LPT", "USB (ccTalk)"})
        Me.ComboBoxCoinCheckerType.Location = New System.Drawing.Point(106, 12)
        Me.ComboBoxCoinCheckerType.Name = "ComboBoxCoinCheckerType"
        Me.ComboBoxCoinCheckerType.Size = New System.Drawing.Size(115, 21)
        Me.ComboBoxCoinCheckerType.TabIndex = 16
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(231, 11)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(64, 23)
        Me.btnConnect.TabIndex = 17
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Coin Device Type"
        '
        'InfoTab
        '
        Me.InfoTab.Controls.Add(Me.TabPage1)
        Me.InfoTab.Controls.Add(Me.TabPage2)
        Me.InfoTab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoTab.ItemSize = New System.Drawing.Size(65, 18)
        Me.InfoTab.Location = New System.Drawing.Point(13, 42)
        Me.InfoTab.Name = "InfoTab"
        Me.InfoTab.SelectedIndex = 0
        Me.InfoTab.Size = New System.Drawing.Size(282, 270)
        Me.InfoTab.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txtCounter8)
        Me.TabPage1.Controls.Add(Me.txtValue8)
        Me.TabPage1.Controls.Add(Me.txtPortID8)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.txtCounter7)
        Me.TabPage1.Controls.Add(Me.txtValue7)
        Me.TabPage1.Controls.Add(Me.txtPortID7)
        Me.TabPage1.Controls.Add(Me.btnResetCounter)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txtCounter6)
        Me.TabPage1.Controls.Add(Me.txtValue6)
        Me.TabPage1.Controls.Add(Me.txtPortID6)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtCounter5)
        Me.TabPage1.Controls.Add(Me.txtValue5)
        Me.TabPage1.Controls.Add(Me.txtPortID5)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.txtCounter4)
        Me.TabPage1.Controls.Add(Me.txtValue4)
        Me.TabPage1.Controls.Add(Me.txtPortID4)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtCounter3)
        Me.TabPage1.Controls.Add(Me.txtValue3)
        Me.TabPage1.Controls.Add(Me.txtPortID3)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtCounter2)
        Me.TabPage1.Controls.Add(Me.txtValue2)
        Me.TabPage1.Controls.Add(Me.txtPortID2)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtCounter1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtValue1)
        Me.TabPage1.Controls.Add(Me.txtPortID1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(274, 244)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Channels"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(32, 216)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 22)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Test Channel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 193)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "8."
        '
        'txtCounter8
        '
        Me.txtCounter8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter8.Location = New System.Drawing.Point(193, 190)
        Me.txtCounter8.Name = "txtCounter8"
        Me.txtCounter8.ReadOnly = True
        Me.txtCounter8.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter8.TabIndex = 39
        '
        'txtValue8
        '
        Me.txtValue8.Enabled = False
        Me.txtValue8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue8.Location = New System.Drawing.Point(114, 190)
        Me.txtValue8.Name = "txtValue8"
        Me.txtValue8.Size = New System.Drawing.Size(65, 21)
        Me.txtValue8.TabIndex = 38
        '
        'txtPortID8
        '
        Me.txtPortID8.Enabled = False
        Me.txtPortID8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID8.Location = New System.Drawing.Point(32, 190)
        Me.txtPortID8.Name = "txtPortID8"
        Me.txtPortID8.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID8.TabIndex = 37
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 13)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "7."
        '
        'txtCounter7
        '
        Me.txtCounter7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter7.Location = New System.Drawing.Point(193, 167)
        Me.txtCounter7.Name = "txtCounter7"
        Me.txtCounter7.ReadOnly = True
        Me.txtCounter7.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter7.TabIndex = 35
        '
        'txtValue7
        '
        Me.txtValue7.Enabled = False
        Me.txtValue7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue7.Location = New System.Drawing.Point(114, 167)
        Me.txtValue7.Name = "txtValue7"
        Me.txtValue7.Size = New System.Drawing.Size(65, 21)
        Me.txtValue7.TabIndex = 34
        '
        'txtPortID7
        '
        Me.txtPortID7.Enabled = False
        Me.txtPortID7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID7.Location = New System.Drawing.Point(32, 167)
        Me.txtPortID7.Name = "txtPortID7"
        Me.txtPortID7.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID7.TabIndex = 33
        '
        'btnResetCounter
        '
        Me.btnResetCounter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetCounter.Location = New System.Drawing.Point(192, 216)
        Me.btnResetCounter.Name = "btnResetCounter"
        Me.btnResetCounter.Size = New System.Drawing.Size(65, 22)
        Me.btnResetCounter.TabIndex = 31
        Me.btnResetCounter.Text = "Reset"
        Me.btnResetCounter.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 147)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "6."
        '
        'txtCounter6
        '
        Me.txtCounter6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter6.Location = New System.Drawing.Point(193, 144)
        Me.txtCounter6.Name = "txtCounter6"
        Me.txtCounter6.ReadOnly = True
        Me.txtCounter6.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter6.TabIndex = 29
        '
        'txtValue6
        '
        Me.txtValue6.Enabled = False
        Me.txtValue6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue6.Location = New System.Drawing.Point(114, 144)
        Me.txtValue6.Name = "txtValue6"
        Me.txtValue6.Size = New System.Drawing.Size(65, 21)
        Me.txtValue6.TabIndex = 28
        '
        'txtPortID6
        '
        Me.txtPortID6.Enabled = False
        Me.txtPortID6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID6.Location = New System.Drawing.Point(32, 144)
        Me.txtPortID6.Name = "txtPortID6"
        Me.txtPortID6.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID6.TabIndex = 27
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 13)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "5."
        '
        'txtCounter5
        '
        Me.txtCounter5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter5.Location = New System.Drawing.Point(193, 121)
        Me.txtCounter5.Name = "txtCounter5"
        Me.txtCounter5.ReadOnly = True
        Me.txtCounter5.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter5.TabIndex = 25
        '
        'txtValue5
        '
        Me.txtValue5.Enabled = False
        Me.txtValue5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue5.Location = New System.Drawing.Point(114, 121)
        Me.txtValue5.Name = "txtValue5"
        Me.txtValue5.Size = New System.Drawing.Size(65, 21)
        Me.txtValue5.TabIndex = 24
        '
        'txtPortID5
        '
        Me.txtPortID5.Enabled = False
        Me.txtPortID5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID5.Location = New System.Drawing.Point(32, 121)
        Me.txtPortID5.Name = "txtPortID5"
        Me.txtPortID5.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID5.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(4, 101)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "4."
        '
        'txtCounter4
        '
        Me.txtCounter4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter4.Location = New System.Drawing.Point(193, 98)
        Me.txtCounter4.Name = "txtCounter4"
        Me.txtCounter4.ReadOnly = True
        Me.txtCounter4.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter4.TabIndex = 21
        '
        'txtValue4
        '
        Me.txtValue4.Enabled = False
        Me.txtValue4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue4.Location = New System.Drawing.Point(114, 98)
        Me.txtValue4.Name = "txtValue4"
        Me.txtValue4.Size = New System.Drawing.Size(65, 21)
        Me.txtValue4.TabIndex = 20
        '
        'txtPortID4
        '
        Me.txtPortID4.Enabled = False
        Me.txtPortID4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID4.Location = New System.Drawing.Point(32, 98)
        Me.txtPortID4.Name = "txtPortID4"
        Me.txtPortID4.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID4.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "3."
        '
        'txtCounter3
        '
        Me.txtCounter3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter3.Location = New System.Drawing.Point(193, 75)
        Me.txtCounter3.Name = "txtCounter3"
        Me.txtCounter3.ReadOnly = True
        Me.txtCounter3.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter3.TabIndex = 13
        '
        'txtValue3
        '
        Me.txtValue3.Enabled = False
        Me.txtValue3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue3.Location = New System.Drawing.Point(114, 75)
        Me.txtValue3.Name = "txtValue3"
        Me.txtValue3.Size = New System.Drawing.Size(65, 21)
        Me.txtValue3.TabIndex = 12
        '
        'txtPortID3
        '
        Me.txtPortID3.Enabled = False
        Me.txtPortID3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID3.Location = New System.Drawing.Point(32, 75)
        Me.txtPortID3.Name = "txtPortID3"
        Me.txtPortID3.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID3.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "2."
        '
        'txtCounter2
        '
        Me.txtCounter2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter2.Location = New System.Drawing.Point(193, 52)
        Me.txtCounter2.Name = "txtCounter2"
        Me.txtCounter2.ReadOnly = True
        Me.txtCounter2.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter2.TabIndex = 9
        '
        'txtValue2
        '
        Me.txtValue2.Enabled = False
        Me.txtValue2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue2.Location = New System.Drawing.Point(114, 52)
        Me.txtValue2.Name = "txtValue2"
        Me.txtValue2.Size = New System.Drawing.Size(65, 21)
        Me.txtValue2.TabIndex = 8
        '
        'txtPortID2
        '
        Me.txtPortID2.Enabled = False
        Me.txtPortID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID2.Location = New System.Drawing.Point(32, 52)
        Me.txtPortID2.Name = "txtPortID2"
        Me.txtPortID2.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID2.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "1."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(196, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Counter"
        '
        'txtCounter1
        '
        Me.txtCounter1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter1.Location = New System.Drawing.Point(193, 29)
        Me.txtCounter1.Name = "txtCounter1"
        Me.txtCounter1.ReadOnly = True
        Me.txtCounter1.Size = New System.Drawing.Size(65, 21)
        Me.txtCounter1.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(126, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Value"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(38, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Port ID"
        '
        'txtValue1
        '
        Me.txtValue1.Enabled = False
        Me.txtValue1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue1.Location = New System.Drawing.Point(114, 29)
        Me.txtValue1.Name = "txtValue1"
        Me.txtValue1.Size = New System.Drawing.Size(65, 21)
        Me.txtValue1.TabIndex = 1
        '
        'txtPortID1
        '
        Me.txtPortID1.Enabled = False
        Me.txtPortID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortID1.Location = New System.Drawing.Point(32, 29)
        Me.txtPortID1.Name = "txtPortID1"
        Me.txtPortID1.Size = New System.Drawing.Size(65, 21)
        Me.txtPortID1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.LCurrency)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.LPortID)
        Me.TabPage2.Controls.Add(Me.LValue)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Controls.Add(Me.LSoftwarerevision)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.LType)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.LBuildcode)
        Me.TabPage2.Controls.Add(Me.LID)
        Me.TabPage2.Controls.Add(Me.LProductcode)
        Me.TabPage2.Controls.Add(Me.LSerial)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(274, 244)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Device Info"
        '
        'LCurrency
        '
        Me.LCurrency.AutoSize = True
        Me.LCurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCurrency.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCurrency.Location = New System.Drawing.Point(173, 196)
        Me.LCurrency.Name = "LCurrency"
        Me.LCurrency.Size = New System.Drawing.Size(74, 16)
        Me.LCurrency.TabIndex = 41
        Me.LCurrency.Text = "LCurrency"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 16)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Port ID:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 196)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 16)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Value:"
        '
        'LPortID
        '
        Me.LPortID.AutoSize = True
        Me.LPortID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPortID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPortID.Location = New System.Drawing.Point(122, 174)
        Me.LPortID.Name = "LPortID"
        Me.LPortID.Size = New System.Drawing.Size(57, 16)
        Me.LPortID.TabIndex = 37
        Me.LPortID.Text = "LPortID"
        '
        'LValue
        '
        Me.LValue.AutoSize = True
        Me.LValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LValue.Location = New System.Drawing.Point(122, 196)
        Me.LValue.Name = "LValue"
        Me.LValue.Size = New System.Drawing.Size(51, 16)
        Me.LValue.TabIndex = 38
        Me.LValue.Text = "LValue"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox3.Location = New System.Drawing.Point(-5, 157)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(284, 96)
        Me.PictureBox3.TabIndex = 36
        Me.PictureBox3.TabStop = False
        '
        'LSoftwarerevision
        '
        Me.LSoftwarerevision.AutoSize = True
        Me.LSoftwarerevision.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSoftwarerevision.Location = New System.Drawing.Point(122, 124)
        Me.LSoftwarerevision.Name = "LSoftwarerevision"
        Me.LSoftwarerevision.Size = New System.Drawing.Size(126, 16)
        Me.LSoftwarerevision.TabIndex = 23
        Me.LSoftwarerevision.Text = "LSoftwarerevision"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 16)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Type:"
        '
        'LType
        '
        Me.LType.AutoSize = True
        Me.LType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LType.Location = New System.Drawing.Point(122, 16)
        Me.LType.Name = "LType"
        Me.LType.Size = New System.Drawing.Size(46, 16)
        Me.LType.TabIndex = 29
        Me.LType.Text = "LType"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Buildcode:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "ID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "ProductCode:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Serial:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Software Rev.:"
        '
        'LBuildcode
        '
        Me.LBuildcode.AutoSize = True
        Me.LBuildcode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBuildcode.Location = New System.Drawing.Point(122, 38)
        Me.LBuildcode.Name = "LBuildcode"
        Me.LBuildcode.Size = New System.Drawing.Size(76, 16)
        Me.LBuildcode.TabIndex = 19
        Me.LBuildcode.Text = "LBuildcode"
        '
        'LID
        '
        Me.LID.AutoSize = True
        Me.LID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LID.Location = New System.Drawing.Point(122, 60)
        Me.LID.Name = "LID"
        Me.LID.Size = New System.Drawing.Size(29, 16)
        Me.LID.TabIndex = 20
        Me.LID.Text = "LID"
        '
        'LProductcode
        '
        Me.LProductcode.AutoSize = True
        Me.LProductcode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LProductcode.Location = New System.Drawing.Point(122, 82)
        Me.LProductcode.Name = "LProductcode"
        Me.LProductcode.Size = New System.Drawing.Size(97, 16)
        Me.LProductcode.TabIndex = 21
        Me.LProductcode.Text = "LProductcode"
        '
        'LSerial
        '
        Me.LSerial.AutoSize = True
        Me.LSerial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSerial.Location = New System.Drawing.Point(122, 102)
        Me.LSerial.Name = "LSerial"
        Me.LSerial.Size = New System.Drawing.Size(51, 16)
        Me.LSerial.TabIndex = 22
        Me.LSerial.Text = "LSerial"
        '
        'btn_Activate
        '
        Me.btn_Activate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Activate.Location = New System.Drawing.Point(13, 513)
        Me.btn_Activate.Name = "btn_Activate"
        Me.btn_Activate.Size = New System.Drawing.Size(164, 26)
        Me.btn_Activate.TabIndex = 22
        Me.btn_Activate.Text = "CoinListener Activation"
        Me.btn_Activate.UseVisualStyleBackColor = True
        '
        'TimerReconnect
        '
        Me.TimerReconnect.Interval = 3000
        '
        'ListBoxLog
        '
        Me.ListBoxLog.BackColor = System.Drawing.Color.Black
        Me.ListBoxLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxLog.ForeColor = System.Drawing.Color.Lime
        Me.ListBoxLog.FormattingEnabled = True
        Me.ListBoxLog.Items.AddRange(New Object() {"QuavoVel's Jukebox CoinTester"})
        Me.ListBoxLog.Location = New System.Drawing.Point(13, 331)
        Me.ListBoxLog.Name = "ListBoxLog"
        Me.ListBoxLog.Size = New System.Drawing.Size(280, 134)
        Me.ListBoxLog.TabIndex = 21
        '
        'lbl_Timer
        '
        Me.lbl_Timer.AutoSize = True
        Me.lbl_Timer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Timer.Location = New System.Drawing.Point(10, 473)
        Me.lbl_Timer.Name = "lbl_Timer"
        Me.lbl_Timer.Size = New System.Drawing.Size(71, 13)
        Me.lbl_Timer.TabIndex = 23
        Me.lbl_Timer.Text = "Timer Status:"
        '
        'lbl_State
        '
        Me.lbl_State.AutoSize = True
        Me.lbl_State.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_State.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_State.Location = New System.Drawing.Point(10, 493)
        Me.lbl_State.Name = "lbl_State"
        Me.lbl_State.Size = New System.Drawing.Size(56, 13)
        Me.lbl_State.TabIndex = 24
        Me.lbl_State.Text = "Loading..."
        '
        'lbl_Stats
        '
        Me.lbl_Stats.AutoSize = True
        Me.lbl_Stats.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Stats.Location = New System.Drawing.Point(80, 473)
        Me.lbl_Stats.Name = "lbl_Stats"
        Me.lbl_Stats.Size = New System.Drawing.Size(63, 13)
        Me.lbl_Stats.TabIndex = 25
        Me.lbl_Stats.Text = "Stopped..."
        '
        'tmrExpiration
        '
        Me.tmrExpiration.Interval = 30000
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(306, 549)
        Me.Controls.Add(Me.lbl_Stats)
        Me.Controls.Add(Me.lbl_State)
        Me.Controls.Add(Me.lbl_Timer)
        Me.Controls.Add(Me.btn_Activate)
        Me.Controls.Add(Me.ListBoxLog)
        Me.Controls.Add(Me.InfoTab)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.ComboBoxCoinCheckerType)
        Me.Controls.Add(Me.lblErrorLog)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CoinListener LPT/USB"
        Me.InfoTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnResetCounter As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCoinCheckerType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblErrorLog As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents InfoTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TimerCheckccTalk As System.Windows.Forms.Timer
    Friend WithEvents TimerCheckLPT As System.Windows.Forms.Timer
    Friend WithEvents TimerCheckStreamFile As System.Windows.Forms.Timer
    Friend WithEvents TimerReconnect As System.Windows.Forms.Timer
    Friend WithEvents txtCounter1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCounter8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPortID8 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue4 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue5 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue6 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue7 As System.Windows.Forms.TextBox
    Friend WithEvents txtValue8 As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxLog As System.Windows.Forms.ListBox
    Friend WithEvents btn_Activate As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LType As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LBuildcode As System.Windows.Forms.Label
    Friend WithEvents LID As System.Windows.Forms.Label
    Friend WithEvents LProductcode As System.Windows.Forms.Label
    Friend WithEvents LSerial As System.Windows.Forms.Label
    Friend WithEvents LSoftwarerevision As System.Windows.Forms.Label
    Friend WithEvents lbl_Timer As System.Windows.Forms.Label
    Friend WithEvents lbl_State As System.Windows.Forms.Label
    Friend WithEvents lbl_Stats As System.Windows.Forms.Label
    Friend WithEvents tmrExpiration As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LCurrency As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LPortID As System.Windows.Forms.Label
    Friend WithEvents LValue As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

End Class
