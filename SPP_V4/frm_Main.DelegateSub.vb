' Gives the form a private delegate type for parameterless Sub procedures.
Partial Class frm_Main

    Private Delegate Sub DelegateSub()
End Class
