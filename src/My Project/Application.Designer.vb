Namespace My

    Partial Friend Class MyApplication

        ''' <summary> The main form </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Form1
        End Sub

    End Class

End Namespace
