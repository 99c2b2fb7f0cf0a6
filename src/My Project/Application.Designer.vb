Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Viginer.Programm
        End Sub

    End Class

End Namespace
