Namespace My

    ' The application model that the compiler's My.Application (MyType WindowsForms) runs:
    ' it opens frmMain as the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LogonScreenRotator.frmMain
        End Sub

    End Class

End Namespace
