' Stand-in for the VB6 compatibility library's DirListBox (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here: a ListBox of the folders from the root down to Path, then Path's subfolders.
Public Class DirListBox
    Inherits ElencoPercorso

    Private ReadOnly Cartelle As New List(Of String)

    Public Sub New()
        Elenca()
    End Sub

    ' A double click makes the clicked folder the Path before the form sees the event.
    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        If SelectedIndex >= 0 Then Path = Cartelle(SelectedIndex)
        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub Elenca()
        Dim Cartella As DirectoryInfo = New DirectoryInfo(mPath)
        Cartelle.Clear()
        Do While Cartella IsNot Nothing
            Cartelle.Insert(0, Cartella.FullName)
            Cartella = Cartella.Parent
        Loop
        Dim Livello As Integer = Cartelle.Count
        Dim Sotto() As String = Directory.GetDirectories(mPath)
        Array.Sort(Sotto, StringComparer.OrdinalIgnoreCase)
        Cartelle.AddRange(Sotto)
        Items.Clear()
        For I As Integer = 0 To Cartelle.Count - 1
            Dim Nome As String = System.IO.Path.GetFileName(Cartelle(I))
            If Nome = "" Then Nome = Cartelle(I)
            Items.Add(New String(" "c, 2 * Math.Min(I, Livello)) & Nome)
        Next
    End Sub
End Class
