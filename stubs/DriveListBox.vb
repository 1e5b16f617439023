' Stand-in for the VB6 compatibility library's DriveListBox (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here: a ComboBox that lists this machine's drives.
Public Class DriveListBox
    Inherits ComboBox

    Public Sub New()
        DropDownStyle = ComboBoxStyle.DropDownList
        For Each Unita As DriveInfo In DriveInfo.GetDrives()
            Items.Add(Unita.Name)
        Next
    End Sub

    ' The chosen drive's root.
    Public ReadOnly Property Drive As String
        Get
            Return CStr(SelectedItem)
        End Get
    End Property
End Class
