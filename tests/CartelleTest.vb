' The main window and its folder and file lists.
Public Class CartelleTest

    <Fact>
    Sub LaFinestraSiApreConAiutoEIcona()
        ' MostraForm shows the form and pumps messages once, so its loading has run before the
        ' checks, and the help box must already mention the cleaning button.
        Using Form = MostraForm()
            Assert.True(Form.Visible)
            Assert.Contains("Esegui Pulizia", Form.TextBox2.Text)
            Assert.NotNull(Form.Icon)
        End Using
    End Sub

    <Fact>
    Sub ScrivereUnaCartellaEsistenteVaLiMaUnPezzoNo()
        Dim Cartella As String = NuovaCartella()
        Using Form = MostraForm()
            Form.TextBox1.Text = Cartella
            Assert.Equal(Cartella, Form.DirListBox1.Path)
            ' Cutting two characters from the random name gives a path this test never created,
            ' and the test expects such text to leave Path at the last existing folder it was
            ' given.
            Form.TextBox1.Text = Cartella.Substring(0, Cartella.Length - 2)
            Assert.Equal(Cartella, Form.DirListBox1.Path)
        End Using
    End Sub

    <Fact>
    Sub ScegliereUnDiscoVaAllaSuaRadice()
        Using Form = MostraForm()
            Form.DirListBox1.Path = NuovaCartella()
            ' Drive items are DriveInfo names, which are roots, and Path keeps the trailing
            ' separator of a root, so picking item 0 must make Path equal that same text.
            Form.DriveListBox1.SelectedIndex = 0
            Assert.Equal(CStr(Form.DriveListBox1.Items(0)), Form.DirListBox1.Path)
        End Using
    End Sub

    <Fact>
    Sub DoppioClickSuUnaCartellaElencaISuoiFileXml()
        Dim Cartella As String = NuovaCartella()
        Dim Sotto As String = Directory.CreateDirectory(Path.Combine(Cartella, "brani")).FullName
        File.WriteAllText(Path.Combine(Sotto, "a.xml"), "")
        File.WriteAllText(Path.Combine(Sotto, "B.XML"), "")
        File.WriteAllText(Path.Combine(Sotto, "c.txt"), "")
        Using Form = MostraForm()
            Form.DirListBox1.Path = Cartella
            ' The folder list holds the ancestors first and the subfolders last, so the last item
            ' is brani; the double click makes it Path, and the form must then list its .xml files
            ' in either case while leaving out c.txt.
            Form.DirListBox1.SelectedIndex = Form.DirListBox1.Items.Count - 1
            DoppioClick(Form.DirListBox1)
            Assert.Equal(New Object() {"a.xml", "B.XML"}, Form.FileListBox1.Items.Cast(Of Object)().ToArray())
            Assert.Equal("Sei in " & Sotto, Form.TextBox3.Text)
        End Using
    End Sub

    <Fact>
    Sub RefreshMostraUnaCartellaNuova()
        Dim Cartella As String = NuovaCartella()
        Using Form = MostraForm()
            Form.DirListBox1.Path = Cartella
            Directory.CreateDirectory(Path.Combine(Cartella, "TMP"))
            ' Items are indented with spaces by depth, hence the Trim; a folder made after listing
            ' appears only once Button11 reads the disk again.
            Assert.DoesNotContain("TMP", Form.DirListBox1.Items.Cast(Of String)().Select(Function(Voce) Voce.Trim()))
            Form.Button11.PerformClick()
            Assert.Contains("TMP", Form.DirListBox1.Items.Cast(Of String)().Select(Function(Voce) Voce.Trim()))
        End Using
    End Sub

    <Fact>
    Sub SelezionaTuttiSelezionaOgniFile()
        Dim Cartella As String = NuovaCartella()
        File.WriteAllText(Path.Combine(Cartella, "a.xml"), "")
        File.WriteAllText(Path.Combine(Cartella, "b.xml"), "")
        Using Form = MostraForm()
            Form.FileListBox1.Path = Cartella
            Form.Button8.PerformClick()
            Assert.Equal(2, Form.FileListBox1.SelectedItems.Count)
        End Using
    End Sub

    <Fact>
    Sub NomeUtenteDaIlNomeDellUtente()
        Using Form = MostraForm()
            Assert.Equal(Environment.UserName, Form.NomeUtente())
        End Using
    End Sub
End Class
