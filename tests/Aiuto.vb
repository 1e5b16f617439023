<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the tests share: the form shown as the program shows it, a folder of their own
' and the form showing it, a double click, and an answer to the dialog that a click opens.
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

    ' The form showing Cartella's files, as a double click on the folder does, with Nomi selected.
    Function MostraCartella(Cartella As String, ParamArray Nomi() As String) As Global.MidiFIleXml.MidiFileXml
        Dim Form = MostraForm()
        Form.DirListBox1.Path = Cartella
        DoppioClick(Form.DirListBox1)
        For Each Nome As String In Nomi
            Form.FileListBox1.SetSelected(Form.FileListBox1.Items.IndexOf(Nome), True)
        Next
        Return Form
    End Function

    Sub DoppioClick(Controllo As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controllo, New Object() {EventArgs.Empty})
    End Sub

    ' Starts a timer that, once a dialog other than the main form is open, hands it to Risposta.
    Sub Rispondi(Principale As Form, Risposta As Action(Of Form))
        Dim Orologio As New Timer With {.Interval = 100}
        AddHandler Orologio.Tick, Sub()
                                      For Each Aperto As Form In Application.OpenForms
                                          If Aperto IsNot Principale Then
                                              Orologio.Stop()
                                              Risposta(Aperto)
                                              Return
                                          End If
                                      Next
                                  End Sub
        Orologio.Start()
    End Sub
End Module
