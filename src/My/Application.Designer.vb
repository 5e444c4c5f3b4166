Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Mojo_Fnc_Gen.Form1
        End Sub

    End Class

End Namespace
