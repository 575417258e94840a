Partial Class frm_Main

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ts_Main = New System.Windows.Forms.MenuStrip()
        Me.ts_Datei = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_COM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Senden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Prot_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ende = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_Digital = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Ausgang_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_Analog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_00 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_06 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ADW_15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_Temperatur = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Baustein = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Temperatur_Adr_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Dokumentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Hilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Fernwartung = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Systeminformationen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_Programminfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.sts_Main = New System.Windows.Forms.StatusStrip()
        Me.sts_COM_Settings = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sts_Datum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmr_Uhrzeit = New System.Windows.Forms.Timer(Me.components)
        Me.gb_COM = New System.Windows.Forms.GroupBox()
        Me.lbl_COM_Port = New System.Windows.Forms.Label()
        Me.cbo_COM = New System.Windows.Forms.ComboBox()
        Me.lbl_Baudrate_Port = New System.Windows.Forms.Label()
        Me.cbo_Baudrate = New System.Windows.Forms.ComboBox()
        Me.lbl_Databits_Port = New System.Windows.Forms.Label()
        Me.cbo_Databits = New System.Windows.Forms.ComboBox()
        Me.lbl_Parity_Port = New System.Windows.Forms.Label()
        Me.cbo_Paritaet = New System.Windows.Forms.ComboBox()
        Me.lbl_Stopbits_Port = New System.Windows.Forms.Label()
        Me.cbo_Stopbits = New System.Windows.Forms.ComboBox()
        Me.lbl_COM_Status = New System.Windows.Forms.Label()
        Me.LED_COM = New Control_LED_Configurable.Control_LED_Garrovex()
        Me.cmd_COM = New sevSoft.sevButton()
        Me.gb_Sonstiges = New System.Windows.Forms.GroupBox()
        Me.lbl_ADR = New System.Windows.Forms.Label()
        Me.cbo_ADR = New System.Windows.Forms.ComboBox()
        Me.lbl_SVR = New System.Windows.Forms.Label()
        Me.cbo_SVR = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbo_Interval = New System.Windows.Forms.ComboBox()
        Me.chk_Prot = New System.Windows.Forms.CheckBox()
        Me.chk_Impuls = New System.Windows.Forms.CheckBox()
        Me.cmd_Senden = New sevSoft.sevButton()
        Me.cmd_Prot_Open = New sevSoft.sevButton()
        Me.cmd_Ende = New sevSoft.sevButton()
        Me.SevButton1 = New sevSoft.sevButton()
        Me.gb_Ausgang = New System.Windows.Forms.GroupBox()
        Me.lbl_Header_Out = New System.Windows.Forms.Label()
        Me.txt_Header_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_Header_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_ADR_Out = New System.Windows.Forms.Label()
        Me.txt_ADR_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_ADR_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_SVR_Out = New System.Windows.Forms.Label()
        Me.txt_SVR_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_SVR_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_ART_Out = New System.Windows.Forms.Label()
        Me.txt_Art_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_ART_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P0_Out = New System.Windows.Forms.Label()
        Me.txt_P0_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P0_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P1_Out = New System.Windows.Forms.Label()
        Me.txt_P1_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P1_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P2_Out = New System.Windows.Forms.Label()
        Me.txt_P2_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P2_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P3_Out = New System.Windows.Forms.Label()
        Me.txt_P3_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P3_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P4_Out = New System.Windows.Forms.Label()
        Me.txt_P4_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P4_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P5_Out = New System.Windows.Forms.Label()
        Me.txt_P5_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P5_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P6_Out = New System.Windows.Forms.Label()
        Me.txt_P6_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P6_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_P7_Out = New System.Windows.Forms.Label()
        Me.txt_P7_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_P7_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_RW_Out = New System.Windows.Forms.Label()
        Me.txt_RW_Dez_Out = New System.Windows.Forms.TextBox()
        Me.txt_RW_Hex_Out = New System.Windows.Forms.TextBox()
        Me.lbl_Dez_Out = New System.Windows.Forms.Label()
        Me.lbl_Hex_Out = New System.Windows.Forms.Label()
        Me.gb_Eingang = New System.Windows.Forms.GroupBox()
        Me.lbl_Header_In = New System.Windows.Forms.Label()
        Me.txt_Header_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_Header_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_ADR_In = New System.Windows.Forms.Label()
        Me.txt_ADR_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_ADR_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_SVR_In = New System.Windows.Forms.Label()
        Me.txt_SVR_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_SVR_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_ART_In = New System.Windows.Forms.Label()
        Me.txt_ART_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_ART_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P0_In = New System.Windows.Forms.Label()
        Me.txt_P0_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P0_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P1_In = New System.Windows.Forms.Label()
        Me.txt_P1_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P1_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P2_In = New System.Windows.Forms.Label()
        Me.txt_P2_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P2_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P3_In = New System.Windows.Forms.Label()
        Me.txt_P3_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P3_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P4_In = New System.Windows.Forms.Label()
        Me.txt_P4_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P4_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P5_In = New System.Windows.Forms.Label()
        Me.txt_P5_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P5_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P6_In = New System.Windows.Forms.Label()
        Me.txt_P6_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P6_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_P7_In = New System.Windows.Forms.Label()
        Me.txt_P7_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_P7_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_RW_In = New System.Windows.Forms.Label()
        Me.txt_RW_Dez_In = New System.Windows.Forms.TextBox()
        Me.txt_RW_Hex_In = New System.Windows.Forms.TextBox()
        Me.lbl_Dez_In = New System.Windows.Forms.Label()
        Me.lbl_Hex_In = New System.Windows.Forms.Label()
        Me.txt_Receive = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_Ergebnis_1 = New System.Windows.Forms.TextBox()
        Me.txt_Ergebnis_2 = New System.Windows.Forms.TextBox()
        Me.txt_Ergebnis_3 = New System.Windows.Forms.TextBox()
        Me.txt_Ergebnis_4 = New System.Windows.Forms.TextBox()
        Me.tp_Main = New System.Windows.Forms.TabControl()
        Me.tp_Status = New System.Windows.Forms.TabPage()
        Me.tp_Digital = New System.Windows.Forms.TabPage()
        Me.tp_Analog = New System.Windows.Forms.TabPage()
        Me.tp_RTC = New System.Windows.Forms.TabPage()
        Me.tp_Temperatur = New System.Windows.Forms.TabPage()
        Me.tp_Netzwerk = New System.Windows.Forms.TabPage()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.cbo_Status = New System.Windows.Forms.ComboBox()
        Me.cmd_MC_Check = New System.Windows.Forms.Button()
        Me.lbl_Microcontroller = New System.Windows.Forms.Label()
        Me.lbl_Hardware = New System.Windows.Forms.Label()
        Me.lbl_Taktfrequenz = New System.Windows.Forms.Label()
        Me.lbl_Firmware = New System.Windows.Forms.Label()
        Me.lbl_Prot = New System.Windows.Forms.Label()
        Me.lbl_Adresse = New System.Windows.Forms.Label()
        Me.lbl_Bootloader = New System.Windows.Forms.Label()
        Me.lbl_Debug_Mode = New System.Windows.Forms.Label()
        Me.lbl_Interface = New System.Windows.Forms.Label()
        Me.lbl_Baudrate = New System.Windows.Forms.Label()
        Me.lbl_RTC_Baustein = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Sensor = New System.Windows.Forms.Label()
        Me.cbo_Set_Adresse = New System.Windows.Forms.ComboBox()
        Me.cbo_Set_Baudrate = New System.Windows.Forms.ComboBox()
        Me.cbo_I2C_Speed = New System.Windows.Forms.ComboBox()
        Me.cmd_Set_Adresse = New System.Windows.Forms.Button()
        Me.cmd_Set_Baudrate = New System.Windows.Forms.Button()
        Me.cmd_I2C_Speed = New System.Windows.Forms.Button()
        Me.cmd_Reset = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_1 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_2 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_3 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_4 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_5 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_6 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_7 = New System.Windows.Forms.Button()
        Me.cmd_Ausgang_8 = New System.Windows.Forms.Button()
        Me.cmd_All_Outputs = New System.Windows.Forms.Button()
        Me.lbl_RW_Digital = New System.Windows.Forms.Label()
        Me.cbo_RW_Digital = New System.Windows.Forms.ComboBox()
        Me.lbl_Digital_Port = New System.Windows.Forms.Label()
        Me.cbo_Digital = New System.Windows.Forms.ComboBox()
        Me.cmd_Port_Befehl = New System.Windows.Forms.Button()
        Me.Portanzeige1 = New Portanzeige.Portanzeige()
        Me.lbl_Digital_Wert = New System.Windows.Forms.Label()
        Me.Segmentanzeige_Digital = New Segmentanzeige.Segmentanzeige()
        Me.lbl_Analog_Kanal = New System.Windows.Forms.Label()
        Me.cbo_ADW_Kanal = New System.Windows.Forms.ComboBox()
        Me.lbl_Register = New System.Windows.Forms.Label()
        Me.cbo_Register = New System.Windows.Forms.ComboBox()
        Me.lbl_Spannung = New System.Windows.Forms.Label()
        Me.cbo_Spannung = New System.Windows.Forms.ComboBox()
        Me.chk_Hold_ADW = New System.Windows.Forms.CheckBox()
        Me.lbl_Voltage = New System.Windows.Forms.Label()
        Me.lbl_Percent = New System.Windows.Forms.Label()
        Me.prb_ADW = New variableProgressBar.ucProgressBar()
        Me.ana_Zeigerinstrument_1 = New KA.Audio.VuMeter()
        Me.thm_ADW = New Manometers.Thermometer()
        Me.Balkenanzeige1 = New Balkenanzeige.Balkenanzeige()
        Me.lbl_Analog_Wert = New System.Windows.Forms.Label()
        Me.Segmentanzeige_Analog = New Segmentanzeige.Segmentanzeige()
        Me.lbl_RTC_Typ = New System.Windows.Forms.Label()
        Me.cbo_RTC_Typ = New System.Windows.Forms.ComboBox()
        Me.lbl_RTC_Write = New System.Windows.Forms.Label()
        Me.cbo_RTC = New System.Windows.Forms.ComboBox()
        Me.chk_Uhrzeit = New System.Windows.Forms.CheckBox()
        Me.lbl_Stunden = New System.Windows.Forms.Label()
        Me.nud_Stunden = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Minuten = New System.Windows.Forms.Label()
        Me.nud_Minuten = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Sekunden = New System.Windows.Forms.Label()
        Me.nud_Sekunden = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Tag = New System.Windows.Forms.Label()
        Me.nud_Tag = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Monat = New System.Windows.Forms.Label()
        Me.nud_Monat = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Jahr = New System.Windows.Forms.Label()
        Me.nud_Jahr = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Wochentag = New System.Windows.Forms.Label()
        Me.nud_Wochentag = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Wochentag_Name = New System.Windows.Forms.Label()
        Me.cmd_RTC = New System.Windows.Forms.Button()
        Me.lbl_RTC_Receive = New System.Windows.Forms.Label()
        Me.lbl_Temperatur = New System.Windows.Forms.Label()
        Me.cbo_Temperatur = New System.Windows.Forms.ComboBox()
        Me.chk_Hold_Temp = New System.Windows.Forms.CheckBox()
        Me.lbl_Temperatur_Receive = New System.Windows.Forms.Label()
        Me.thm_MC = New Manometers.Thermometer()
        Me.lbl_IP = New System.Windows.Forms.Label()
        Me.txt_IP0 = New System.Windows.Forms.TextBox()
        Me.txt_IP1 = New System.Windows.Forms.TextBox()
        Me.txt_IP2 = New System.Windows.Forms.TextBox()
        Me.txt_IP3 = New System.Windows.Forms.TextBox()
        Me.lbl_Subnet = New System.Windows.Forms.Label()
        Me.txt_SN0 = New System.Windows.Forms.TextBox()
        Me.txt_SN1 = New System.Windows.Forms.TextBox()
        Me.txt_SN2 = New System.Windows.Forms.TextBox()
        Me.txt_SN3 = New System.Windows.Forms.TextBox()
        Me.lbl_Router = New System.Windows.Forms.Label()
        Me.txt_ROU0 = New System.Windows.Forms.TextBox()
        Me.txt_ROU1 = New System.Windows.Forms.TextBox()
        Me.txt_ROU2 = New System.Windows.Forms.TextBox()
        Me.txt_ROU3 = New System.Windows.Forms.TextBox()
        Me.lbl_Gateway = New System.Windows.Forms.Label()
        Me.txt_GW0 = New System.Windows.Forms.TextBox()
        Me.txt_GW1 = New System.Windows.Forms.TextBox()
        Me.txt_GW2 = New System.Windows.Forms.TextBox()
        Me.txt_GW3 = New System.Windows.Forms.TextBox()
        Me.lbl_DNS = New System.Windows.Forms.Label()
        Me.txt_DNS0 = New System.Windows.Forms.TextBox()
        Me.txt_DNS1 = New System.Windows.Forms.TextBox()
        Me.txt_DNS2 = New System.Windows.Forms.TextBox()
        Me.txt_DNS3 = New System.Windows.Forms.TextBox()
        Me.lbl_Server = New System.Windows.Forms.Label()
        Me.txt_SVR0 = New System.Windows.Forms.TextBox()
        Me.txt_SVR1 = New System.Windows.Forms.TextBox()
        Me.txt_SVR2 = New System.Windows.Forms.TextBox()
        Me.txt_SVR3 = New System.Windows.Forms.TextBox()
        Me.lbl_Port = New System.Windows.Forms.Label()
        Me.txt_Port = New System.Windows.Forms.TextBox()
        Me.lbl_Port_High = New System.Windows.Forms.Label()
        Me.txt_Port_High = New System.Windows.Forms.TextBox()
        Me.lbl_Port_Low = New System.Windows.Forms.Label()
        Me.txt_Port_Low = New System.Windows.Forms.TextBox()
        Me.cmd_Port_Umrechen = New System.Windows.Forms.Button()
        Me.lbl_MAC = New System.Windows.Forms.Label()
        Me.cmd_NW_Read = New System.Windows.Forms.Button()
        Me.cmd_NW_Write = New System.Windows.Forms.Button()
        Me.cmd_Laden = New System.Windows.Forms.Button()
        Me.cmd_Speichern = New System.Windows.Forms.Button()
        Me.ts_Main.SuspendLayout()
        Me.sts_Main.SuspendLayout()
        Me.gb_COM.SuspendLayout()
        Me.gb_Sonstiges.SuspendLayout()
        Me.gb_Ausgang.SuspendLayout()
        Me.gb_Eingang.SuspendLayout()
        Me.tp_Main.SuspendLayout()
        Me.tp_Status.SuspendLayout()
        Me.tp_Digital.SuspendLayout()
        Me.tp_Analog.SuspendLayout()
        Me.tp_RTC.SuspendLayout()
        Me.tp_Temperatur.SuspendLayout()
        Me.tp_Netzwerk.SuspendLayout()
        CType(Me.nud_Stunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Minuten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Sekunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Tag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Monat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Jahr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Wochentag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ts_Main
        '
        Me.ts_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_Datei, Me.ts_Digital, Me.ts_Analog, Me.ts_Temperatur, Me.ts_Info})
        Me.ts_Main.Location = New System.Drawing.Point(0, 0)
        Me.ts_Main.Name = "ts_Main"
        Me.ts_Main.Size = New System.Drawing.Size(1012, 24)
        Me.ts_Main.TabIndex = 0
        '
        'ts_Datei
        '
        Me.ts_Datei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_COM, Me.mnu_Senden, Me.mnu_Prot_Open, Me.mnu_Ende})
        Me.ts_Datei.Name = "ts_Datei"
        Me.ts_Datei.Text = "Datei"
        '
        'mnu_COM
        '
        Me.mnu_COM.Name = "mnu_COM"
        Me.mnu_COM.Text = "COM-Port öffnen/schließen"
        '
        'mnu_Senden
        '
        Me.mnu_Senden.Name = "mnu_Senden"
        Me.mnu_Senden.Text = "Senden"
        '
        'mnu_Prot_Open
        '
        Me.mnu_Prot_Open.Name = "mnu_Prot_Open"
        Me.mnu_Prot_Open.Text = "Protokoll öffnen"
        '
        'mnu_Ende
        '
        Me.mnu_Ende.Name = "mnu_Ende"
        Me.mnu_Ende.Text = "Beenden"
        '
        'ts_Digital
        '
        Me.ts_Digital.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Ausgang_1, Me.mnu_Ausgang_2, Me.mnu_Ausgang_3, Me.mnu_Ausgang_4, Me.mnu_Ausgang_5, Me.mnu_Ausgang_6, Me.mnu_Ausgang_7, Me.mnu_Ausgang_8, Me.mnu_Ausgang_All})
        Me.ts_Digital.Name = "ts_Digital"
        Me.ts_Digital.Text = "Digital"
        '
        'mnu_Ausgang_1
        '
        Me.mnu_Ausgang_1.Name = "mnu_Ausgang_1"
        Me.mnu_Ausgang_1.Text = "Ausgang 1"
        '
        'mnu_Ausgang_2
        '
        Me.mnu_Ausgang_2.Name = "mnu_Ausgang_2"
        Me.mnu_Ausgang_2.Text = "Ausgang 2"
        '
        'mnu_Ausgang_3
        '
        Me.mnu_Ausgang_3.Name = "mnu_Ausgang_3"
        Me.mnu_Ausgang_3.Text = "Ausgang 3"
        '
        'mnu_Ausgang_4
        '
        Me.mnu_Ausgang_4.Name = "mnu_Ausgang_4"
        Me.mnu_Ausgang_4.Text = "Ausgang 4"
        '
        'mnu_Ausgang_5
        '
        Me.mnu_Ausgang_5.Name = "mnu_Ausgang_5"
        Me.mnu_Ausgang_5.Text = "Ausgang 5"
        '
        'mnu_Ausgang_6
        '
        Me.mnu_Ausgang_6.Name = "mnu_Ausgang_6"
        Me.mnu_Ausgang_6.Text = "Ausgang 6"
        '
        'mnu_Ausgang_7
        '
        Me.mnu_Ausgang_7.Name = "mnu_Ausgang_7"
        Me.mnu_Ausgang_7.Text = "Ausgang 7"
        '
        'mnu_Ausgang_8
        '
        Me.mnu_Ausgang_8.Name = "mnu_Ausgang_8"
        Me.mnu_Ausgang_8.Text = "Ausgang 8"
        '
        'mnu_Ausgang_All
        '
        Me.mnu_Ausgang_All.Name = "mnu_Ausgang_All"
        Me.mnu_Ausgang_All.Text = "Alle Ausgänge"
        '
        'ts_Analog
        '
        Me.ts_Analog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ADW_00, Me.mnu_ADW_01, Me.mnu_ADW_02, Me.mnu_ADW_03, Me.mnu_ADW_04, Me.mnu_ADW_05, Me.mnu_ADW_06, Me.mnu_ADW_07, Me.mnu_ADW_08, Me.mnu_ADW_09, Me.mnu_ADW_10, Me.mnu_ADW_11, Me.mnu_ADW_12, Me.mnu_ADW_13, Me.mnu_ADW_14, Me.mnu_ADW_15})
        Me.ts_Analog.Name = "ts_Analog"
        Me.ts_Analog.Text = "Analog"
        '
        'mnu_ADW_00
        '
        Me.mnu_ADW_00.Name = "mnu_ADW_00"
        Me.mnu_ADW_00.Text = "Kanal 00"
        '
        'mnu_ADW_01
        '
        Me.mnu_ADW_01.Name = "mnu_ADW_01"
        Me.mnu_ADW_01.Text = "Kanal 01"
        '
        'mnu_ADW_02
        '
        Me.mnu_ADW_02.Name = "mnu_ADW_02"
        Me.mnu_ADW_02.Text = "Kanal 02"
        '
        'mnu_ADW_03
        '
        Me.mnu_ADW_03.Name = "mnu_ADW_03"
        Me.mnu_ADW_03.Text = "Kanal 03"
        '
        'mnu_ADW_04
        '
        Me.mnu_ADW_04.Name = "mnu_ADW_04"
        Me.mnu_ADW_04.Text = "Kanal 04"
        '
        'mnu_ADW_05
        '
        Me.mnu_ADW_05.Name = "mnu_ADW_05"
        Me.mnu_ADW_05.Text = "Kanal 05"
        '
        'mnu_ADW_06
        '
        Me.mnu_ADW_06.Name = "mnu_ADW_06"
        Me.mnu_ADW_06.Text = "Kanal 06"
        '
        'mnu_ADW_07
        '
        Me.mnu_ADW_07.Name = "mnu_ADW_07"
        Me.mnu_ADW_07.Text = "Kanal 07"
        '
        'mnu_ADW_08
        '
        Me.mnu_ADW_08.Name = "mnu_ADW_08"
        Me.mnu_ADW_08.Text = "Kanal 08"
        '
        'mnu_ADW_09
        '
        Me.mnu_ADW_09.Name = "mnu_ADW_09"
        Me.mnu_ADW_09.Text = "Kanal 09"
        '
        'mnu_ADW_10
        '
        Me.mnu_ADW_10.Name = "mnu_ADW_10"
        Me.mnu_ADW_10.Text = "Kanal 10"
        '
        'mnu_ADW_11
        '
        Me.mnu_ADW_11.Name = "mnu_ADW_11"
        Me.mnu_ADW_11.Text = "Kanal 11"
        '
        'mnu_ADW_12
        '
        Me.mnu_ADW_12.Name = "mnu_ADW_12"
        Me.mnu_ADW_12.Text = "Kanal 12"
        '
        'mnu_ADW_13
        '
        Me.mnu_ADW_13.Name = "mnu_ADW_13"
        Me.mnu_ADW_13.Text = "Kanal 13"
        '
        'mnu_ADW_14
        '
        Me.mnu_ADW_14.Name = "mnu_ADW_14"
        Me.mnu_ADW_14.Text = "Kanal 14"
        '
        'mnu_ADW_15
        '
        Me.mnu_ADW_15.Name = "mnu_ADW_15"
        Me.mnu_ADW_15.Text = "Kanal 15"
        '
        'ts_Temperatur
        '
        Me.ts_Temperatur.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Temperatur_Baustein, Me.mnu_Temperatur_Adr_0, Me.mnu_Temperatur_Adr_1, Me.mnu_Temperatur_Adr_2, Me.mnu_Temperatur_Adr_3, Me.mnu_Temperatur_Adr_4, Me.mnu_Temperatur_Adr_5, Me.mnu_Temperatur_Adr_6, Me.mnu_Temperatur_Adr_7})
        Me.ts_Temperatur.Name = "ts_Temperatur"
        Me.ts_Temperatur.Text = "Temperatur"
        '
        'mnu_Temperatur_Baustein
        '
        Me.mnu_Temperatur_Baustein.Name = "mnu_Temperatur_Baustein"
        Me.mnu_Temperatur_Baustein.Text = "Temperatur-Baustein"
        '
        'mnu_Temperatur_Adr_0
        '
        Me.mnu_Temperatur_Adr_0.Name = "mnu_Temperatur_Adr_0"
        Me.mnu_Temperatur_Adr_0.Text = "Temperatur Adr. 0"
        '
        'mnu_Temperatur_Adr_1
        '
        Me.mnu_Temperatur_Adr_1.Name = "mnu_Temperatur_Adr_1"
        Me.mnu_Temperatur_Adr_1.Text = "Temperatur Adr. 1"
        '
        'mnu_Temperatur_Adr_2
        '
        Me.mnu_Temperatur_Adr_2.Name = "mnu_Temperatur_Adr_2"
        Me.mnu_Temperatur_Adr_2.Text = "Temperatur Adr. 2"
        '
        'mnu_Temperatur_Adr_3
        '
        Me.mnu_Temperatur_Adr_3.Name = "mnu_Temperatur_Adr_3"
        Me.mnu_Temperatur_Adr_3.Text = "Temperatur Adr. 3"
        '
        'mnu_Temperatur_Adr_4
        '
        Me.mnu_Temperatur_Adr_4.Name = "mnu_Temperatur_Adr_4"
        Me.mnu_Temperatur_Adr_4.Text = "Temperatur Adr. 4"
        '
        'mnu_Temperatur_Adr_5
        '
        Me.mnu_Temperatur_Adr_5.Name = "mnu_Temperatur_Adr_5"
        Me.mnu_Temperatur_Adr_5.Text = "Temperatur Adr. 5"
        '
        'mnu_Temperatur_Adr_6
        '
        Me.mnu_Temperatur_Adr_6.Name = "mnu_Temperatur_Adr_6"
        Me.mnu_Temperatur_Adr_6.Text = "Temperatur Adr. 6"
        '
        'mnu_Temperatur_Adr_7
        '
        Me.mnu_Temperatur_Adr_7.Name = "mnu_Temperatur_Adr_7"
        Me.mnu_Temperatur_Adr_7.Text = "Temperatur Adr. 7"
        '
        'ts_Info
        '
        Me.ts_Info.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_Dokumentation, Me.mnu_Hilfe, Me.mnu_Fernwartung, Me.mnu_Systeminformationen, Me.mnu_Programminfo})
        Me.ts_Info.Name = "ts_Info"
        Me.ts_Info.Text = "Info"
        '
        'mnu_Dokumentation
        '
        Me.mnu_Dokumentation.Name = "mnu_Dokumentation"
        Me.mnu_Dokumentation.Text = "Dokumentation"
        '
        'mnu_Hilfe
        '
        Me.mnu_Hilfe.Name = "mnu_Hilfe"
        Me.mnu_Hilfe.Text = "Hilfe"
        '
        'mnu_Fernwartung
        '
        Me.mnu_Fernwartung.Name = "mnu_Fernwartung"
        Me.mnu_Fernwartung.Text = "Fernwartung"
        '
        'mnu_Systeminformationen
        '
        Me.mnu_Systeminformationen.Name = "mnu_Systeminformationen"
        Me.mnu_Systeminformationen.Text = "Systeminformationen"
        '
        'mnu_Programminfo
        '
        Me.mnu_Programminfo.Name = "mnu_Programminfo"
        Me.mnu_Programminfo.Text = "Programminfo"
        '
        'sts_Main
        '
        Me.sts_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sts_COM_Settings, Me.ToolStripStatusLabel1, Me.sts_Datum})
        Me.sts_Main.Location = New System.Drawing.Point(0, 662)
        Me.sts_Main.Name = "sts_Main"
        Me.sts_Main.Size = New System.Drawing.Size(1012, 22)
        Me.sts_Main.TabIndex = 1
        '
        'sts_COM_Settings
        '
        Me.sts_COM_Settings.Name = "sts_COM_Settings"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        '
        'sts_Datum
        '
        Me.sts_Datum.Name = "sts_Datum"
        '
        'tmr_Uhrzeit
        '
        Me.tmr_Uhrzeit.Interval = 1000
        '
        'gb_COM
        '
        Me.gb_COM.Controls.Add(Me.lbl_COM_Port)
        Me.gb_COM.Controls.Add(Me.cbo_COM)
        Me.gb_COM.Controls.Add(Me.lbl_Baudrate_Port)
        Me.gb_COM.Controls.Add(Me.cbo_Baudrate)
        Me.gb_COM.Controls.Add(Me.lbl_Databits_Port)
        Me.gb_COM.Controls.Add(Me.cbo_Databits)
        Me.gb_COM.Controls.Add(Me.lbl_Parity_Port)
        Me.gb_COM.Controls.Add(Me.cbo_Paritaet)
        Me.gb_COM.Controls.Add(Me.lbl_Stopbits_Port)
        Me.gb_COM.Controls.Add(Me.cbo_Stopbits)
        Me.gb_COM.Controls.Add(Me.lbl_COM_Status)
        Me.gb_COM.Controls.Add(Me.LED_COM)
        Me.gb_COM.Controls.Add(Me.cmd_COM)
        Me.gb_COM.Location = New System.Drawing.Point(12, 30)
        Me.gb_COM.Name = "gb_COM"
        Me.gb_COM.Size = New System.Drawing.Size(250, 235)
        Me.gb_COM.TabIndex = 2
        Me.gb_COM.Text = "COM-Port"
        '
        'lbl_COM_Port
        '
        Me.lbl_COM_Port.AutoSize = True
        Me.lbl_COM_Port.Location = New System.Drawing.Point(10, 25)
        Me.lbl_COM_Port.Name = "lbl_COM_Port"
        Me.lbl_COM_Port.Text = "COM-Port:"
        '
        'cbo_COM
        '
        Me.cbo_COM.Location = New System.Drawing.Point(110, 22)
        Me.cbo_COM.Name = "cbo_COM"
        Me.cbo_COM.Size = New System.Drawing.Size(125, 21)
        Me.cbo_COM.TabIndex = 1
        '
        'lbl_Baudrate_Port
        '
        Me.lbl_Baudrate_Port.AutoSize = True
        Me.lbl_Baudrate_Port.Location = New System.Drawing.Point(10, 53)
        Me.lbl_Baudrate_Port.Name = "lbl_Baudrate_Port"
        Me.lbl_Baudrate_Port.Text = "Baudrate:"
        '
        'cbo_Baudrate
        '
        Me.cbo_Baudrate.Items.AddRange(New Object() {"9600", "19200", "57600", "115200"})
        Me.cbo_Baudrate.Location = New System.Drawing.Point(110, 50)
        Me.cbo_Baudrate.Name = "cbo_Baudrate"
        Me.cbo_Baudrate.Size = New System.Drawing.Size(125, 21)
        Me.cbo_Baudrate.TabIndex = 3
        Me.cbo_Baudrate.Text = "9600"
        '
        'lbl_Databits_Port
        '
        Me.lbl_Databits_Port.AutoSize = True
        Me.lbl_Databits_Port.Location = New System.Drawing.Point(10, 81)
        Me.lbl_Databits_Port.Name = "lbl_Databits_Port"
        Me.lbl_Databits_Port.Text = "Datenbits:"
        '
        'cbo_Databits
        '
        Me.cbo_Databits.Items.AddRange(New Object() {"7", "8"})
        Me.cbo_Databits.Location = New System.Drawing.Point(110, 78)
        Me.cbo_Databits.Name = "cbo_Databits"
        Me.cbo_Databits.Size = New System.Drawing.Size(125, 21)
        Me.cbo_Databits.TabIndex = 5
        Me.cbo_Databits.Text = "8"
        '
        'lbl_Parity_Port
        '
        Me.lbl_Parity_Port.AutoSize = True
        Me.lbl_Parity_Port.Location = New System.Drawing.Point(10, 109)
        Me.lbl_Parity_Port.Name = "lbl_Parity_Port"
        Me.lbl_Parity_Port.Text = "Parität:"
        '
        'cbo_Paritaet
        '
        Me.cbo_Paritaet.Items.AddRange(New Object() {"None", "Even", "Odd", "Mark", "Space"})
        Me.cbo_Paritaet.Location = New System.Drawing.Point(110, 106)
        Me.cbo_Paritaet.Name = "cbo_Paritaet"
        Me.cbo_Paritaet.Size = New System.Drawing.Size(125, 21)
        Me.cbo_Paritaet.TabIndex = 7
        Me.cbo_Paritaet.Text = "None"
        '
        'lbl_Stopbits_Port
        '
        Me.lbl_Stopbits_Port.AutoSize = True
        Me.lbl_Stopbits_Port.Location = New System.Drawing.Point(10, 137)
        Me.lbl_Stopbits_Port.Name = "lbl_Stopbits_Port"
        Me.lbl_Stopbits_Port.Text = "Stoppbits:"
        '
        'cbo_Stopbits
        '
        Me.cbo_Stopbits.Items.AddRange(New Object() {"1", "2"})
        Me.cbo_Stopbits.Location = New System.Drawing.Point(110, 134)
        Me.cbo_Stopbits.Name = "cbo_Stopbits"
        Me.cbo_Stopbits.Size = New System.Drawing.Size(125, 21)
        Me.cbo_Stopbits.TabIndex = 9
        Me.cbo_Stopbits.Text = "1"
        '
        'lbl_COM_Status
        '
        Me.lbl_COM_Status.AutoSize = True
        Me.lbl_COM_Status.Location = New System.Drawing.Point(10, 168)
        Me.lbl_COM_Status.Name = "lbl_COM_Status"
        Me.lbl_COM_Status.Text = "Status:"
        '
        'LED_COM
        '
        Me.LED_COM.Location = New System.Drawing.Point(110, 162)
        Me.LED_COM.Name = "LED_COM"
        Me.LED_COM.Size = New System.Drawing.Size(24, 24)
        Me.LED_COM.TabIndex = 11
        '
        'cmd_COM
        '
        Me.cmd_COM.Location = New System.Drawing.Point(10, 195)
        Me.cmd_COM.Name = "cmd_COM"
        Me.cmd_COM.Size = New System.Drawing.Size(225, 30)
        Me.cmd_COM.TabIndex = 12
        Me.cmd_COM.Text = "COM-Port öffnen"
        '
        'gb_Sonstiges
        '
        Me.gb_Sonstiges.Controls.Add(Me.lbl_ADR)
        Me.gb_Sonstiges.Controls.Add(Me.cbo_ADR)
        Me.gb_Sonstiges.Controls.Add(Me.lbl_SVR)
        Me.gb_Sonstiges.Controls.Add(Me.cbo_SVR)
        Me.gb_Sonstiges.Controls.Add(Me.Label2)
        Me.gb_Sonstiges.Controls.Add(Me.cbo_Interval)
        Me.gb_Sonstiges.Controls.Add(Me.chk_Prot)
        Me.gb_Sonstiges.Controls.Add(Me.chk_Impuls)
        Me.gb_Sonstiges.Controls.Add(Me.cmd_Senden)
        Me.gb_Sonstiges.Controls.Add(Me.cmd_Prot_Open)
        Me.gb_Sonstiges.Controls.Add(Me.cmd_Ende)
        Me.gb_Sonstiges.Controls.Add(Me.SevButton1)
        Me.gb_Sonstiges.Location = New System.Drawing.Point(12, 270)
        Me.gb_Sonstiges.Name = "gb_Sonstiges"
        Me.gb_Sonstiges.Size = New System.Drawing.Size(250, 385)
        Me.gb_Sonstiges.TabIndex = 3
        Me.gb_Sonstiges.Text = "Sonstiges"
        '
        'lbl_ADR
        '
        Me.lbl_ADR.AutoSize = True
        Me.lbl_ADR.Location = New System.Drawing.Point(10, 25)
        Me.lbl_ADR.Name = "lbl_ADR"
        Me.lbl_ADR.Text = "Adresse (ADR):"
        '
        'cbo_ADR
        '
        Me.cbo_ADR.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cbo_ADR.Location = New System.Drawing.Point(110, 22)
        Me.cbo_ADR.Name = "cbo_ADR"
        Me.cbo_ADR.Size = New System.Drawing.Size(125, 21)
        Me.cbo_ADR.TabIndex = 1
        Me.cbo_ADR.Text = "1"
        '
        'lbl_SVR
        '
        Me.lbl_SVR.AutoSize = True
        Me.lbl_SVR.Location = New System.Drawing.Point(10, 53)
        Me.lbl_SVR.Name = "lbl_SVR"
        Me.lbl_SVR.Text = "Server (SVR):"
        '
        'cbo_SVR
        '
        Me.cbo_SVR.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cbo_SVR.Location = New System.Drawing.Point(110, 50)
        Me.cbo_SVR.Name = "cbo_SVR"
        Me.cbo_SVR.Size = New System.Drawing.Size(125, 21)
        Me.cbo_SVR.TabIndex = 3
        Me.cbo_SVR.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Intervall (ms):"
        '
        'cbo_Interval
        '
        Me.cbo_Interval.Items.AddRange(New Object() {"100", "200", "500", "1000", "2000", "5000"})
        Me.cbo_Interval.Location = New System.Drawing.Point(110, 78)
        Me.cbo_Interval.Name = "cbo_Interval"
        Me.cbo_Interval.Size = New System.Drawing.Size(125, 21)
        Me.cbo_Interval.TabIndex = 5
        Me.cbo_Interval.Text = "1000"
        '
        'chk_Prot
        '
        Me.chk_Prot.AutoSize = True
        Me.chk_Prot.Location = New System.Drawing.Point(10, 108)
        Me.chk_Prot.Name = "chk_Prot"
        Me.chk_Prot.TabIndex = 6
        Me.chk_Prot.Text = "Protokoll"
        '
        'chk_Impuls
        '
        Me.chk_Impuls.AutoSize = True
        Me.chk_Impuls.Location = New System.Drawing.Point(110, 108)
        Me.chk_Impuls.Name = "chk_Impuls"
        Me.chk_Impuls.TabIndex = 7
        Me.chk_Impuls.Text = "Impuls"
        '
        'cmd_Senden
        '
        Me.cmd_Senden.Enabled = False
        Me.cmd_Senden.Location = New System.Drawing.Point(10, 140)
        Me.cmd_Senden.Name = "cmd_Senden"
        Me.cmd_Senden.Size = New System.Drawing.Size(225, 30)
        Me.cmd_Senden.TabIndex = 8
        Me.cmd_Senden.Text = "Senden"
        '
        'cmd_Prot_Open
        '
        Me.cmd_Prot_Open.Location = New System.Drawing.Point(10, 178)
        Me.cmd_Prot_Open.Name = "cmd_Prot_Open"
        Me.cmd_Prot_Open.Size = New System.Drawing.Size(225, 30)
        Me.cmd_Prot_Open.TabIndex = 9
        Me.cmd_Prot_Open.Text = "Protokoll öffnen"
        '
        'cmd_Ende
        '
        Me.cmd_Ende.Location = New System.Drawing.Point(10, 216)
        Me.cmd_Ende.Name = "cmd_Ende"
        Me.cmd_Ende.Size = New System.Drawing.Size(225, 30)
        Me.cmd_Ende.TabIndex = 10
        Me.cmd_Ende.Text = "Beenden"
        '
        'SevButton1
        '
        Me.SevButton1.Location = New System.Drawing.Point(10, 254)
        Me.SevButton1.Name = "SevButton1"
        Me.SevButton1.Size = New System.Drawing.Size(225, 30)
        Me.SevButton1.TabIndex = 11
        Me.SevButton1.Text = "SevButton1"
        Me.SevButton1.Visible = False
        '
        'gb_Ausgang
        '
        Me.gb_Ausgang.Controls.Add(Me.lbl_Header_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_Header_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_Header_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_ADR_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_ADR_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_ADR_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_SVR_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_SVR_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_SVR_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_ART_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_Art_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_ART_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P0_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P0_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P0_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P1_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P1_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P1_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P2_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P2_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P2_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P3_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P3_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P3_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P4_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P4_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P4_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P5_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P5_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P5_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P6_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P6_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P6_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_P7_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P7_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_P7_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_RW_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_RW_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.txt_RW_Hex_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_Dez_Out)
        Me.gb_Ausgang.Controls.Add(Me.lbl_Hex_Out)
        Me.gb_Ausgang.Location = New System.Drawing.Point(270, 30)
        Me.gb_Ausgang.Name = "gb_Ausgang"
        Me.gb_Ausgang.Size = New System.Drawing.Size(730, 95)
        Me.gb_Ausgang.TabIndex = 4
        Me.gb_Ausgang.Text = "Ausgang"
        '
        'lbl_Header_Out
        '
        Me.lbl_Header_Out.AutoSize = True
        Me.lbl_Header_Out.Location = New System.Drawing.Point(60, 18)
        Me.lbl_Header_Out.Name = "lbl_Header_Out"
        Me.lbl_Header_Out.Text = "Header"
        '
        'txt_Header_Dez_Out
        '
        Me.txt_Header_Dez_Out.Location = New System.Drawing.Point(60, 36)
        Me.txt_Header_Dez_Out.Name = "txt_Header_Dez_Out"
        Me.txt_Header_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_Header_Dez_Out.TabIndex = 1
        '
        'txt_Header_Hex_Out
        '
        Me.txt_Header_Hex_Out.Location = New System.Drawing.Point(60, 62)
        Me.txt_Header_Hex_Out.Name = "txt_Header_Hex_Out"
        Me.txt_Header_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_Header_Hex_Out.TabIndex = 2
        '
        'lbl_ADR_Out
        '
        Me.lbl_ADR_Out.AutoSize = True
        Me.lbl_ADR_Out.Location = New System.Drawing.Point(111, 18)
        Me.lbl_ADR_Out.Name = "lbl_ADR_Out"
        Me.lbl_ADR_Out.Text = "ADR"
        '
        'txt_ADR_Dez_Out
        '
        Me.txt_ADR_Dez_Out.Location = New System.Drawing.Point(111, 36)
        Me.txt_ADR_Dez_Out.Name = "txt_ADR_Dez_Out"
        Me.txt_ADR_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_ADR_Dez_Out.TabIndex = 4
        '
        'txt_ADR_Hex_Out
        '
        Me.txt_ADR_Hex_Out.Location = New System.Drawing.Point(111, 62)
        Me.txt_ADR_Hex_Out.Name = "txt_ADR_Hex_Out"
        Me.txt_ADR_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_ADR_Hex_Out.TabIndex = 5
        '
        'lbl_SVR_Out
        '
        Me.lbl_SVR_Out.AutoSize = True
        Me.lbl_SVR_Out.Location = New System.Drawing.Point(162, 18)
        Me.lbl_SVR_Out.Name = "lbl_SVR_Out"
        Me.lbl_SVR_Out.Text = "SVR"
        '
        'txt_SVR_Dez_Out
        '
        Me.txt_SVR_Dez_Out.Location = New System.Drawing.Point(162, 36)
        Me.txt_SVR_Dez_Out.Name = "txt_SVR_Dez_Out"
        Me.txt_SVR_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR_Dez_Out.TabIndex = 7
        '
        'txt_SVR_Hex_Out
        '
        Me.txt_SVR_Hex_Out.Location = New System.Drawing.Point(162, 62)
        Me.txt_SVR_Hex_Out.Name = "txt_SVR_Hex_Out"
        Me.txt_SVR_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR_Hex_Out.TabIndex = 8
        '
        'lbl_ART_Out
        '
        Me.lbl_ART_Out.AutoSize = True
        Me.lbl_ART_Out.Location = New System.Drawing.Point(213, 18)
        Me.lbl_ART_Out.Name = "lbl_ART_Out"
        Me.lbl_ART_Out.Text = "ART"
        '
        'txt_Art_Dez_Out
        '
        Me.txt_Art_Dez_Out.Location = New System.Drawing.Point(213, 36)
        Me.txt_Art_Dez_Out.Name = "txt_Art_Dez_Out"
        Me.txt_Art_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_Art_Dez_Out.TabIndex = 10
        '
        'txt_ART_Hex_Out
        '
        Me.txt_ART_Hex_Out.Location = New System.Drawing.Point(213, 62)
        Me.txt_ART_Hex_Out.Name = "txt_ART_Hex_Out"
        Me.txt_ART_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_ART_Hex_Out.TabIndex = 11
        '
        'lbl_P0_Out
        '
        Me.lbl_P0_Out.AutoSize = True
        Me.lbl_P0_Out.Location = New System.Drawing.Point(264, 18)
        Me.lbl_P0_Out.Name = "lbl_P0_Out"
        Me.lbl_P0_Out.Text = "P0"
        '
        'txt_P0_Dez_Out
        '
        Me.txt_P0_Dez_Out.Location = New System.Drawing.Point(264, 36)
        Me.txt_P0_Dez_Out.Name = "txt_P0_Dez_Out"
        Me.txt_P0_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P0_Dez_Out.TabIndex = 13
        '
        'txt_P0_Hex_Out
        '
        Me.txt_P0_Hex_Out.Location = New System.Drawing.Point(264, 62)
        Me.txt_P0_Hex_Out.Name = "txt_P0_Hex_Out"
        Me.txt_P0_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P0_Hex_Out.TabIndex = 14
        '
        'lbl_P1_Out
        '
        Me.lbl_P1_Out.AutoSize = True
        Me.lbl_P1_Out.Location = New System.Drawing.Point(315, 18)
        Me.lbl_P1_Out.Name = "lbl_P1_Out"
        Me.lbl_P1_Out.Text = "P1"
        '
        'txt_P1_Dez_Out
        '
        Me.txt_P1_Dez_Out.Location = New System.Drawing.Point(315, 36)
        Me.txt_P1_Dez_Out.Name = "txt_P1_Dez_Out"
        Me.txt_P1_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P1_Dez_Out.TabIndex = 16
        '
        'txt_P1_Hex_Out
        '
        Me.txt_P1_Hex_Out.Location = New System.Drawing.Point(315, 62)
        Me.txt_P1_Hex_Out.Name = "txt_P1_Hex_Out"
        Me.txt_P1_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P1_Hex_Out.TabIndex = 17
        '
        'lbl_P2_Out
        '
        Me.lbl_P2_Out.AutoSize = True
        Me.lbl_P2_Out.Location = New System.Drawing.Point(366, 18)
        Me.lbl_P2_Out.Name = "lbl_P2_Out"
        Me.lbl_P2_Out.Text = "P2"
        '
        'txt_P2_Dez_Out
        '
        Me.txt_P2_Dez_Out.Location = New System.Drawing.Point(366, 36)
        Me.txt_P2_Dez_Out.Name = "txt_P2_Dez_Out"
        Me.txt_P2_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P2_Dez_Out.TabIndex = 19
        '
        'txt_P2_Hex_Out
        '
        Me.txt_P2_Hex_Out.Location = New System.Drawing.Point(366, 62)
        Me.txt_P2_Hex_Out.Name = "txt_P2_Hex_Out"
        Me.txt_P2_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P2_Hex_Out.TabIndex = 20
        '
        'lbl_P3_Out
        '
        Me.lbl_P3_Out.AutoSize = True
        Me.lbl_P3_Out.Location = New System.Drawing.Point(417, 18)
        Me.lbl_P3_Out.Name = "lbl_P3_Out"
        Me.lbl_P3_Out.Text = "P3"
        '
        'txt_P3_Dez_Out
        '
        Me.txt_P3_Dez_Out.Location = New System.Drawing.Point(417, 36)
        Me.txt_P3_Dez_Out.Name = "txt_P3_Dez_Out"
        Me.txt_P3_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P3_Dez_Out.TabIndex = 22
        '
        'txt_P3_Hex_Out
        '
        Me.txt_P3_Hex_Out.Location = New System.Drawing.Point(417, 62)
        Me.txt_P3_Hex_Out.Name = "txt_P3_Hex_Out"
        Me.txt_P3_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P3_Hex_Out.TabIndex = 23
        '
        'lbl_P4_Out
        '
        Me.lbl_P4_Out.AutoSize = True
        Me.lbl_P4_Out.Location = New System.Drawing.Point(468, 18)
        Me.lbl_P4_Out.Name = "lbl_P4_Out"
        Me.lbl_P4_Out.Text = "P4"
        '
        'txt_P4_Dez_Out
        '
        Me.txt_P4_Dez_Out.Location = New System.Drawing.Point(468, 36)
        Me.txt_P4_Dez_Out.Name = "txt_P4_Dez_Out"
        Me.txt_P4_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P4_Dez_Out.TabIndex = 25
        '
        'txt_P4_Hex_Out
        '
        Me.txt_P4_Hex_Out.Location = New System.Drawing.Point(468, 62)
        Me.txt_P4_Hex_Out.Name = "txt_P4_Hex_Out"
        Me.txt_P4_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P4_Hex_Out.TabIndex = 26
        '
        'lbl_P5_Out
        '
        Me.lbl_P5_Out.AutoSize = True
        Me.lbl_P5_Out.Location = New System.Drawing.Point(519, 18)
        Me.lbl_P5_Out.Name = "lbl_P5_Out"
        Me.lbl_P5_Out.Text = "P5"
        '
        'txt_P5_Dez_Out
        '
        Me.txt_P5_Dez_Out.Location = New System.Drawing.Point(519, 36)
        Me.txt_P5_Dez_Out.Name = "txt_P5_Dez_Out"
        Me.txt_P5_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P5_Dez_Out.TabIndex = 28
        '
        'txt_P5_Hex_Out
        '
        Me.txt_P5_Hex_Out.Location = New System.Drawing.Point(519, 62)
        Me.txt_P5_Hex_Out.Name = "txt_P5_Hex_Out"
        Me.txt_P5_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P5_Hex_Out.TabIndex = 29
        '
        'lbl_P6_Out
        '
        Me.lbl_P6_Out.AutoSize = True
        Me.lbl_P6_Out.Location = New System.Drawing.Point(570, 18)
        Me.lbl_P6_Out.Name = "lbl_P6_Out"
        Me.lbl_P6_Out.Text = "P6"
        '
        'txt_P6_Dez_Out
        '
        Me.txt_P6_Dez_Out.Location = New System.Drawing.Point(570, 36)
        Me.txt_P6_Dez_Out.Name = "txt_P6_Dez_Out"
        Me.txt_P6_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P6_Dez_Out.TabIndex = 31
        '
        'txt_P6_Hex_Out
        '
        Me.txt_P6_Hex_Out.Location = New System.Drawing.Point(570, 62)
        Me.txt_P6_Hex_Out.Name = "txt_P6_Hex_Out"
        Me.txt_P6_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P6_Hex_Out.TabIndex = 32
        '
        'lbl_P7_Out
        '
        Me.lbl_P7_Out.AutoSize = True
        Me.lbl_P7_Out.Location = New System.Drawing.Point(621, 18)
        Me.lbl_P7_Out.Name = "lbl_P7_Out"
        Me.lbl_P7_Out.Text = "P7"
        '
        'txt_P7_Dez_Out
        '
        Me.txt_P7_Dez_Out.Location = New System.Drawing.Point(621, 36)
        Me.txt_P7_Dez_Out.Name = "txt_P7_Dez_Out"
        Me.txt_P7_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P7_Dez_Out.TabIndex = 34
        '
        'txt_P7_Hex_Out
        '
        Me.txt_P7_Hex_Out.Location = New System.Drawing.Point(621, 62)
        Me.txt_P7_Hex_Out.Name = "txt_P7_Hex_Out"
        Me.txt_P7_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_P7_Hex_Out.TabIndex = 35
        '
        'lbl_RW_Out
        '
        Me.lbl_RW_Out.AutoSize = True
        Me.lbl_RW_Out.Location = New System.Drawing.Point(672, 18)
        Me.lbl_RW_Out.Name = "lbl_RW_Out"
        Me.lbl_RW_Out.Text = "RW"
        '
        'txt_RW_Dez_Out
        '
        Me.txt_RW_Dez_Out.Location = New System.Drawing.Point(672, 36)
        Me.txt_RW_Dez_Out.Name = "txt_RW_Dez_Out"
        Me.txt_RW_Dez_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_RW_Dez_Out.TabIndex = 37
        '
        'txt_RW_Hex_Out
        '
        Me.txt_RW_Hex_Out.Location = New System.Drawing.Point(672, 62)
        Me.txt_RW_Hex_Out.Name = "txt_RW_Hex_Out"
        Me.txt_RW_Hex_Out.Size = New System.Drawing.Size(45, 20)
        Me.txt_RW_Hex_Out.TabIndex = 38
        '
        'lbl_Dez_Out
        '
        Me.lbl_Dez_Out.AutoSize = True
        Me.lbl_Dez_Out.Location = New System.Drawing.Point(8, 39)
        Me.lbl_Dez_Out.Name = "lbl_Dez_Out"
        Me.lbl_Dez_Out.Text = "Dez:"
        '
        'lbl_Hex_Out
        '
        Me.lbl_Hex_Out.AutoSize = True
        Me.lbl_Hex_Out.Location = New System.Drawing.Point(8, 65)
        Me.lbl_Hex_Out.Name = "lbl_Hex_Out"
        Me.lbl_Hex_Out.Text = "Hex:"
        '
        'gb_Eingang
        '
        Me.gb_Eingang.Controls.Add(Me.lbl_Header_In)
        Me.gb_Eingang.Controls.Add(Me.txt_Header_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_Header_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_ADR_In)
        Me.gb_Eingang.Controls.Add(Me.txt_ADR_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_ADR_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_SVR_In)
        Me.gb_Eingang.Controls.Add(Me.txt_SVR_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_SVR_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_ART_In)
        Me.gb_Eingang.Controls.Add(Me.txt_ART_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_ART_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P0_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P0_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P0_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P1_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P1_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P1_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P2_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P2_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P2_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P3_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P3_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P3_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P4_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P4_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P4_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P5_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P5_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P5_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P6_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P6_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P6_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_P7_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P7_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_P7_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_RW_In)
        Me.gb_Eingang.Controls.Add(Me.txt_RW_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.txt_RW_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_Dez_In)
        Me.gb_Eingang.Controls.Add(Me.lbl_Hex_In)
        Me.gb_Eingang.Controls.Add(Me.txt_Receive)
        Me.gb_Eingang.Controls.Add(Me.Label1)
        Me.gb_Eingang.Controls.Add(Me.txt_Ergebnis_1)
        Me.gb_Eingang.Controls.Add(Me.txt_Ergebnis_2)
        Me.gb_Eingang.Controls.Add(Me.txt_Ergebnis_3)
        Me.gb_Eingang.Controls.Add(Me.txt_Ergebnis_4)
        Me.gb_Eingang.Location = New System.Drawing.Point(270, 130)
        Me.gb_Eingang.Name = "gb_Eingang"
        Me.gb_Eingang.Size = New System.Drawing.Size(730, 150)
        Me.gb_Eingang.TabIndex = 5
        Me.gb_Eingang.Text = "Eingang"
        '
        'lbl_Header_In
        '
        Me.lbl_Header_In.AutoSize = True
        Me.lbl_Header_In.Location = New System.Drawing.Point(60, 18)
        Me.lbl_Header_In.Name = "lbl_Header_In"
        Me.lbl_Header_In.Text = "Header"
        '
        'txt_Header_Dez_In
        '
        Me.txt_Header_Dez_In.Location = New System.Drawing.Point(60, 36)
        Me.txt_Header_Dez_In.Name = "txt_Header_Dez_In"
        Me.txt_Header_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_Header_Dez_In.TabIndex = 1
        '
        'txt_Header_Hex_In
        '
        Me.txt_Header_Hex_In.Location = New System.Drawing.Point(60, 62)
        Me.txt_Header_Hex_In.Name = "txt_Header_Hex_In"
        Me.txt_Header_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_Header_Hex_In.TabIndex = 2
        '
        'lbl_ADR_In
        '
        Me.lbl_ADR_In.AutoSize = True
        Me.lbl_ADR_In.Location = New System.Drawing.Point(111, 18)
        Me.lbl_ADR_In.Name = "lbl_ADR_In"
        Me.lbl_ADR_In.Text = "ADR"
        '
        'txt_ADR_Dez_In
        '
        Me.txt_ADR_Dez_In.Location = New System.Drawing.Point(111, 36)
        Me.txt_ADR_Dez_In.Name = "txt_ADR_Dez_In"
        Me.txt_ADR_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_ADR_Dez_In.TabIndex = 4
        '
        'txt_ADR_Hex_In
        '
        Me.txt_ADR_Hex_In.Location = New System.Drawing.Point(111, 62)
        Me.txt_ADR_Hex_In.Name = "txt_ADR_Hex_In"
        Me.txt_ADR_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_ADR_Hex_In.TabIndex = 5
        '
        'lbl_SVR_In
        '
        Me.lbl_SVR_In.AutoSize = True
        Me.lbl_SVR_In.Location = New System.Drawing.Point(162, 18)
        Me.lbl_SVR_In.Name = "lbl_SVR_In"
        Me.lbl_SVR_In.Text = "SVR"
        '
        'txt_SVR_Dez_In
        '
        Me.txt_SVR_Dez_In.Location = New System.Drawing.Point(162, 36)
        Me.txt_SVR_Dez_In.Name = "txt_SVR_Dez_In"
        Me.txt_SVR_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR_Dez_In.TabIndex = 7
        '
        'txt_SVR_Hex_In
        '
        Me.txt_SVR_Hex_In.Location = New System.Drawing.Point(162, 62)
        Me.txt_SVR_Hex_In.Name = "txt_SVR_Hex_In"
        Me.txt_SVR_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR_Hex_In.TabIndex = 8
        '
        'lbl_ART_In
        '
        Me.lbl_ART_In.AutoSize = True
        Me.lbl_ART_In.Location = New System.Drawing.Point(213, 18)
        Me.lbl_ART_In.Name = "lbl_ART_In"
        Me.lbl_ART_In.Text = "ART"
        '
        'txt_ART_Dez_In
        '
        Me.txt_ART_Dez_In.Location = New System.Drawing.Point(213, 36)
        Me.txt_ART_Dez_In.Name = "txt_ART_Dez_In"
        Me.txt_ART_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_ART_Dez_In.TabIndex = 10
        '
        'txt_ART_Hex_In
        '
        Me.txt_ART_Hex_In.Location = New System.Drawing.Point(213, 62)
        Me.txt_ART_Hex_In.Name = "txt_ART_Hex_In"
        Me.txt_ART_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_ART_Hex_In.TabIndex = 11
        '
        'lbl_P0_In
        '
        Me.lbl_P0_In.AutoSize = True
        Me.lbl_P0_In.Location = New System.Drawing.Point(264, 18)
        Me.lbl_P0_In.Name = "lbl_P0_In"
        Me.lbl_P0_In.Text = "P0"
        '
        'txt_P0_Dez_In
        '
        Me.txt_P0_Dez_In.Location = New System.Drawing.Point(264, 36)
        Me.txt_P0_Dez_In.Name = "txt_P0_Dez_In"
        Me.txt_P0_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P0_Dez_In.TabIndex = 13
        '
        'txt_P0_Hex_In
        '
        Me.txt_P0_Hex_In.Location = New System.Drawing.Point(264, 62)
        Me.txt_P0_Hex_In.Name = "txt_P0_Hex_In"
        Me.txt_P0_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P0_Hex_In.TabIndex = 14
        '
        'lbl_P1_In
        '
        Me.lbl_P1_In.AutoSize = True
        Me.lbl_P1_In.Location = New System.Drawing.Point(315, 18)
        Me.lbl_P1_In.Name = "lbl_P1_In"
        Me.lbl_P1_In.Text = "P1"
        '
        'txt_P1_Dez_In
        '
        Me.txt_P1_Dez_In.Location = New System.Drawing.Point(315, 36)
        Me.txt_P1_Dez_In.Name = "txt_P1_Dez_In"
        Me.txt_P1_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P1_Dez_In.TabIndex = 16
        '
        'txt_P1_Hex_In
        '
        Me.txt_P1_Hex_In.Location = New System.Drawing.Point(315, 62)
        Me.txt_P1_Hex_In.Name = "txt_P1_Hex_In"
        Me.txt_P1_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P1_Hex_In.TabIndex = 17
        '
        'lbl_P2_In
        '
        Me.lbl_P2_In.AutoSize = True
        Me.lbl_P2_In.Location = New System.Drawing.Point(366, 18)
        Me.lbl_P2_In.Name = "lbl_P2_In"
        Me.lbl_P2_In.Text = "P2"
        '
        'txt_P2_Dez_In
        '
        Me.txt_P2_Dez_In.Location = New System.Drawing.Point(366, 36)
        Me.txt_P2_Dez_In.Name = "txt_P2_Dez_In"
        Me.txt_P2_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P2_Dez_In.TabIndex = 19
        '
        'txt_P2_Hex_In
        '
        Me.txt_P2_Hex_In.Location = New System.Drawing.Point(366, 62)
        Me.txt_P2_Hex_In.Name = "txt_P2_Hex_In"
        Me.txt_P2_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P2_Hex_In.TabIndex = 20
        '
        'lbl_P3_In
        '
        Me.lbl_P3_In.AutoSize = True
        Me.lbl_P3_In.Location = New System.Drawing.Point(417, 18)
        Me.lbl_P3_In.Name = "lbl_P3_In"
        Me.lbl_P3_In.Text = "P3"
        '
        'txt_P3_Dez_In
        '
        Me.txt_P3_Dez_In.Location = New System.Drawing.Point(417, 36)
        Me.txt_P3_Dez_In.Name = "txt_P3_Dez_In"
        Me.txt_P3_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P3_Dez_In.TabIndex = 22
        '
        'txt_P3_Hex_In
        '
        Me.txt_P3_Hex_In.Location = New System.Drawing.Point(417, 62)
        Me.txt_P3_Hex_In.Name = "txt_P3_Hex_In"
        Me.txt_P3_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P3_Hex_In.TabIndex = 23
        '
        'lbl_P4_In
        '
        Me.lbl_P4_In.AutoSize = True
        Me.lbl_P4_In.Location = New System.Drawing.Point(468, 18)
        Me.lbl_P4_In.Name = "lbl_P4_In"
        Me.lbl_P4_In.Text = "P4"
        '
        'txt_P4_Dez_In
        '
        Me.txt_P4_Dez_In.Location = New System.Drawing.Point(468, 36)
        Me.txt_P4_Dez_In.Name = "txt_P4_Dez_In"
        Me.txt_P4_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P4_Dez_In.TabIndex = 25
        '
        'txt_P4_Hex_In
        '
        Me.txt_P4_Hex_In.Location = New System.Drawing.Point(468, 62)
        Me.txt_P4_Hex_In.Name = "txt_P4_Hex_In"
        Me.txt_P4_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P4_Hex_In.TabIndex = 26
        '
        'lbl_P5_In
        '
        Me.lbl_P5_In.AutoSize = True
        Me.lbl_P5_In.Location = New System.Drawing.Point(519, 18)
        Me.lbl_P5_In.Name = "lbl_P5_In"
        Me.lbl_P5_In.Text = "P5"
        '
        'txt_P5_Dez_In
        '
        Me.txt_P5_Dez_In.Location = New System.Drawing.Point(519, 36)
        Me.txt_P5_Dez_In.Name = "txt_P5_Dez_In"
        Me.txt_P5_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P5_Dez_In.TabIndex = 28
        '
        'txt_P5_Hex_In
        '
        Me.txt_P5_Hex_In.Location = New System.Drawing.Point(519, 62)
        Me.txt_P5_Hex_In.Name = "txt_P5_Hex_In"
        Me.txt_P5_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P5_Hex_In.TabIndex = 29
        '
        'lbl_P6_In
        '
        Me.lbl_P6_In.AutoSize = True
        Me.lbl_P6_In.Location = New System.Drawing.Point(570, 18)
        Me.lbl_P6_In.Name = "lbl_P6_In"
        Me.lbl_P6_In.Text = "P6"
        '
        'txt_P6_Dez_In
        '
        Me.txt_P6_Dez_In.Location = New System.Drawing.Point(570, 36)
        Me.txt_P6_Dez_In.Name = "txt_P6_Dez_In"
        Me.txt_P6_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P6_Dez_In.TabIndex = 31
        '
        'txt_P6_Hex_In
        '
        Me.txt_P6_Hex_In.Location = New System.Drawing.Point(570, 62)
        Me.txt_P6_Hex_In.Name = "txt_P6_Hex_In"
        Me.txt_P6_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P6_Hex_In.TabIndex = 32
        '
        'lbl_P7_In
        '
        Me.lbl_P7_In.AutoSize = True
        Me.lbl_P7_In.Location = New System.Drawing.Point(621, 18)
        Me.lbl_P7_In.Name = "lbl_P7_In"
        Me.lbl_P7_In.Text = "P7"
        '
        'txt_P7_Dez_In
        '
        Me.txt_P7_Dez_In.Location = New System.Drawing.Point(621, 36)
        Me.txt_P7_Dez_In.Name = "txt_P7_Dez_In"
        Me.txt_P7_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P7_Dez_In.TabIndex = 34
        '
        'txt_P7_Hex_In
        '
        Me.txt_P7_Hex_In.Location = New System.Drawing.Point(621, 62)
        Me.txt_P7_Hex_In.Name = "txt_P7_Hex_In"
        Me.txt_P7_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_P7_Hex_In.TabIndex = 35
        '
        'lbl_RW_In
        '
        Me.lbl_RW_In.AutoSize = True
        Me.lbl_RW_In.Location = New System.Drawing.Point(672, 18)
        Me.lbl_RW_In.Name = "lbl_RW_In"
        Me.lbl_RW_In.Text = "RW"
        '
        'txt_RW_Dez_In
        '
        Me.txt_RW_Dez_In.Location = New System.Drawing.Point(672, 36)
        Me.txt_RW_Dez_In.Name = "txt_RW_Dez_In"
        Me.txt_RW_Dez_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_RW_Dez_In.TabIndex = 37
        '
        'txt_RW_Hex_In
        '
        Me.txt_RW_Hex_In.Location = New System.Drawing.Point(672, 62)
        Me.txt_RW_Hex_In.Name = "txt_RW_Hex_In"
        Me.txt_RW_Hex_In.Size = New System.Drawing.Size(45, 20)
        Me.txt_RW_Hex_In.TabIndex = 38
        '
        'lbl_Dez_In
        '
        Me.lbl_Dez_In.AutoSize = True
        Me.lbl_Dez_In.Location = New System.Drawing.Point(8, 39)
        Me.lbl_Dez_In.Name = "lbl_Dez_In"
        Me.lbl_Dez_In.Text = "Dez:"
        '
        'lbl_Hex_In
        '
        Me.lbl_Hex_In.AutoSize = True
        Me.lbl_Hex_In.Location = New System.Drawing.Point(8, 65)
        Me.lbl_Hex_In.Name = "lbl_Hex_In"
        Me.lbl_Hex_In.Text = "Hex:"
        '
        'txt_Receive
        '
        Me.txt_Receive.Location = New System.Drawing.Point(60, 90)
        Me.txt_Receive.Name = "txt_Receive"
        Me.txt_Receive.Size = New System.Drawing.Size(657, 20)
        Me.txt_Receive.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Ergebnis:"
        '
        'txt_Ergebnis_1
        '
        Me.txt_Ergebnis_1.Location = New System.Drawing.Point(60, 118)
        Me.txt_Ergebnis_1.Name = "txt_Ergebnis_1"
        Me.txt_Ergebnis_1.Size = New System.Drawing.Size(96, 20)
        Me.txt_Ergebnis_1.TabIndex = 43
        '
        'txt_Ergebnis_2
        '
        Me.txt_Ergebnis_2.Location = New System.Drawing.Point(162, 118)
        Me.txt_Ergebnis_2.Name = "txt_Ergebnis_2"
        Me.txt_Ergebnis_2.Size = New System.Drawing.Size(96, 20)
        Me.txt_Ergebnis_2.TabIndex = 44
        '
        'txt_Ergebnis_3
        '
        Me.txt_Ergebnis_3.Location = New System.Drawing.Point(264, 118)
        Me.txt_Ergebnis_3.Name = "txt_Ergebnis_3"
        Me.txt_Ergebnis_3.Size = New System.Drawing.Size(96, 20)
        Me.txt_Ergebnis_3.TabIndex = 45
        '
        'txt_Ergebnis_4
        '
        Me.txt_Ergebnis_4.Location = New System.Drawing.Point(366, 118)
        Me.txt_Ergebnis_4.Name = "txt_Ergebnis_4"
        Me.txt_Ergebnis_4.Size = New System.Drawing.Size(96, 20)
        Me.txt_Ergebnis_4.TabIndex = 46
        '
        'tp_Main
        '
        Me.tp_Main.Controls.Add(Me.tp_Status)
        Me.tp_Main.Controls.Add(Me.tp_Digital)
        Me.tp_Main.Controls.Add(Me.tp_Analog)
        Me.tp_Main.Controls.Add(Me.tp_RTC)
        Me.tp_Main.Controls.Add(Me.tp_Temperatur)
        Me.tp_Main.Controls.Add(Me.tp_Netzwerk)
        Me.tp_Main.Location = New System.Drawing.Point(270, 285)
        Me.tp_Main.Name = "tp_Main"
        Me.tp_Main.Size = New System.Drawing.Size(730, 370)
        Me.tp_Main.TabIndex = 6
        '
        'tp_Status
        '
        Me.tp_Status.Controls.Add(Me.lbl_Status)
        Me.tp_Status.Controls.Add(Me.cbo_Status)
        Me.tp_Status.Controls.Add(Me.cmd_MC_Check)
        Me.tp_Status.Controls.Add(Me.lbl_Microcontroller)
        Me.tp_Status.Controls.Add(Me.lbl_Hardware)
        Me.tp_Status.Controls.Add(Me.lbl_Taktfrequenz)
        Me.tp_Status.Controls.Add(Me.lbl_Firmware)
        Me.tp_Status.Controls.Add(Me.lbl_Prot)
        Me.tp_Status.Controls.Add(Me.lbl_Adresse)
        Me.tp_Status.Controls.Add(Me.lbl_Bootloader)
        Me.tp_Status.Controls.Add(Me.lbl_Debug_Mode)
        Me.tp_Status.Controls.Add(Me.lbl_Interface)
        Me.tp_Status.Controls.Add(Me.lbl_Baudrate)
        Me.tp_Status.Controls.Add(Me.lbl_RTC_Baustein)
        Me.tp_Status.Controls.Add(Me.lbl_Temperatur_Sensor)
        Me.tp_Status.Controls.Add(Me.cbo_Set_Adresse)
        Me.tp_Status.Controls.Add(Me.cmd_Set_Adresse)
        Me.tp_Status.Controls.Add(Me.cbo_Set_Baudrate)
        Me.tp_Status.Controls.Add(Me.cmd_Set_Baudrate)
        Me.tp_Status.Controls.Add(Me.cbo_I2C_Speed)
        Me.tp_Status.Controls.Add(Me.cmd_I2C_Speed)
        Me.tp_Status.Controls.Add(Me.cmd_Reset)
        Me.tp_Status.Location = New System.Drawing.Point(4, 22)
        Me.tp_Status.Name = "tp_Status"
        Me.tp_Status.Size = New System.Drawing.Size(722, 344)
        Me.tp_Status.TabIndex = 0
        Me.tp_Status.Text = "Status"
        '
        'tp_Digital
        '
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_1)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_2)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_3)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_4)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_5)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_6)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_7)
        Me.tp_Digital.Controls.Add(Me.cmd_Ausgang_8)
        Me.tp_Digital.Controls.Add(Me.cmd_All_Outputs)
        Me.tp_Digital.Controls.Add(Me.lbl_RW_Digital)
        Me.tp_Digital.Controls.Add(Me.cbo_RW_Digital)
        Me.tp_Digital.Controls.Add(Me.lbl_Digital_Port)
        Me.tp_Digital.Controls.Add(Me.cbo_Digital)
        Me.tp_Digital.Controls.Add(Me.cmd_Port_Befehl)
        Me.tp_Digital.Controls.Add(Me.Portanzeige1)
        Me.tp_Digital.Controls.Add(Me.lbl_Digital_Wert)
        Me.tp_Digital.Controls.Add(Me.Segmentanzeige_Digital)
        Me.tp_Digital.Location = New System.Drawing.Point(4, 22)
        Me.tp_Digital.Name = "tp_Digital"
        Me.tp_Digital.Size = New System.Drawing.Size(722, 344)
        Me.tp_Digital.TabIndex = 1
        Me.tp_Digital.Text = "Digital"
        '
        'tp_Analog
        '
        Me.tp_Analog.Controls.Add(Me.lbl_Analog_Kanal)
        Me.tp_Analog.Controls.Add(Me.cbo_ADW_Kanal)
        Me.tp_Analog.Controls.Add(Me.lbl_Register)
        Me.tp_Analog.Controls.Add(Me.cbo_Register)
        Me.tp_Analog.Controls.Add(Me.lbl_Spannung)
        Me.tp_Analog.Controls.Add(Me.cbo_Spannung)
        Me.tp_Analog.Controls.Add(Me.chk_Hold_ADW)
        Me.tp_Analog.Controls.Add(Me.lbl_Voltage)
        Me.tp_Analog.Controls.Add(Me.lbl_Percent)
        Me.tp_Analog.Controls.Add(Me.prb_ADW)
        Me.tp_Analog.Controls.Add(Me.ana_Zeigerinstrument_1)
        Me.tp_Analog.Controls.Add(Me.thm_ADW)
        Me.tp_Analog.Controls.Add(Me.Balkenanzeige1)
        Me.tp_Analog.Controls.Add(Me.lbl_Analog_Wert)
        Me.tp_Analog.Controls.Add(Me.Segmentanzeige_Analog)
        Me.tp_Analog.Location = New System.Drawing.Point(4, 22)
        Me.tp_Analog.Name = "tp_Analog"
        Me.tp_Analog.Size = New System.Drawing.Size(722, 344)
        Me.tp_Analog.TabIndex = 2
        Me.tp_Analog.Text = "Analog"
        '
        'tp_RTC
        '
        Me.tp_RTC.Controls.Add(Me.lbl_RTC_Typ)
        Me.tp_RTC.Controls.Add(Me.cbo_RTC_Typ)
        Me.tp_RTC.Controls.Add(Me.lbl_RTC_Write)
        Me.tp_RTC.Controls.Add(Me.cbo_RTC)
        Me.tp_RTC.Controls.Add(Me.chk_Uhrzeit)
        Me.tp_RTC.Controls.Add(Me.lbl_Stunden)
        Me.tp_RTC.Controls.Add(Me.nud_Stunden)
        Me.tp_RTC.Controls.Add(Me.lbl_Minuten)
        Me.tp_RTC.Controls.Add(Me.nud_Minuten)
        Me.tp_RTC.Controls.Add(Me.lbl_Sekunden)
        Me.tp_RTC.Controls.Add(Me.nud_Sekunden)
        Me.tp_RTC.Controls.Add(Me.lbl_Tag)
        Me.tp_RTC.Controls.Add(Me.nud_Tag)
        Me.tp_RTC.Controls.Add(Me.lbl_Monat)
        Me.tp_RTC.Controls.Add(Me.nud_Monat)
        Me.tp_RTC.Controls.Add(Me.lbl_Jahr)
        Me.tp_RTC.Controls.Add(Me.nud_Jahr)
        Me.tp_RTC.Controls.Add(Me.lbl_Wochentag)
        Me.tp_RTC.Controls.Add(Me.nud_Wochentag)
        Me.tp_RTC.Controls.Add(Me.lbl_Wochentag_Name)
        Me.tp_RTC.Controls.Add(Me.cmd_RTC)
        Me.tp_RTC.Controls.Add(Me.lbl_RTC_Receive)
        Me.tp_RTC.Location = New System.Drawing.Point(4, 22)
        Me.tp_RTC.Name = "tp_RTC"
        Me.tp_RTC.Size = New System.Drawing.Size(722, 344)
        Me.tp_RTC.TabIndex = 3
        Me.tp_RTC.Text = "RTC"
        '
        'tp_Temperatur
        '
        Me.tp_Temperatur.Controls.Add(Me.lbl_Temperatur)
        Me.tp_Temperatur.Controls.Add(Me.cbo_Temperatur)
        Me.tp_Temperatur.Controls.Add(Me.chk_Hold_Temp)
        Me.tp_Temperatur.Controls.Add(Me.lbl_Temperatur_Receive)
        Me.tp_Temperatur.Controls.Add(Me.thm_MC)
        Me.tp_Temperatur.Location = New System.Drawing.Point(4, 22)
        Me.tp_Temperatur.Name = "tp_Temperatur"
        Me.tp_Temperatur.Size = New System.Drawing.Size(722, 344)
        Me.tp_Temperatur.TabIndex = 4
        Me.tp_Temperatur.Text = "Temperatur"
        '
        'tp_Netzwerk
        '
        Me.tp_Netzwerk.Controls.Add(Me.lbl_IP)
        Me.tp_Netzwerk.Controls.Add(Me.txt_IP0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_IP1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_IP2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_IP3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Subnet)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SN0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SN1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SN2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SN3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Router)
        Me.tp_Netzwerk.Controls.Add(Me.txt_ROU0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_ROU1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_ROU2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_ROU3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Gateway)
        Me.tp_Netzwerk.Controls.Add(Me.txt_GW0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_GW1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_GW2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_GW3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_DNS)
        Me.tp_Netzwerk.Controls.Add(Me.txt_DNS0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_DNS1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_DNS2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_DNS3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Server)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SVR0)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SVR1)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SVR2)
        Me.tp_Netzwerk.Controls.Add(Me.txt_SVR3)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Port)
        Me.tp_Netzwerk.Controls.Add(Me.txt_Port)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Port_High)
        Me.tp_Netzwerk.Controls.Add(Me.txt_Port_High)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_Port_Low)
        Me.tp_Netzwerk.Controls.Add(Me.txt_Port_Low)
        Me.tp_Netzwerk.Controls.Add(Me.cmd_Port_Umrechen)
        Me.tp_Netzwerk.Controls.Add(Me.lbl_MAC)
        Me.tp_Netzwerk.Controls.Add(Me.cmd_NW_Read)
        Me.tp_Netzwerk.Controls.Add(Me.cmd_NW_Write)
        Me.tp_Netzwerk.Controls.Add(Me.cmd_Laden)
        Me.tp_Netzwerk.Controls.Add(Me.cmd_Speichern)
        Me.tp_Netzwerk.Location = New System.Drawing.Point(4, 22)
        Me.tp_Netzwerk.Name = "tp_Netzwerk"
        Me.tp_Netzwerk.Size = New System.Drawing.Size(722, 344)
        Me.tp_Netzwerk.TabIndex = 5
        Me.tp_Netzwerk.Text = "Netzwerk"
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Text = "Abfrage:"
        '
        'cbo_Status
        '
        Me.cbo_Status.Items.AddRange(New Object() {"MC-Typ", "Hardware Version", "Taktfrequenz", "Firmware Version", "Protokoll Version", "RS-485 Adresse", "Bootloader Mode", "Debug Mode", "Interface on Board", "Baudrate", "RTC-Baustein", "Temperatur-Baustein"})
        Me.cbo_Status.Location = New System.Drawing.Point(90, 11)
        Me.cbo_Status.Name = "cbo_Status"
        Me.cbo_Status.Size = New System.Drawing.Size(180, 21)
        Me.cbo_Status.TabIndex = 1
        '
        'cmd_MC_Check
        '
        Me.cmd_MC_Check.Enabled = False
        Me.cmd_MC_Check.Location = New System.Drawing.Point(290, 9)
        Me.cmd_MC_Check.Name = "cmd_MC_Check"
        Me.cmd_MC_Check.Size = New System.Drawing.Size(120, 25)
        Me.cmd_MC_Check.TabIndex = 2
        Me.cmd_MC_Check.Text = "MC-Check"
        '
        'lbl_Microcontroller
        '
        Me.lbl_Microcontroller.AutoSize = True
        Me.lbl_Microcontroller.Location = New System.Drawing.Point(10, 50)
        Me.lbl_Microcontroller.Name = "lbl_Microcontroller"
        Me.lbl_Microcontroller.Text = "Microcontroller Typ:"
        '
        'lbl_Hardware
        '
        Me.lbl_Hardware.AutoSize = True
        Me.lbl_Hardware.Location = New System.Drawing.Point(10, 72)
        Me.lbl_Hardware.Name = "lbl_Hardware"
        Me.lbl_Hardware.Text = "Hardware Version:"
        '
        'lbl_Taktfrequenz
        '
        Me.lbl_Taktfrequenz.AutoSize = True
        Me.lbl_Taktfrequenz.Location = New System.Drawing.Point(10, 94)
        Me.lbl_Taktfrequenz.Name = "lbl_Taktfrequenz"
        Me.lbl_Taktfrequenz.Text = "Taktfrequenz:"
        '
        'lbl_Firmware
        '
        Me.lbl_Firmware.AutoSize = True
        Me.lbl_Firmware.Location = New System.Drawing.Point(10, 116)
        Me.lbl_Firmware.Name = "lbl_Firmware"
        Me.lbl_Firmware.Text = "Firmware Version:"
        '
        'lbl_Prot
        '
        Me.lbl_Prot.AutoSize = True
        Me.lbl_Prot.Location = New System.Drawing.Point(10, 138)
        Me.lbl_Prot.Name = "lbl_Prot"
        Me.lbl_Prot.Text = "Protokoll Version:"
        '
        'lbl_Adresse
        '
        Me.lbl_Adresse.AutoSize = True
        Me.lbl_Adresse.Location = New System.Drawing.Point(10, 160)
        Me.lbl_Adresse.Name = "lbl_Adresse"
        Me.lbl_Adresse.Text = "RS-485 Adresse:"
        '
        'lbl_Bootloader
        '
        Me.lbl_Bootloader.AutoSize = True
        Me.lbl_Bootloader.Location = New System.Drawing.Point(10, 182)
        Me.lbl_Bootloader.Name = "lbl_Bootloader"
        Me.lbl_Bootloader.Text = "Bootloader Mode:"
        '
        'lbl_Debug_Mode
        '
        Me.lbl_Debug_Mode.AutoSize = True
        Me.lbl_Debug_Mode.Location = New System.Drawing.Point(10, 204)
        Me.lbl_Debug_Mode.Name = "lbl_Debug_Mode"
        Me.lbl_Debug_Mode.Text = "Debug-Mode:"
        '
        'lbl_Interface
        '
        Me.lbl_Interface.AutoSize = True
        Me.lbl_Interface.Location = New System.Drawing.Point(10, 226)
        Me.lbl_Interface.Name = "lbl_Interface"
        Me.lbl_Interface.Text = "Interface on Board:"
        '
        'lbl_Baudrate
        '
        Me.lbl_Baudrate.AutoSize = True
        Me.lbl_Baudrate.Location = New System.Drawing.Point(10, 248)
        Me.lbl_Baudrate.Name = "lbl_Baudrate"
        Me.lbl_Baudrate.Text = "Baudrate:"
        '
        'lbl_RTC_Baustein
        '
        Me.lbl_RTC_Baustein.AutoSize = True
        Me.lbl_RTC_Baustein.Location = New System.Drawing.Point(10, 270)
        Me.lbl_RTC_Baustein.Name = "lbl_RTC_Baustein"
        Me.lbl_RTC_Baustein.Text = "RTC-Baustein:"
        '
        'lbl_Temperatur_Sensor
        '
        Me.lbl_Temperatur_Sensor.AutoSize = True
        Me.lbl_Temperatur_Sensor.Location = New System.Drawing.Point(10, 292)
        Me.lbl_Temperatur_Sensor.Name = "lbl_Temperatur_Sensor"
        Me.lbl_Temperatur_Sensor.Text = "Temperatur-Baustein:"
        '
        'cbo_Set_Adresse
        '
        Me.cbo_Set_Adresse.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cbo_Set_Adresse.Location = New System.Drawing.Point(450, 50)
        Me.cbo_Set_Adresse.Name = "cbo_Set_Adresse"
        Me.cbo_Set_Adresse.Size = New System.Drawing.Size(100, 21)
        Me.cbo_Set_Adresse.TabIndex = 15
        Me.cbo_Set_Adresse.Text = "1"
        '
        'cmd_Set_Adresse
        '
        Me.cmd_Set_Adresse.Enabled = False
        Me.cmd_Set_Adresse.Location = New System.Drawing.Point(560, 48)
        Me.cmd_Set_Adresse.Name = "cmd_Set_Adresse"
        Me.cmd_Set_Adresse.Size = New System.Drawing.Size(140, 25)
        Me.cmd_Set_Adresse.TabIndex = 16
        Me.cmd_Set_Adresse.Text = "Adresse setzen"
        '
        'cbo_Set_Baudrate
        '
        Me.cbo_Set_Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Set_Baudrate.Items.AddRange(New Object() {"9600", "19200", "57600", "115200"})
        Me.cbo_Set_Baudrate.Location = New System.Drawing.Point(450, 82)
        Me.cbo_Set_Baudrate.Name = "cbo_Set_Baudrate"
        Me.cbo_Set_Baudrate.SelectedIndex = 0
        Me.cbo_Set_Baudrate.Size = New System.Drawing.Size(100, 21)
        '
        'cmd_Set_Baudrate
        '
        Me.cmd_Set_Baudrate.Enabled = False
        Me.cmd_Set_Baudrate.Location = New System.Drawing.Point(560, 80)
        Me.cmd_Set_Baudrate.Name = "cmd_Set_Baudrate"
        Me.cmd_Set_Baudrate.Size = New System.Drawing.Size(140, 25)
        Me.cmd_Set_Baudrate.TabIndex = 17
        Me.cmd_Set_Baudrate.Text = "Baudrate setzen"
        '
        'cbo_I2C_Speed
        '
        Me.cbo_I2C_Speed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_I2C_Speed.Items.AddRange(New Object() {"100 KHz", "400 KHz"})
        Me.cbo_I2C_Speed.Location = New System.Drawing.Point(450, 114)
        Me.cbo_I2C_Speed.Name = "cbo_I2C_Speed"
        Me.cbo_I2C_Speed.SelectedIndex = 0
        Me.cbo_I2C_Speed.Size = New System.Drawing.Size(100, 21)
        '
        'cmd_I2C_Speed
        '
        Me.cmd_I2C_Speed.Enabled = False
        Me.cmd_I2C_Speed.Location = New System.Drawing.Point(560, 112)
        Me.cmd_I2C_Speed.Name = "cmd_I2C_Speed"
        Me.cmd_I2C_Speed.Size = New System.Drawing.Size(140, 25)
        Me.cmd_I2C_Speed.TabIndex = 18
        Me.cmd_I2C_Speed.Text = "I2C-Speed setzen"
        '
        'cmd_Reset
        '
        Me.cmd_Reset.Enabled = False
        Me.cmd_Reset.Location = New System.Drawing.Point(560, 144)
        Me.cmd_Reset.Name = "cmd_Reset"
        Me.cmd_Reset.Size = New System.Drawing.Size(140, 25)
        Me.cmd_Reset.TabIndex = 19
        Me.cmd_Reset.Text = "Reset"
        '
        'cmd_Ausgang_1
        '
        Me.cmd_Ausgang_1.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_1.Location = New System.Drawing.Point(10, 12)
        Me.cmd_Ausgang_1.Name = "cmd_Ausgang_1"
        Me.cmd_Ausgang_1.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_1.TabIndex = 0
        Me.cmd_Ausgang_1.Text = "Ausgang 1"
        '
        'cmd_Ausgang_2
        '
        Me.cmd_Ausgang_2.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_2.Location = New System.Drawing.Point(94, 12)
        Me.cmd_Ausgang_2.Name = "cmd_Ausgang_2"
        Me.cmd_Ausgang_2.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_2.TabIndex = 1
        Me.cmd_Ausgang_2.Text = "Ausgang 2"
        '
        'cmd_Ausgang_3
        '
        Me.cmd_Ausgang_3.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_3.Location = New System.Drawing.Point(178, 12)
        Me.cmd_Ausgang_3.Name = "cmd_Ausgang_3"
        Me.cmd_Ausgang_3.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_3.TabIndex = 2
        Me.cmd_Ausgang_3.Text = "Ausgang 3"
        '
        'cmd_Ausgang_4
        '
        Me.cmd_Ausgang_4.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_4.Location = New System.Drawing.Point(262, 12)
        Me.cmd_Ausgang_4.Name = "cmd_Ausgang_4"
        Me.cmd_Ausgang_4.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_4.TabIndex = 3
        Me.cmd_Ausgang_4.Text = "Ausgang 4"
        '
        'cmd_Ausgang_5
        '
        Me.cmd_Ausgang_5.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_5.Location = New System.Drawing.Point(346, 12)
        Me.cmd_Ausgang_5.Name = "cmd_Ausgang_5"
        Me.cmd_Ausgang_5.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_5.TabIndex = 4
        Me.cmd_Ausgang_5.Text = "Ausgang 5"
        '
        'cmd_Ausgang_6
        '
        Me.cmd_Ausgang_6.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_6.Location = New System.Drawing.Point(430, 12)
        Me.cmd_Ausgang_6.Name = "cmd_Ausgang_6"
        Me.cmd_Ausgang_6.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_6.TabIndex = 5
        Me.cmd_Ausgang_6.Text = "Ausgang 6"
        '
        'cmd_Ausgang_7
        '
        Me.cmd_Ausgang_7.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_7.Location = New System.Drawing.Point(514, 12)
        Me.cmd_Ausgang_7.Name = "cmd_Ausgang_7"
        Me.cmd_Ausgang_7.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_7.TabIndex = 6
        Me.cmd_Ausgang_7.Text = "Ausgang 7"
        '
        'cmd_Ausgang_8
        '
        Me.cmd_Ausgang_8.BackColor = System.Drawing.Color.Red
        Me.cmd_Ausgang_8.Location = New System.Drawing.Point(598, 12)
        Me.cmd_Ausgang_8.Name = "cmd_Ausgang_8"
        Me.cmd_Ausgang_8.Size = New System.Drawing.Size(78, 40)
        Me.cmd_Ausgang_8.TabIndex = 7
        Me.cmd_Ausgang_8.Text = "Ausgang 8"
        '
        'cmd_All_Outputs
        '
        Me.cmd_All_Outputs.BackColor = System.Drawing.Color.Red
        Me.cmd_All_Outputs.Location = New System.Drawing.Point(10, 58)
        Me.cmd_All_Outputs.Name = "cmd_All_Outputs"
        Me.cmd_All_Outputs.Size = New System.Drawing.Size(162, 30)
        Me.cmd_All_Outputs.TabIndex = 8
        Me.cmd_All_Outputs.Text = "Alle Ausgänge"
        '
        'lbl_RW_Digital
        '
        Me.lbl_RW_Digital.AutoSize = True
        Me.lbl_RW_Digital.Location = New System.Drawing.Point(10, 107)
        Me.lbl_RW_Digital.Name = "lbl_RW_Digital"
        Me.lbl_RW_Digital.Text = "Lesen/Schreiben:"
        '
        'cbo_RW_Digital
        '
        Me.cbo_RW_Digital.Items.AddRange(New Object() {"Lesen", "Schreiben"})
        Me.cbo_RW_Digital.Location = New System.Drawing.Point(130, 104)
        Me.cbo_RW_Digital.Name = "cbo_RW_Digital"
        Me.cbo_RW_Digital.Size = New System.Drawing.Size(120, 21)
        Me.cbo_RW_Digital.TabIndex = 10
        '
        'lbl_Digital_Port
        '
        Me.lbl_Digital_Port.AutoSize = True
        Me.lbl_Digital_Port.Location = New System.Drawing.Point(10, 137)
        Me.lbl_Digital_Port.Name = "lbl_Digital_Port"
        Me.lbl_Digital_Port.Text = "Port:"
        '
        'cbo_Digital
        '
        Me.cbo_Digital.Items.AddRange(New Object() {"PORTA", "PORTB", "PORTC", "PORTD", "PORTE", "PORTF", "PORTG", "PORTH", "PORTJ"})
        Me.cbo_Digital.Location = New System.Drawing.Point(130, 134)
        Me.cbo_Digital.Name = "cbo_Digital"
        Me.cbo_Digital.Size = New System.Drawing.Size(120, 21)
        Me.cbo_Digital.TabIndex = 12
        '
        'cmd_Port_Befehl
        '
        Me.cmd_Port_Befehl.Enabled = False
        Me.cmd_Port_Befehl.Location = New System.Drawing.Point(130, 164)
        Me.cmd_Port_Befehl.Name = "cmd_Port_Befehl"
        Me.cmd_Port_Befehl.Size = New System.Drawing.Size(120, 25)
        Me.cmd_Port_Befehl.TabIndex = 13
        Me.cmd_Port_Befehl.Text = "Port senden"
        '
        'Portanzeige1
        '
        Me.Portanzeige1.Location = New System.Drawing.Point(300, 104)
        Me.Portanzeige1.Name = "Portanzeige1"
        Me.Portanzeige1.Size = New System.Drawing.Size(280, 60)
        Me.Portanzeige1.TabIndex = 14
        '
        'lbl_Digital_Wert
        '
        Me.lbl_Digital_Wert.AutoSize = True
        Me.lbl_Digital_Wert.Location = New System.Drawing.Point(300, 180)
        Me.lbl_Digital_Wert.Name = "lbl_Digital_Wert"
        Me.lbl_Digital_Wert.Text = "Digital-Wert:"
        '
        'Segmentanzeige_Digital
        '
        Me.Segmentanzeige_Digital.Location = New System.Drawing.Point(300, 200)
        Me.Segmentanzeige_Digital.Name = "Segmentanzeige_Digital"
        Me.Segmentanzeige_Digital.TabIndex = 16
        '
        'lbl_Analog_Kanal
        '
        Me.lbl_Analog_Kanal.AutoSize = True
        Me.lbl_Analog_Kanal.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Analog_Kanal.Name = "lbl_Analog_Kanal"
        Me.lbl_Analog_Kanal.Text = "Kanal:"
        '
        'cbo_ADW_Kanal
        '
        Me.cbo_ADW_Kanal.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15"})
        Me.cbo_ADW_Kanal.Location = New System.Drawing.Point(110, 11)
        Me.cbo_ADW_Kanal.Name = "cbo_ADW_Kanal"
        Me.cbo_ADW_Kanal.Size = New System.Drawing.Size(80, 21)
        Me.cbo_ADW_Kanal.TabIndex = 1
        Me.cbo_ADW_Kanal.Text = "00"
        '
        'lbl_Register
        '
        Me.lbl_Register.AutoSize = True
        Me.lbl_Register.Location = New System.Drawing.Point(10, 44)
        Me.lbl_Register.Name = "lbl_Register"
        Me.lbl_Register.Text = "Auflösung:"
        '
        'cbo_Register
        '
        Me.cbo_Register.Items.AddRange(New Object() {"255", "1023", "4095"})
        Me.cbo_Register.Location = New System.Drawing.Point(110, 41)
        Me.cbo_Register.Name = "cbo_Register"
        Me.cbo_Register.Size = New System.Drawing.Size(80, 21)
        Me.cbo_Register.TabIndex = 3
        Me.cbo_Register.Text = "1023"
        '
        'lbl_Spannung
        '
        Me.lbl_Spannung.AutoSize = True
        Me.lbl_Spannung.Location = New System.Drawing.Point(10, 74)
        Me.lbl_Spannung.Name = "lbl_Spannung"
        Me.lbl_Spannung.Text = "Spannung:"
        '
        'cbo_Spannung
        '
        Me.cbo_Spannung.Items.AddRange(New Object() {"2.5 Volt", "3.3 Volt", "5.0 Volt"})
        Me.cbo_Spannung.Location = New System.Drawing.Point(110, 71)
        Me.cbo_Spannung.Name = "cbo_Spannung"
        Me.cbo_Spannung.Size = New System.Drawing.Size(80, 21)
        Me.cbo_Spannung.TabIndex = 5
        Me.cbo_Spannung.Text = "5.0 Volt"
        '
        'chk_Hold_ADW
        '
        Me.chk_Hold_ADW.AutoSize = True
        Me.chk_Hold_ADW.Location = New System.Drawing.Point(10, 102)
        Me.chk_Hold_ADW.Name = "chk_Hold_ADW"
        Me.chk_Hold_ADW.TabIndex = 6
        Me.chk_Hold_ADW.Text = "Hold"
        '
        'lbl_Voltage
        '
        Me.lbl_Voltage.AutoSize = True
        Me.lbl_Voltage.Location = New System.Drawing.Point(10, 132)
        Me.lbl_Voltage.Name = "lbl_Voltage"
        Me.lbl_Voltage.Text = "0 V"
        '
        'lbl_Percent
        '
        Me.lbl_Percent.AutoSize = True
        Me.lbl_Percent.Location = New System.Drawing.Point(10, 156)
        Me.lbl_Percent.Name = "lbl_Percent"
        Me.lbl_Percent.Text = "0 %"
        '
        'prb_ADW
        '
        Me.prb_ADW.Location = New System.Drawing.Point(10, 185)
        Me.prb_ADW.Name = "prb_ADW"
        Me.prb_ADW.Size = New System.Drawing.Size(250, 30)
        Me.prb_ADW.TabIndex = 9
        '
        'ana_Zeigerinstrument_1
        '
        Me.ana_Zeigerinstrument_1.Location = New System.Drawing.Point(10, 225)
        Me.ana_Zeigerinstrument_1.Name = "ana_Zeigerinstrument_1"
        Me.ana_Zeigerinstrument_1.Size = New System.Drawing.Size(250, 110)
        Me.ana_Zeigerinstrument_1.TabIndex = 10
        '
        'thm_ADW
        '
        Me.thm_ADW.Location = New System.Drawing.Point(280, 10)
        Me.thm_ADW.Name = "thm_ADW"
        Me.thm_ADW.Size = New System.Drawing.Size(80, 320)
        Me.thm_ADW.TabIndex = 11
        '
        'Balkenanzeige1
        '
        Me.Balkenanzeige1.Location = New System.Drawing.Point(380, 10)
        Me.Balkenanzeige1.Name = "Balkenanzeige1"
        Me.Balkenanzeige1.Size = New System.Drawing.Size(60, 320)
        Me.Balkenanzeige1.TabIndex = 12
        '
        'lbl_Analog_Wert
        '
        Me.lbl_Analog_Wert.AutoSize = True
        Me.lbl_Analog_Wert.Location = New System.Drawing.Point(460, 14)
        Me.lbl_Analog_Wert.Name = "lbl_Analog_Wert"
        Me.lbl_Analog_Wert.Text = "Analog-Wert:"
        '
        'Segmentanzeige_Analog
        '
        Me.Segmentanzeige_Analog.Location = New System.Drawing.Point(460, 36)
        Me.Segmentanzeige_Analog.Name = "Segmentanzeige_Analog"
        Me.Segmentanzeige_Analog.TabIndex = 14
        '
        'lbl_RTC_Typ
        '
        Me.lbl_RTC_Typ.AutoSize = True
        Me.lbl_RTC_Typ.Location = New System.Drawing.Point(10, 14)
        Me.lbl_RTC_Typ.Name = "lbl_RTC_Typ"
        Me.lbl_RTC_Typ.Text = "RTC-Typ:"
        '
        'cbo_RTC_Typ
        '
        Me.cbo_RTC_Typ.Items.AddRange(New Object() {"DS1337", "PCF8583", "MCP794XX"})
        Me.cbo_RTC_Typ.Location = New System.Drawing.Point(120, 11)
        Me.cbo_RTC_Typ.Name = "cbo_RTC_Typ"
        Me.cbo_RTC_Typ.Size = New System.Drawing.Size(120, 21)
        Me.cbo_RTC_Typ.TabIndex = 1
        Me.cbo_RTC_Typ.Text = "DS1337"
        '
        'lbl_RTC_Write
        '
        Me.lbl_RTC_Write.AutoSize = True
        Me.lbl_RTC_Write.Location = New System.Drawing.Point(10, 44)
        Me.lbl_RTC_Write.Name = "lbl_RTC_Write"
        Me.lbl_RTC_Write.Text = "Befehl:"
        '
        'cbo_RTC
        '
        Me.cbo_RTC.Items.AddRange(New Object() {"RTC-Baustein lesen", "Uhrzeit Lesen", "Datum Lesen", "Stunden Lesen", "Minuten Lesen", "Sekunden Lesen", "Tag Lesen", "Monat Lesen", "Jahr Lesen", "Wochentag Lesen", "Uhrzeit Schreiben", "Datum Schreiben", "Stunden Schreiben", "Minuten Schreiben", "Sekunden Schreiben", "Tag Schreiben", "Monat Schreiben", "Jahr Schreiben", "Wochentag Schreiben"})
        Me.cbo_RTC.Location = New System.Drawing.Point(120, 41)
        Me.cbo_RTC.Name = "cbo_RTC"
        Me.cbo_RTC.Size = New System.Drawing.Size(160, 21)
        Me.cbo_RTC.TabIndex = 3
        '
        'chk_Uhrzeit
        '
        Me.chk_Uhrzeit.AutoSize = True
        Me.chk_Uhrzeit.Location = New System.Drawing.Point(10, 74)
        Me.chk_Uhrzeit.Name = "chk_Uhrzeit"
        Me.chk_Uhrzeit.TabIndex = 4
        Me.chk_Uhrzeit.Text = "Uhrzeit"
        '
        'lbl_Stunden
        '
        Me.lbl_Stunden.AutoSize = True
        Me.lbl_Stunden.Location = New System.Drawing.Point(10, 108)
        Me.lbl_Stunden.Name = "lbl_Stunden"
        Me.lbl_Stunden.Text = "Stunden:"
        '
        'nud_Stunden
        '
        Me.nud_Stunden.Location = New System.Drawing.Point(10, 126)
        Me.nud_Stunden.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nud_Stunden.Name = "nud_Stunden"
        Me.nud_Stunden.Size = New System.Drawing.Size(60, 20)
        Me.nud_Stunden.TabIndex = 6
        '
        'lbl_Minuten
        '
        Me.lbl_Minuten.AutoSize = True
        Me.lbl_Minuten.Location = New System.Drawing.Point(90, 108)
        Me.lbl_Minuten.Name = "lbl_Minuten"
        Me.lbl_Minuten.Text = "Minuten:"
        '
        'nud_Minuten
        '
        Me.nud_Minuten.Location = New System.Drawing.Point(90, 126)
        Me.nud_Minuten.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nud_Minuten.Name = "nud_Minuten"
        Me.nud_Minuten.Size = New System.Drawing.Size(60, 20)
        Me.nud_Minuten.TabIndex = 8
        '
        'lbl_Sekunden
        '
        Me.lbl_Sekunden.AutoSize = True
        Me.lbl_Sekunden.Location = New System.Drawing.Point(170, 108)
        Me.lbl_Sekunden.Name = "lbl_Sekunden"
        Me.lbl_Sekunden.Text = "Sekunden:"
        '
        'nud_Sekunden
        '
        Me.nud_Sekunden.Location = New System.Drawing.Point(170, 126)
        Me.nud_Sekunden.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nud_Sekunden.Name = "nud_Sekunden"
        Me.nud_Sekunden.Size = New System.Drawing.Size(60, 20)
        Me.nud_Sekunden.TabIndex = 10
        '
        'lbl_Tag
        '
        Me.lbl_Tag.AutoSize = True
        Me.lbl_Tag.Location = New System.Drawing.Point(250, 108)
        Me.lbl_Tag.Name = "lbl_Tag"
        Me.lbl_Tag.Text = "Tag:"
        '
        'nud_Tag
        '
        Me.nud_Tag.Location = New System.Drawing.Point(250, 126)
        Me.nud_Tag.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nud_Tag.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_Tag.Name = "nud_Tag"
        Me.nud_Tag.Size = New System.Drawing.Size(60, 20)
        Me.nud_Tag.TabIndex = 12
        Me.nud_Tag.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_Monat
        '
        Me.lbl_Monat.AutoSize = True
        Me.lbl_Monat.Location = New System.Drawing.Point(330, 108)
        Me.lbl_Monat.Name = "lbl_Monat"
        Me.lbl_Monat.Text = "Monat:"
        '
        'nud_Monat
        '
        Me.nud_Monat.Location = New System.Drawing.Point(330, 126)
        Me.nud_Monat.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nud_Monat.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_Monat.Name = "nud_Monat"
        Me.nud_Monat.Size = New System.Drawing.Size(60, 20)
        Me.nud_Monat.TabIndex = 14
        Me.nud_Monat.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_Jahr
        '
        Me.lbl_Jahr.AutoSize = True
        Me.lbl_Jahr.Location = New System.Drawing.Point(410, 108)
        Me.lbl_Jahr.Name = "lbl_Jahr"
        Me.lbl_Jahr.Text = "Jahr:"
        '
        'nud_Jahr
        '
        Me.nud_Jahr.Location = New System.Drawing.Point(410, 126)
        Me.nud_Jahr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nud_Jahr.Name = "nud_Jahr"
        Me.nud_Jahr.Size = New System.Drawing.Size(60, 20)
        Me.nud_Jahr.TabIndex = 16
        '
        'lbl_Wochentag
        '
        Me.lbl_Wochentag.AutoSize = True
        Me.lbl_Wochentag.Location = New System.Drawing.Point(490, 108)
        Me.lbl_Wochentag.Name = "lbl_Wochentag"
        Me.lbl_Wochentag.Text = "Wochentag:"
        '
        'nud_Wochentag
        '
        Me.nud_Wochentag.Location = New System.Drawing.Point(490, 126)
        Me.nud_Wochentag.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nud_Wochentag.Name = "nud_Wochentag"
        Me.nud_Wochentag.Size = New System.Drawing.Size(60, 20)
        Me.nud_Wochentag.TabIndex = 18
        '
        'lbl_Wochentag_Name
        '
        Me.lbl_Wochentag_Name.AutoSize = True
        Me.lbl_Wochentag_Name.Location = New System.Drawing.Point(570, 129)
        Me.lbl_Wochentag_Name.Name = "lbl_Wochentag_Name"
        '
        'cmd_RTC
        '
        Me.cmd_RTC.Enabled = False
        Me.cmd_RTC.Location = New System.Drawing.Point(10, 165)
        Me.cmd_RTC.Name = "cmd_RTC"
        Me.cmd_RTC.Size = New System.Drawing.Size(120, 25)
        Me.cmd_RTC.TabIndex = 20
        Me.cmd_RTC.Text = "RTC setzen"
        '
        'lbl_RTC_Receive
        '
        Me.lbl_RTC_Receive.AutoSize = True
        Me.lbl_RTC_Receive.Location = New System.Drawing.Point(10, 210)
        Me.lbl_RTC_Receive.Name = "lbl_RTC_Receive"
        '
        'lbl_Temperatur
        '
        Me.lbl_Temperatur.AutoSize = True
        Me.lbl_Temperatur.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Temperatur.Name = "lbl_Temperatur"
        Me.lbl_Temperatur.Text = "Messung:"
        '
        'cbo_Temperatur
        '
        Me.cbo_Temperatur.Items.AddRange(New Object() {"Temperatur-Baustein", "Temperatur Adr. 0", "Temperatur Adr. 1", "Temperatur Adr. 2", "Temperatur Adr. 3", "Temperatur Adr. 4", "Temperatur Adr. 5", "Temperatur Adr. 6", "Temperatur Adr. 7"})
        Me.cbo_Temperatur.Location = New System.Drawing.Point(100, 11)
        Me.cbo_Temperatur.Name = "cbo_Temperatur"
        Me.cbo_Temperatur.Size = New System.Drawing.Size(170, 21)
        Me.cbo_Temperatur.TabIndex = 1
        '
        'chk_Hold_Temp
        '
        Me.chk_Hold_Temp.AutoSize = True
        Me.chk_Hold_Temp.Location = New System.Drawing.Point(10, 44)
        Me.chk_Hold_Temp.Name = "chk_Hold_Temp"
        Me.chk_Hold_Temp.TabIndex = 2
        Me.chk_Hold_Temp.Text = "Hold"
        '
        'lbl_Temperatur_Receive
        '
        Me.lbl_Temperatur_Receive.AutoSize = True
        Me.lbl_Temperatur_Receive.Location = New System.Drawing.Point(10, 74)
        Me.lbl_Temperatur_Receive.Name = "lbl_Temperatur_Receive"
        '
        'thm_MC
        '
        Me.thm_MC.Location = New System.Drawing.Point(300, 10)
        Me.thm_MC.Name = "thm_MC"
        Me.thm_MC.Size = New System.Drawing.Size(80, 320)
        Me.thm_MC.TabIndex = 4
        '
        'lbl_IP
        '
        Me.lbl_IP.AutoSize = True
        Me.lbl_IP.Location = New System.Drawing.Point(10, 17)
        Me.lbl_IP.Name = "lbl_IP"
        Me.lbl_IP.Text = "IP-Adresse:"
        '
        'txt_IP0
        '
        Me.txt_IP0.Location = New System.Drawing.Point(110, 14)
        Me.txt_IP0.Name = "txt_IP0"
        Me.txt_IP0.Size = New System.Drawing.Size(45, 20)
        Me.txt_IP0.TabIndex = 1
        '
        'txt_IP1
        '
        Me.txt_IP1.Location = New System.Drawing.Point(165, 14)
        Me.txt_IP1.Name = "txt_IP1"
        Me.txt_IP1.Size = New System.Drawing.Size(45, 20)
        Me.txt_IP1.TabIndex = 2
        '
        'txt_IP2
        '
        Me.txt_IP2.Location = New System.Drawing.Point(220, 14)
        Me.txt_IP2.Name = "txt_IP2"
        Me.txt_IP2.Size = New System.Drawing.Size(45, 20)
        Me.txt_IP2.TabIndex = 3
        '
        'txt_IP3
        '
        Me.txt_IP3.Location = New System.Drawing.Point(275, 14)
        Me.txt_IP3.Name = "txt_IP3"
        Me.txt_IP3.Size = New System.Drawing.Size(45, 20)
        Me.txt_IP3.TabIndex = 4
        '
        'lbl_Subnet
        '
        Me.lbl_Subnet.AutoSize = True
        Me.lbl_Subnet.Location = New System.Drawing.Point(10, 45)
        Me.lbl_Subnet.Name = "lbl_Subnet"
        Me.lbl_Subnet.Text = "Subnetz:"
        '
        'txt_SN0
        '
        Me.txt_SN0.Location = New System.Drawing.Point(110, 42)
        Me.txt_SN0.Name = "txt_SN0"
        Me.txt_SN0.Size = New System.Drawing.Size(45, 20)
        Me.txt_SN0.TabIndex = 6
        '
        'txt_SN1
        '
        Me.txt_SN1.Location = New System.Drawing.Point(165, 42)
        Me.txt_SN1.Name = "txt_SN1"
        Me.txt_SN1.Size = New System.Drawing.Size(45, 20)
        Me.txt_SN1.TabIndex = 7
        '
        'txt_SN2
        '
        Me.txt_SN2.Location = New System.Drawing.Point(220, 42)
        Me.txt_SN2.Name = "txt_SN2"
        Me.txt_SN2.Size = New System.Drawing.Size(45, 20)
        Me.txt_SN2.TabIndex = 8
        '
        'txt_SN3
        '
        Me.txt_SN3.Location = New System.Drawing.Point(275, 42)
        Me.txt_SN3.Name = "txt_SN3"
        Me.txt_SN3.Size = New System.Drawing.Size(45, 20)
        Me.txt_SN3.TabIndex = 9
        '
        'lbl_Router
        '
        Me.lbl_Router.AutoSize = True
        Me.lbl_Router.Location = New System.Drawing.Point(10, 73)
        Me.lbl_Router.Name = "lbl_Router"
        Me.lbl_Router.Text = "Router:"
        '
        'txt_ROU0
        '
        Me.txt_ROU0.Location = New System.Drawing.Point(110, 70)
        Me.txt_ROU0.Name = "txt_ROU0"
        Me.txt_ROU0.Size = New System.Drawing.Size(45, 20)
        Me.txt_ROU0.TabIndex = 11
        '
        'txt_ROU1
        '
        Me.txt_ROU1.Location = New System.Drawing.Point(165, 70)
        Me.txt_ROU1.Name = "txt_ROU1"
        Me.txt_ROU1.Size = New System.Drawing.Size(45, 20)
        Me.txt_ROU1.TabIndex = 12
        '
        'txt_ROU2
        '
        Me.txt_ROU2.Location = New System.Drawing.Point(220, 70)
        Me.txt_ROU2.Name = "txt_ROU2"
        Me.txt_ROU2.Size = New System.Drawing.Size(45, 20)
        Me.txt_ROU2.TabIndex = 13
        '
        'txt_ROU3
        '
        Me.txt_ROU3.Location = New System.Drawing.Point(275, 70)
        Me.txt_ROU3.Name = "txt_ROU3"
        Me.txt_ROU3.Size = New System.Drawing.Size(45, 20)
        Me.txt_ROU3.TabIndex = 14
        '
        'lbl_Gateway
        '
        Me.lbl_Gateway.AutoSize = True
        Me.lbl_Gateway.Location = New System.Drawing.Point(10, 101)
        Me.lbl_Gateway.Name = "lbl_Gateway"
        Me.lbl_Gateway.Text = "Gateway:"
        '
        'txt_GW0
        '
        Me.txt_GW0.Location = New System.Drawing.Point(110, 98)
        Me.txt_GW0.Name = "txt_GW0"
        Me.txt_GW0.Size = New System.Drawing.Size(45, 20)
        Me.txt_GW0.TabIndex = 16
        '
        'txt_GW1
        '
        Me.txt_GW1.Location = New System.Drawing.Point(165, 98)
        Me.txt_GW1.Name = "txt_GW1"
        Me.txt_GW1.Size = New System.Drawing.Size(45, 20)
        Me.txt_GW1.TabIndex = 17
        '
        'txt_GW2
        '
        Me.txt_GW2.Location = New System.Drawing.Point(220, 98)
        Me.txt_GW2.Name = "txt_GW2"
        Me.txt_GW2.Size = New System.Drawing.Size(45, 20)
        Me.txt_GW2.TabIndex = 18
        '
        'txt_GW3
        '
        Me.txt_GW3.Location = New System.Drawing.Point(275, 98)
        Me.txt_GW3.Name = "txt_GW3"
        Me.txt_GW3.Size = New System.Drawing.Size(45, 20)
        Me.txt_GW3.TabIndex = 19
        '
        'lbl_DNS
        '
        Me.lbl_DNS.AutoSize = True
        Me.lbl_DNS.Location = New System.Drawing.Point(10, 129)
        Me.lbl_DNS.Name = "lbl_DNS"
        Me.lbl_DNS.Text = "DNS:"
        '
        'txt_DNS0
        '
        Me.txt_DNS0.Location = New System.Drawing.Point(110, 126)
        Me.txt_DNS0.Name = "txt_DNS0"
        Me.txt_DNS0.Size = New System.Drawing.Size(45, 20)
        Me.txt_DNS0.TabIndex = 21
        '
        'txt_DNS1
        '
        Me.txt_DNS1.Location = New System.Drawing.Point(165, 126)
        Me.txt_DNS1.Name = "txt_DNS1"
        Me.txt_DNS1.Size = New System.Drawing.Size(45, 20)
        Me.txt_DNS1.TabIndex = 22
        '
        'txt_DNS2
        '
        Me.txt_DNS2.Location = New System.Drawing.Point(220, 126)
        Me.txt_DNS2.Name = "txt_DNS2"
        Me.txt_DNS2.Size = New System.Drawing.Size(45, 20)
        Me.txt_DNS2.TabIndex = 23
        '
        'txt_DNS3
        '
        Me.txt_DNS3.Location = New System.Drawing.Point(275, 126)
        Me.txt_DNS3.Name = "txt_DNS3"
        Me.txt_DNS3.Size = New System.Drawing.Size(45, 20)
        Me.txt_DNS3.TabIndex = 24
        '
        'lbl_Server
        '
        Me.lbl_Server.AutoSize = True
        Me.lbl_Server.Location = New System.Drawing.Point(10, 157)
        Me.lbl_Server.Name = "lbl_Server"
        Me.lbl_Server.Text = "Server:"
        '
        'txt_SVR0
        '
        Me.txt_SVR0.Location = New System.Drawing.Point(110, 154)
        Me.txt_SVR0.Name = "txt_SVR0"
        Me.txt_SVR0.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR0.TabIndex = 26
        '
        'txt_SVR1
        '
        Me.txt_SVR1.Location = New System.Drawing.Point(165, 154)
        Me.txt_SVR1.Name = "txt_SVR1"
        Me.txt_SVR1.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR1.TabIndex = 27
        '
        'txt_SVR2
        '
        Me.txt_SVR2.Location = New System.Drawing.Point(220, 154)
        Me.txt_SVR2.Name = "txt_SVR2"
        Me.txt_SVR2.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR2.TabIndex = 28
        '
        'txt_SVR3
        '
        Me.txt_SVR3.Location = New System.Drawing.Point(275, 154)
        Me.txt_SVR3.Name = "txt_SVR3"
        Me.txt_SVR3.Size = New System.Drawing.Size(45, 20)
        Me.txt_SVR3.TabIndex = 29
        '
        'lbl_Port
        '
        Me.lbl_Port.AutoSize = True
        Me.lbl_Port.Location = New System.Drawing.Point(10, 185)
        Me.lbl_Port.Name = "lbl_Port"
        Me.lbl_Port.Text = "Port:"
        '
        'txt_Port
        '
        Me.txt_Port.Location = New System.Drawing.Point(110, 182)
        Me.txt_Port.Name = "txt_Port"
        Me.txt_Port.Size = New System.Drawing.Size(100, 20)
        Me.txt_Port.TabIndex = 31
        '
        'lbl_Port_High
        '
        Me.lbl_Port_High.AutoSize = True
        Me.lbl_Port_High.Location = New System.Drawing.Point(10, 213)
        Me.lbl_Port_High.Name = "lbl_Port_High"
        Me.lbl_Port_High.Text = "Port High:"
        '
        'txt_Port_High
        '
        Me.txt_Port_High.Location = New System.Drawing.Point(110, 210)
        Me.txt_Port_High.Name = "txt_Port_High"
        Me.txt_Port_High.Size = New System.Drawing.Size(45, 20)
        Me.txt_Port_High.TabIndex = 33
        '
        'lbl_Port_Low
        '
        Me.lbl_Port_Low.AutoSize = True
        Me.lbl_Port_Low.Location = New System.Drawing.Point(165, 213)
        Me.lbl_Port_Low.Name = "lbl_Port_Low"
        Me.lbl_Port_Low.Text = "Port Low:"
        '
        'txt_Port_Low
        '
        Me.txt_Port_Low.Location = New System.Drawing.Point(220, 210)
        Me.txt_Port_Low.Name = "txt_Port_Low"
        Me.txt_Port_Low.Size = New System.Drawing.Size(45, 20)
        Me.txt_Port_Low.TabIndex = 35
        '
        'cmd_Port_Umrechen
        '
        Me.cmd_Port_Umrechen.Location = New System.Drawing.Point(275, 208)
        Me.cmd_Port_Umrechen.Name = "cmd_Port_Umrechen"
        Me.cmd_Port_Umrechen.Size = New System.Drawing.Size(100, 25)
        Me.cmd_Port_Umrechen.TabIndex = 36
        Me.cmd_Port_Umrechen.Text = "Umrechnen"
        '
        'lbl_MAC
        '
        Me.lbl_MAC.AutoSize = True
        Me.lbl_MAC.Location = New System.Drawing.Point(10, 246)
        Me.lbl_MAC.Name = "lbl_MAC"
        Me.lbl_MAC.Text = "MAC-Adresse:"
        '
        'cmd_NW_Read
        '
        Me.cmd_NW_Read.Enabled = False
        Me.cmd_NW_Read.Location = New System.Drawing.Point(450, 12)
        Me.cmd_NW_Read.Name = "cmd_NW_Read"
        Me.cmd_NW_Read.Size = New System.Drawing.Size(130, 25)
        Me.cmd_NW_Read.TabIndex = 38
        Me.cmd_NW_Read.Text = "Lesen"
        '
        'cmd_NW_Write
        '
        Me.cmd_NW_Write.Enabled = False
        Me.cmd_NW_Write.Location = New System.Drawing.Point(450, 44)
        Me.cmd_NW_Write.Name = "cmd_NW_Write"
        Me.cmd_NW_Write.Size = New System.Drawing.Size(130, 25)
        Me.cmd_NW_Write.TabIndex = 39
        Me.cmd_NW_Write.Text = "Schreiben"
        '
        'cmd_Laden
        '
        Me.cmd_Laden.Location = New System.Drawing.Point(450, 88)
        Me.cmd_Laden.Name = "cmd_Laden"
        Me.cmd_Laden.Size = New System.Drawing.Size(130, 25)
        Me.cmd_Laden.TabIndex = 40
        Me.cmd_Laden.Text = "Laden"
        '
        'cmd_Speichern
        '
        Me.cmd_Speichern.Location = New System.Drawing.Point(450, 120)
        Me.cmd_Speichern.Name = "cmd_Speichern"
        Me.cmd_Speichern.Size = New System.Drawing.Size(130, 25)
        Me.cmd_Speichern.TabIndex = 41
        Me.cmd_Speichern.Text = "Speichern"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 684)
        Me.Controls.Add(Me.ts_Main)
        Me.Controls.Add(Me.sts_Main)
        Me.Controls.Add(Me.gb_COM)
        Me.Controls.Add(Me.gb_Sonstiges)
        Me.Controls.Add(Me.gb_Ausgang)
        Me.Controls.Add(Me.gb_Eingang)
        Me.Controls.Add(Me.tp_Main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.ts_Main
        Me.MaximizeBox = False
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "V{0}.{1}"
        CType(Me.nud_Stunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Minuten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Sekunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Tag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Monat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Jahr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Wochentag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts_Main.ResumeLayout(False)
        Me.ts_Main.PerformLayout()
        Me.sts_Main.ResumeLayout(False)
        Me.sts_Main.PerformLayout()
        Me.gb_COM.ResumeLayout(False)
        Me.gb_COM.PerformLayout()
        Me.gb_Sonstiges.ResumeLayout(False)
        Me.gb_Sonstiges.PerformLayout()
        Me.gb_Ausgang.ResumeLayout(False)
        Me.gb_Ausgang.PerformLayout()
        Me.gb_Eingang.ResumeLayout(False)
        Me.gb_Eingang.PerformLayout()
        Me.tp_Main.ResumeLayout(False)
        Me.tp_Status.ResumeLayout(False)
        Me.tp_Status.PerformLayout()
        Me.tp_Digital.ResumeLayout(False)
        Me.tp_Digital.PerformLayout()
        Me.tp_Analog.ResumeLayout(False)
        Me.tp_Analog.PerformLayout()
        Me.tp_RTC.ResumeLayout(False)
        Me.tp_RTC.PerformLayout()
        Me.tp_Temperatur.ResumeLayout(False)
        Me.tp_Temperatur.PerformLayout()
        Me.tp_Netzwerk.ResumeLayout(False)
        Me.tp_Netzwerk.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
