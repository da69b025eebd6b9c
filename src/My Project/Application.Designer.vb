Namespace My

    ' The Visual Basic application framework's start: frmCheck is the main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GarriNo.Client.frmCheck
        End Sub

    End Class

End Namespace
