<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the tests share: the form shown as the program shows it, a folder of their own,
' and a double click.
Friend Module Aiuto

    Function MostraForm() As Global.MidiFIleXml.MidiFileXml
        Dim Form As New Global.MidiFIleXml.MidiFileXml()
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    Function NuovaCartella() As String
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Cartella)
        Return Cartella
    End Function

    Sub DoppioClick(Controllo As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controllo, New Object() {EventArgs.Empty})
    End Sub
End Module
