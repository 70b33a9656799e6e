Namespace My
    ' The My application framework starts the program with the wizard as its main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.EasyLP.FormProceduraGuidata
        End Sub
    End Class
End Namespace
