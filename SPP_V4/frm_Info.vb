''' <summary>
''' Program info: product, version and company from My.Application.Info.
''' </summary>
Public Class frm_Info
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents cmd_OK As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Info
        '
        Me.lbl_Info.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(276, 70)
        '
        'cmd_OK
        '
        Me.cmd_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmd_OK.Location = New System.Drawing.Point(213, 90)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(75, 25)
        Me.cmd_OK.TabIndex = 0
        Me.cmd_OK.Text = "OK"
        '
        'frm_Info
        '
        Me.AcceptButton = Me.cmd_OK
        Me.ClientSize = New System.Drawing.Size(300, 127)
        Me.Controls.Add(Me.lbl_Info)
        Me.Controls.Add(Me.cmd_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Programminfo"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frm_Info_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Filled at load from the assembly attributes as three lines: product name, "Version" with
        ' the version number, then company name.
        lbl_Info.Text = My.Application.Info.ProductName & vbNewLine & "Version " & My.Application.Info.Version.ToString & vbNewLine & My.Application.Info.CompanyName
    End Sub

End Class
