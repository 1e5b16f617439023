' Stand-in for the VB6 compatibility library's FileListBox (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here: a ListBox of the names of Path's files that match Pattern.
Public Class FileListBox
    Inherits ElencoPercorso

    Private mPattern As String = "*.*"
    Private mHidden As Boolean

    Public Sub New()
        Sorted = True
        Elenca()
    End Sub

    ' Matched as Windows does, ignoring case.
    Public Property Pattern As String
        Get
            Return mPattern
        End Get
        Set(value As String)
            mPattern = value
            Elenca()
        End Set
    End Property

    ' Hidden files are listed only when true.
    Public Property Hidden As Boolean
        Get
            Return mHidden
        End Get
        Set(value As Boolean)
            mHidden = value
            Elenca()
        End Set
    End Property

    Protected Overrides Sub Elenca()
        Items.Clear()
        For Each File As FileInfo In New DirectoryInfo(mPath).GetFiles()
            If LCase(File.Name) Like LCase(mPattern) AndAlso (mHidden OrElse (File.Attributes And FileAttributes.Hidden) = 0) Then
                Items.Add(File.Name)
            End If
        Next
    End Sub
End Class
