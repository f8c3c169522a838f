Namespace My

    Partial Friend Class MyApplication

        ' Names the form that the application starts with
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CcmNotify.CcmNotify
        End Sub

    End Class

End Namespace
