Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CurrencyExchanger.FrmCurrencyExchanger
        End Sub
    End Class
End Namespace
