Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ORCA_DrugList.frmMain
        End Sub
    End Class
End Namespace
