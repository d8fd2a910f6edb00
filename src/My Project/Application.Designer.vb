Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SuiviVelmetraJalrevik.FPrincipal
        End Sub
    End Class
End Namespace
