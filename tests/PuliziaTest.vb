' "Esegui Pulizia": a copy of each selected file, without its rest blocks, in the folder's TMP.
Public Class PuliziaTest

    ''' <summary>
    ''' One measure holding a pitched note block and a rest block; the clean copy keeps five lines,
    ''' because the three lines of the rest block are dropped.
    ''' </summary>
    Private Shared ReadOnly Brano() As String = {
        "<measure>",
        "<note>", "<pitch>C</pitch>", "</note>",
        "<note>", "<rest/>", "</note>",
        "</measure>"}

    ' Opens the folder as a double click does, selects the named files and presses the button,
    ' answering the closing message; gives whether that message came.
    Private Shared Function Pulisci(Cartella As String, ParamArray Nomi() As String) As Boolean
        Dim Risposto As Boolean
        Using Form = MostraCartella(Cartella, Nomi)
            ' The answering timer must start before the click, since the closing message is modal
            ' and blocks PerformClick until it is accepted; its ticks still run inside the
            ' dialog's message loop.
            Rispondi(Form, Sub(Messaggio)
                               Risposto = True
                               Messaggio.AcceptButton.PerformClick()
                           End Sub)
            Form.Button1.PerformClick()
        End Using
        Return Risposto
    End Function

    <Fact>
    Sub LaCopiaDelFileSceltoPerdeLePause()
        Dim Cartella As String = NuovaCartella()
        File.WriteAllLines(Path.Combine(Cartella, "a.xml"), Brano)
        File.WriteAllLines(Path.Combine(Cartella, "b.xml"), Brano)
        Assert.True(Pulisci(Cartella, "a.xml"))
        ' Kept block lines get one more leading space each: <note> gets none, <pitch> one and
        ' </note> two, while lines outside blocks stay as written.
        Assert.Equal({"<measure>", "<note>", " <pitch>C</pitch>", "  </note>", "</measure>"},
                     File.ReadAllLines(Path.Combine(Cartella, "TMP", "a.xml")))
        Assert.False(File.Exists(Path.Combine(Cartella, "TMP", "b.xml")))
    End Sub

    <Fact>
    Sub IBlocchiSonoTenutiOScartatiInteri()
        Dim Cartella As String = NuovaCartella()
        ' <NOTE> opens a block despite its case, and the indented note holding <rest/> goes as a
        ' whole, its duration and type lines too.
        File.WriteAllLines(Path.Combine(Cartella, "a.xml"), {
            "<note>", "<pitch>C</pitch>", "<duration>1</duration>", "</note>",
            "<NOTE>", "<pitch>D</pitch>", "</note>",
            "  <note>", "<duration>1</duration>", "<type>quarter</type>", "<rest/>", "</note>",
            "<fine/>"})
        Pulisci(Cartella, "a.xml")
        Assert.Equal({"<note>", " <pitch>C</pitch>", "  <duration>1</duration>", "   </note>",
                      "<NOTE>", " <pitch>D</pitch>", "  </note>",
                      "<fine/>"},
                     File.ReadAllLines(Path.Combine(Cartella, "TMP", "a.xml")))
    End Sub

    <Fact>
    Sub UnaCopiaPrecedenteVieneSostituita()
        Dim Cartella As String = NuovaCartella()
        File.WriteAllLines(Path.Combine(Cartella, "a.xml"), Brano)
        Directory.CreateDirectory(Path.Combine(Cartella, "TMP"))
        ' Eight old lines against five new ones: a length of five shows the copy was rewritten,
        ' not left with old lines beyond the new end.
        File.WriteAllLines(Path.Combine(Cartella, "TMP", "a.xml"), {"vecchia", "copia", "più", "lunga", "di", "quella", "nuova", "!"})
        Pulisci(Cartella, "a.xml")
        Assert.Equal(5, File.ReadAllLines(Path.Combine(Cartella, "TMP", "a.xml")).Length)
    End Sub

    <Fact>
    Sub LaCopiaVaNellaCartellaDeiFileElencatiAncheDopoAverScrittoUnAltraCartella()
        Dim Cartella As String = NuovaCartella()
        File.WriteAllLines(Path.Combine(Cartella, "a.xml"), Brano)
        Using Form = MostraCartella(Cartella, "a.xml")
            ' Typing another folder does not change where the copy goes; it follows the folder of
            ' the listed files.
            Form.TextBox1.Text = NuovaCartella()
            Rispondi(Form, Sub(Messaggio) Messaggio.AcceptButton.PerformClick())
            Form.Button1.PerformClick()
        End Using
        Assert.Equal(5, File.ReadAllLines(Path.Combine(Cartella, "TMP", "a.xml")).Length)
    End Sub
End Class
