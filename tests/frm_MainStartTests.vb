Imports System.Windows.Forms

Public Class frm_MainStartTests

    ' Job 1: the window loads to the end of frm_Main_Load: title from the designer format, port
    ' list read, status line with the port settings, LED red, default out frame.
    <Fact>
    Public Sub Load_ShowsTitleStatusLedAndDefaultFrame()
        Using f As New SPP_V4.frm_Main()
            f.Show()
            Application.DoEvents()
            Assert.Equal("SPP V4 by OBVATEC V1.0", f.Text)
            Assert.Equal(IO.Ports.SerialPort.GetPortNames().Length, f.cbo_COM.Items.Count)
            Assert.Equal(f.cbo_COM.Text & ",9600,8,None,1", f.sts_COM_Settings.Text)
            Assert.Equal("Red", f.LED_COM.Ruben_Color)
            Assert.True(f.tmr_Uhrzeit.Enabled)
            Dim frame = {f.txt_Header_Dez_Out, f.txt_ADR_Dez_Out, f.txt_SVR_Dez_Out, f.txt_Art_Dez_Out, f.txt_P0_Dez_Out, f.txt_P1_Dez_Out, f.txt_P2_Dez_Out, f.txt_P3_Dez_Out, f.txt_P4_Dez_Out, f.txt_P5_Dez_Out, f.txt_P6_Dez_Out, f.txt_P7_Dez_Out, f.txt_RW_Dez_Out}
            Assert.Equal({"S", "1", "0", "032", "000", "000", "000", "000", "000", "000", "000", "000", "001"}, frame.Select(Function(t) t.Text).ToArray())
            f.Close()
        End Using
    End Sub

    ' Job 30 on the main window: all four LED digits of both segment displays lie inside the
    ' display, so the ones digit is not cut off.
    <Fact>
    Public Sub Load_SegmentDisplaysShowAllFourDigits()
        Using f As New SPP_V4.frm_Main()
            f.Show()
            Application.DoEvents()
            For Each anzeige In {f.Segmentanzeige_Digital, f.Segmentanzeige_Analog}
                Assert.Equal(4, anzeige.Controls.Count)
                For Each led As Control In anzeige.Controls
                    Assert.True(anzeige.ClientRectangle.Contains(led.Bounds), anzeige.Name & "." & led.Name & " " & led.Bounds.ToString() & " outside " & anzeige.ClientRectangle.ToString())
                Next
            Next
            f.Close()
        End Using
    End Sub

End Class
