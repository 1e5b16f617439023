' The selected files opened in Notepad and in MuseScore, and the MuseScore program set from the menu.
' The stand-ins in stubs/ (on PATH) write their reports to the file that STUB_REPORT names.
Public Class ProgrammiTest
    Implements IDisposable

    Private ReadOnly Cartella As String = NuovaCartella()
    Private ReadOnly Rapporto As String = Path.Combine(Cartella, "rapporto.txt")
    Private ReadOnly Configurazione As String = Path.Combine(Global.MidiFIleXml.My.MyProject.Application.Info.DirectoryPath, "FileMuseScore.txt")

    Public Sub New()
        File.Delete(Configurazione)
        Environment.SetEnvironmentVariable("STUB_REPORT", Rapporto)
        File.WriteAllText(Path.Combine(Cartella, "a.xml"), "<a/>")
        File.WriteAllText(Path.Combine(Cartella, "b.xml"), "<b/>")
        File.WriteAllText(Path.Combine(Cartella, "c.xml"), "<c/>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("STUB_REPORT", Nothing)
        File.Delete(Configurazione)
    End Sub

    ' The form showing the folder's files, a.xml and c.xml selected, then another folder typed in.
    Private Function MostraFile() As Global.MidiFIleXml.MidiFileXml
        MostraFile = MostraCartella(Cartella, "a.xml", "c.xml")
        MostraFile.TextBox1.Text = NuovaCartella()
    End Function

    ' Clicks, answers the InputBox that the click opens with Risposta, and gives what the box offered.
    Private Shared Function Chiedi(Form As Form, Clic As Action, Risposta As String) As String
        Dim Offerto As String = Nothing
        Rispondi(Form, Sub(Domanda)
                           Dim Casella As TextBox = Domanda.Controls.OfType(Of TextBox)().First()
                           Offerto = Casella.Text
                           Casella.Text = Risposta
                           Domanda.AcceptButton.PerformClick()
                       End Sub)
        Clic()
        Return Offerto
    End Function

    ' Waits until the stand-ins that Shell started have written each of Attesi, then checks
    ' that they have, and that b.xml, not selected, was not opened.
    Private Sub VerificaAperti(ParamArray Attesi() As String)
        Dim Testo As String = ""
        For Prova As Integer = 1 To 100
            If File.Exists(Rapporto) Then Testo = File.ReadAllText(Rapporto)
            If Attesi.All(Function(Atteso) Testo.Contains(Atteso)) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        For Each Atteso As String In Attesi
            Assert.Contains(Atteso, Testo)
        Next
        Assert.DoesNotContain("b.xml", Testo)
    End Sub

    <Fact>
    Sub DoppioClickApreIFileSceltiInNotepad()
        Using Form = MostraFile()
            DoppioClick(Form.FileListBox1)
            VerificaAperti("Notepad: " & Path.Combine(Cartella, "a.xml"), "<a/>", "Notepad: " & Path.Combine(Cartella, "c.xml"), "<c/>")
        End Using
    End Sub

    <Fact>
    Sub IlMenuSalvaIlProgrammaELoOffreDiNuovo()
        Using Form = MostraForm()
            Assert.Equal("", Chiedi(Form, AddressOf Form.ConfiguraDirectoryMuseScoreToolStripMenuItem.PerformClick, "MuseScore.exe"))
            Assert.Equal("MuseScore.exe", Chiedi(Form, AddressOf Form.ConfiguraDirectoryMuseScoreToolStripMenuItem.PerformClick, "   "))
            Assert.Equal("MuseScore.exe", File.ReadAllLines(Configurazione)(0))
        End Using
    End Sub

    <Fact>
    Sub IlBottoneApreIFileSceltiConIlProgrammaSalvato()
        File.WriteAllText(Configurazione, "MuseScore.exe")
        Using Form = MostraFile()
            Form.Button2.PerformClick()
            VerificaAperti("MuseScore: " & Path.Combine(Cartella, "a.xml"), "MuseScore: " & Path.Combine(Cartella, "c.xml"))
        End Using
    End Sub

    <Fact>
    Sub SenzaProgrammaSalvatoIlBottoneLoChiedeENonApreNulla()
        Using Form = MostraFile()
            Assert.Equal("", Chiedi(Form, AddressOf Form.Button2.PerformClick, "MuseScore.exe"))
            Assert.Equal("MuseScore.exe", File.ReadAllLines(Configurazione)(0))
            Threading.Thread.Sleep(1000)
            Assert.False(File.Exists(Rapporto))
        End Using
    End Sub
End Class
