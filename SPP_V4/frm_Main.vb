' Holds the field state of the main window, a partial Windows Forms class flagged as designer
' generated. It declares plain storage fields beside controls and menu items declared WithEvents:
' one receive string, six MAC strings, nine bytes and one double. Because of WithEvents, handler
' methods elsewhere in the partial class can bind to those objects' events through Handles
' clauses. No methods are declared here, so no call order is fixed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no initializer this field starts as Nothing rather than an empty string, so any read
    ''' before the first assignment must allow for that.
    ''' </summary>
    Private str_Receive As String

    ''' <summary>
    ''' These are six separate fields rather than an array, so each one is read and written by its
    ''' own name. All six start as Nothing.
    ''' </summary>
    Private str_MAC0 As String
    Private str_MAC1 As String
    Private str_MAC2 As String
    Private str_MAC3 As String
    Private str_MAC4 As String
    Private str_MAC5 As String

    ''' <summary>
    ''' Each byte field starts at 0 and holds only 0 to 255. Converting a larger value with CByte
    ''' raises an OverflowException rather than wrapping.
    ''' </summary>
    Private byt_A As Byte
    Private byt_B As Byte
    Private byt_C As Byte
    Private byt_D As Byte
    Private byt_E As Byte
    Private byt_F As Byte
    Private byt_G As Byte
    Private byt_H As Byte
    Private byt_J As Byte

    ''' <summary>
    ''' This double starts at 0.0 until code assigns it.
    ''' </summary>
    Private dbl_Spannung As Double

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, assigning a new object to one of these fields at run
    ''' time detaches its Handles-bound handlers from the old object. The same handlers are attached
    ''' to the new object.
    ''' </summary>
    Friend WithEvents mnu_Ausgang_8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Ausgang_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Baustein As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_Temperatur_Adr_7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_ADW_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Segmentanzeige_Digital As Segmentanzeige.Segmentanzeige
    Friend WithEvents Portanzeige1 As Portanzeige.Portanzeige
    Friend WithEvents mnu_Prot_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmd_Port_Befehl As System.Windows.Forms.Button
    Friend WithEvents Segmentanzeige_Analog As Segmentanzeige.Segmentanzeige
    Friend WithEvents lbl_Digital_Wert As System.Windows.Forms.Label
    Friend WithEvents lbl_Analog_Wert As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbo_Interval As System.Windows.Forms.ComboBox

End Class
