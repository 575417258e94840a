Imports System.Reflection
Imports System.Windows.Forms
Imports SPP_V4

''' <summary>
''' Drives frm_Main the way the program does: Show (Load runs), the timer's Tick, clicks on the
''' tab page that holds a control. Reflection only where no control leads to the code.
''' </summary>
Friend Module frm_MainTestHelfer

    Private Const Alle As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Shows a new main window. Its own timer is stopped so only Tick() advances it.</summary>
    Function Starten() As frm_Main
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Dim f As New frm_Main()
        f.Show()
        f.tmr_Uhrzeit.Enabled = False
        Return f
    End Function

    Sub Tick(f As frm_Main, Optional n As Integer = 1)
        For i As Integer = 1 To n
            GetType(Timer).GetMethod("OnTick", Alle).Invoke(f.tmr_Uhrzeit, {EventArgs.Empty})
        Next
    End Sub

    Function Schritt(f As frm_Main) As Integer
        Return CInt(GetType(frm_Main).GetField("int_MC_Infos", Alle).GetValue(f))
    End Function

    ''' <summary>Sets the step counter as the port-gated buttons do once the port is open.</summary>
    Sub SetzeSchritt(f As frm_Main, wert As Integer)
        GetType(frm_Main).GetField("int_MC_Infos", Alle).SetValue(f, wert)
    End Sub

    ''' <summary>A reply line as the serial port's DataReceived hands it to the form.</summary>
    Sub Antwort(f As frm_Main, zeile As String)
        GetType(frm_Main).GetMethod("SP_COM_DataReceived", Alle).Invoke(f, {Nothing, zeile})
    End Sub

    Function Ctl(f As frm_Main, name As String) As Control
        Return CType(GetType(frm_Main).GetProperty(name, Alle).GetValue(f), Control)
    End Function

    ''' <summary>Brings the tab page holding the control to the front, as the user must to reach it.</summary>
    Sub Zeige(c As Control)
        Dim p As Control = c.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        End While
    End Sub

    Sub Klick(c As Control)
        Zeige(c)
        CallByName(c, "PerformClick", CallType.Method)
    End Sub

    ''' <summary>
    ''' Starts a timer that ends every modal dialog as soon as it is up: a file dialog gets the
    ''' file name and is accepted, any other dialog is closed. The dialog's type name and title
    ''' are noted in gesehen.
    ''' </summary>
    Function DialogBedienen(datei As String, gesehen As List(Of String)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                   gesehen.Add(d.GetType().Name & ":" & d.Text)
                                   Try
                                       If datei Is Nothing Then
                                           d.Close()
                                       Else
                                           Unterelemente(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = datei
                                           CType(d.AcceptButton, Button).PerformClick()
                                       End If
                                   Catch ex As Exception
                                       gesehen.Add(ex.Message)
                                       d.Close()
                                   End Try
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Function Unterelemente(c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each k As Control In c.Controls
            l.Add(k)
            l.AddRange(Unterelemente(k))
        Next
        Return l
    End Function

End Module
