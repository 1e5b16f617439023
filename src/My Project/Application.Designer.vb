Namespace My

    'Names the main form that the application framework starts.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MidiFIleXml.MidiFileXml
        End Sub
    End Class
End Namespace
