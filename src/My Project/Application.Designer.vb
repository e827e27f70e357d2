Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.H1003FT.FrmH1003FT
        End Sub
    End Class
End Namespace
