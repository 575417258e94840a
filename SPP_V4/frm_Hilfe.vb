''' <summary>
''' Short help on the tabs and the start arguments.
''' </summary>
Public Class frm_Hilfe
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Hilfe As System.Windows.Forms.Label
    ''' <summary>
    ''' Enter or a click closes the dialog through DialogResult OK.
    ''' </summary>
    Friend WithEvents cmd_OK As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(516, 240)
        Me.lbl_Hilfe.Text = "COM-Port, Baudrate, Datenbits, Parität und Stoppbits wählen und den Port mit ""COM-Port öffnen"" öffnen." & vbNewLine &
            "Die Statuszeile zeigt die Einstellungen. ""Ausgang"" zeigt den gesendeten, ""Eingang"" den empfangenen Rahmen." & vbNewLine & vbNewLine &
            "Status: Platine abfragen (MC-Check), Adresse, Baudrate und I2C-Speed setzen, Reset." & vbNewLine &
            "Digital: Ausgänge 1 bis 8 schalten, Port lesen oder schreiben." & vbNewLine &
            "Analog: AD-Wandler-Kanal lesen, Auflösung und Versorgungsspannung wählen." & vbNewLine &
            "RTC: Uhrzeit und Datum der Echtzeituhr lesen und schreiben." & vbNewLine &
            "Temperatur: den Temperatur-Baustein oder einen Kanal lesen." & vbNewLine &
            "Netzwerk: Netzwerkeinstellungen lesen, schreiben, laden und speichern." & vbNewLine & vbNewLine &
            "Startparameter:" & vbNewLine &
            "/COM=n    COM-Port n vorwählen, z. B. /COM=3" & vbNewLine &
            "/BAUD=n   Baudrate vorwählen: 9600, 19200, 57600 oder 115200" & vbNewLine &
            "/ADR=n    RS-485 Adresse vorwählen"
        '
        'cmd_OK
        '
        Me.cmd_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmd_OK.Location = New System.Drawing.Point(453, 260)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(75, 25)
        Me.cmd_OK.TabIndex = 0
        Me.cmd_OK.Text = "OK"
        '
        'frm_Hilfe
        '
        Me.AcceptButton = Me.cmd_OK
        Me.ClientSize = New System.Drawing.Size(540, 297)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.cmd_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Hilfe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hilfe"
        Me.ResumeLayout(False)
    End Sub

End Class
