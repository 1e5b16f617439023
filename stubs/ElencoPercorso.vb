' Part of the stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here: what its folder and file lists share, a Path listed from disk.
Public MustInherit Class ElencoPercorso
    Inherits ListBox

    Protected mPath As String = Directory.GetCurrentDirectory()

    ' Setting it lists again; the path keeps no separator at its end, but for a root.
    Public Property Path As String
        Get
            Return mPath
        End Get
        Set(value As String)
            mPath = System.IO.Path.GetFullPath(value)
            If mPath <> System.IO.Path.GetPathRoot(mPath) Then mPath = mPath.TrimEnd(System.IO.Path.DirectorySeparatorChar)
            Elenca()
        End Set
    End Property

    ' Reads the folder again from disk.
    Public Overrides Sub Refresh()
        Elenca()
        MyBase.Refresh()
    End Sub

    Protected MustOverride Sub Elenca()
End Class
