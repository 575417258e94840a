Namespace My

    ''' <summary>
    ''' The application framework starts the program with frm_Main as its main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SPP_V4.frm_Main
        End Sub

    End Class

End Namespace
