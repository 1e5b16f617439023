' Lets the user browse drives and folders, pick listed files, and copy each selected file into a
' TMP subfolder with every note block that contains a rest removed. It can also open selected
' files in Notepad, or in a MuseScore executable whose path is kept in FileMuseScore.txt beside
' the application. The cleanup reads each file line by line and holds each note block in the
' form-level array sized at load. At the block's closing tag it decides whether to write the block
' or drop it. Stringa carries the configured executable path between the configuration handler and
' the launch handler.
Imports System.IO
Public Class MidiFileXml

    Public Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
    Dim Stringa As String
    Dim Apri As Boolean
    Dim MyDir As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Holds the lines of the current note block; Load sizes it to 150 slots (indexes 0 to 149), so
    ''' Load must run before the cleanup handler uses it.
    ''' </summary>
    Dim MyLeggiArray() As String

    ''' <summary>
    ''' Returns the Windows user name, or a fixed error text instead of throwing if the lookup
    ''' fails.
    ''' </summary>
    Function NomeUtente() As String
        Try

            Return Environment.UserName()
        Catch ex As Exception
            Return "Errore NomeUtente"
        End Try

    End Function

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        DirListBox1.Refresh()
    End Sub

    Private Sub DirListBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DirListBox1.DoubleClick
        ' The file list follows the folder tree only on double-click, not on single selection; the
        ' status text shows the folder now listed.
        FileListBox1.Path = DirListBox1.Path
        FileListBox1.Refresh()
        TextBox3.Text = "Sei in " & FileListBox1.Path


    End Sub

    Private Sub DriveListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged
        ' Moves the folder tree to the chosen drive; the file list is not updated until the tree
        ' is double-clicked.
        DirListBox1.Path = DriveListBox1.Drive
    End Sub
    '----------------------------Cancellazione Lineare del MidiFile dai caratteri di pausa scritti senza attributo
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim myStringa As String
        Dim Conta As Long
        Dim Conta1 As Long
        Conta = 0
        Dim TrovatoNote As Boolean
        TrovatoNote = False
        ProgressBar2.Value = 0
        ' The outer bar counts listed files, one step per item whether selected or not, so its
        ' last value stays within the maximum.
        ProgressBar2.Maximum = FileListBox1.Items.Count + 1
        For Conta = 0 To FileListBox1.Items.Count - 1
            ProgressBar2.Value = Conta + 1
            If FileListBox1.GetSelected(Conta) Then
                ' Cleaned copies go to TMP under the listed files' folder with the same name, replacing
                ' any earlier copy.
                If Dir(FileListBox1.Path & "\" & "TMP", FileAttribute.Directory) = "" Then
                    MkDir(FileListBox1.Path & "\" & "TMP")
                End If
                Me.Text = "apertura " & FileListBox1.Path & "\" & FileListBox1.Items(Conta)
                FileOpen(2, FileListBox1.Path & "\" & FileListBox1.Items(Conta), OpenMode.Input)
                Try
                FileOpen(1, FileListBox1.Path & "\TMP\" & FileListBox1.Items(Conta), OpenMode.Output)
                ProgressBar1.Value = 0
                ' The inner bar advances by characters read against the file's byte length; line
                ' breaks are not counted, so it stops short of full.
                ProgressBar1.Maximum = FileLen(FileListBox1.Path & "\" & FileListBox1.Items(Conta))
                Dim Conta2 As Long
                Conta2 = 0
                Dim TrovatoPausa As Boolean
                TrovatoPausa = False

                Do Until EOF(2)
                    myStringa = LineInput(2)
                    ProgressBar1.Value = ProgressBar1.Value + Len(myStringa)

                    ' Lines outside a note block are copied unchanged. A block starts only at a
                    ' line that is exactly <note>, ignoring case and surrounding spaces, so a note
                    ' tag carrying attributes is copied through as ordinary text.
                    If Trim(LCase(myStringa)) <> "<note>" And TrovatoNote = False Then
                        PrintLine(1, myStringa)
                    Else
                        TrovatoNote = True
                        MyLeggiArray(Conta2) = myStringa
                        Conta2 = Conta2 + 1
                        ' A rest tag anywhere in the block, in any case, marks the whole block for
                        ' dropping.
                        If InStr(LCase(myStringa), "<rest/>") <> 0 Then
                            TrovatoPausa = True
                        End If

                        ' At the closing tag of a block with no rest, every buffered line is
                        ' written with as many leading spaces added as its index. For <note>,
                        ' <pitch>, </note>, the second line gains one space and the third two.
                        ' Blank slots, including the cleared remainder, are skipped.
                        If Trim(LCase(myStringa)) = "</note>" And TrovatoPausa = False Then
                            ' salto scrittura stringhe
                            Conta1 = 0
                            Do Until Conta1 > 149
                                If Len(Trim(MyLeggiArray(Conta1))) > 0 Then PrintLine(1, Space(Conta1) & MyLeggiArray(Conta1))
                                Conta1 = Conta1 + 1
                            Loop
                            ' libero array
                            Conta1 = 0
                            Do Until Conta1 > 149
                                MyLeggiArray(Conta1) = ""
                                Conta1 = Conta1 + 1
                            Loop
                            Conta2 = 0
                            TrovatoNote = False
                            TrovatoPausa = False
                        ElseIf Trim(LCase(myStringa)) = "</note>" And (TrovatoPausa = True) Then
                            ' libero array
                            Conta2 = 0
                            TrovatoPausa = False
                            TrovatoNote = False
                            Conta1 = 0
                            Do Until Conta1 > 149
                                MyLeggiArray(Conta1) = ""
                                Conta1 = Conta1 + 1
                            Loop
                        End If
                    End If


                Loop
                Finally
                ' Both files are closed even if reading or writing fails, so file numbers 1 and 2
                ' can be reused for the next selected file.
                FileClose(2)
                FileClose(1)
                End Try
            End If
        Next
        ProgressBar2.Value = ProgressBar2.Maximum

        ProgressBar1.Value = 0
        MsgBox("Elaborazione effettuata", vbInformation)
        ProgressBar2.Value = 0

    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Dim Conta As Long
        For Conta = 0 To FileListBox1.Items.Count - 1
            ' Selects every listed file so the next cleanup or launch processes them all.
            FileListBox1.SetSelected(Conta, True)
        Next
    End Sub


    Private Sub MidiFileXml_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ReDim Preserve MyLeggiArray(149)

    End Sub

    Private Sub FileListBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles FileListBox1.DoubleClick
        Dim I As Long
        For I = 0 To FileListBox1.Items.Count - 1
            If FileListBox1.GetSelected(I) Then
                ' Opens each selected file in Notepad; the path is wrapped in quotes so folders or
                ' names with spaces stay one argument.
                Shell("Notepad.exe " & Chr(34) & FileListBox1.Path & "\" & FileListBox1.Items(I) & Chr(34), vbMaximizedFocus)
            End If


        Next
    End Sub

    Private Sub ConfiguraDirectoryMuseScoreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfiguraDirectoryMuseScoreToolStripMenuItem.Click
        Dim appoggioConfigurazione As String = ""
        ' The current setting, if saved, is offered as the default answer.
        If Dir(My.Application.Info.DirectoryPath & "\FileMuseScore.txt", FileAttribute.Normal) <> "" Then
            FileOpen(2, My.Application.Info.DirectoryPath & "\FileMuseScore.txt", OpenMode.Input)
            appoggioConfigurazione = LineInput(2)
            FileClose(2)
        End If
        Stringa = InputBox("Inserisci Percorso + File eseguibile di MuseScore " & vbCrLf & "Esempio : D:\Program Files (x86)\MuseScore 2\bin\MuseScore.exe", "Ricerca Directory MuseScore", appoggioConfigurazione)

        ' A blank answer, which is also what Cancel returns, leaves the saved path unchanged;
        ' otherwise the file is overwritten with the new path.
        If Len(Trim(Stringa)) > 0 Then
            FileOpen(2, My.Application.Info.DirectoryPath & "\FileMuseScore.txt", OpenMode.Output)
            PrintLine(2, Stringa)
            FileClose(2)

        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim I As Long
        If Dir(My.Application.Info.DirectoryPath & "\FileMuseScore.txt", FileAttribute.Normal) <> "" Then
            FileOpen(2, My.Application.Info.DirectoryPath & "\FileMuseScore.txt", OpenMode.Input)
            ' Only the first line of the configuration file is used as the executable path.
            Stringa = LineInput(2)
            FileClose(2)
            I = 0


            For I = 0 To FileListBox1.Items.Count - 1
                If FileListBox1.GetSelected(I) Then
                    ' Starts one process per selected file, passing the quoted file path after the
                    ' configured executable.
                    Shell(Stringa & " " & Chr(34) & FileListBox1.Path & "\" & FileListBox1.Items(I) & Chr(34), vbMaximizedFocus)
                End If
            Next
        Else
            ' With no saved path, the user is asked for one instead, and nothing is launched on
            ' this click.
            Call ConfiguraDirectoryMuseScoreToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Only a path that exists moves the tree, so partial text while typing is ignored.
        If Directory.Exists(TextBox1.Text) Then
            DirListBox1.Path = TextBox1.Text
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub
End Class
