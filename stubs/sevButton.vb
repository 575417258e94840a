' Stand-in for the outside control sevSoft.sevButton (a styled button), which no package serves.
' frm_Main calls only Text, Enabled, Click and PerformClick; a plain Button gives and paints all of them.
Namespace sevSoft

    Public Class sevButton
        Inherits Button
    End Class

End Namespace
