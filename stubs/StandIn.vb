' Stand-in, not the real programs: one small program copied under the names of the suite's other
' programs (OK_Estratti, OK_GeoVisualizza, OK_TAFMIS, OK_Monografie, OK_Misurate, OK_GeoMappa,
' OK_SalvaIstantanea) and of Windows' Notepad, and the WScript.Shell object that makes shortcuts.
Module StandIn

    Sub Main(Argomenti() As String)
        If Argomenti.Length > 0 AndAlso Argomenti(0) = "ASSOCIA" Then
            ' As OK_Estratti: the chosen estratto's path goes to ESTRATTOASSOCIATO.txt; Cancel writes nothing.
            Dim Scelta As New OpenFileDialog With {.Filter = "Estratto (*.EMP)|*.EMP"}
            If Scelta.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim Cartella As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\OK_Geo\TEMP"
            My.Computer.FileSystem.CreateDirectory(Cartella)
            My.Computer.FileSystem.WriteAllText(Cartella & "\ESTRATTOASSOCIATO.txt", Scelta.FileName & vbCrLf, False)
            Exit Sub
        End If
        Dim Testo As String = Join(Argomenti, " ")
        Dim Percorso As String = Nothing
        If Argomenti.Length > 0 Then Percorso = Ritrova("/", Replace(Argomenti(0), "/", ""))
        If Percorso IsNot Nothing Then Testo = Testo & vbCrLf & My.Computer.FileSystem.ReadAllText(Percorso)
        Dim Finestra As New Form With {.Text = IO.Path.GetFileName(Application.ExecutablePath), .Width = 600, .Height = 400}
        Finestra.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = Testo})
        Application.Run(Finestra)
    End Sub

    ' Mono's Process.Start drops the backslashes of an argument ("/root\OK_Geo\A.TXT" comes as
    ' "/rootOK_GeoA.TXT"): finds the file under Cartella whose path, without separators, is Resto.
    Function Ritrova(Cartella As String, Resto As String) As String
        For Each Voce In IO.Directory.GetFileSystemEntries(Cartella)
            Dim Nome As String = IO.Path.GetFileName(Voce)
            If Resto = Nome AndAlso IO.File.Exists(Voce) Then Return Voce
            If Resto.StartsWith(Nome) AndAlso Resto <> Nome AndAlso IO.Directory.Exists(Voce) Then
                Dim Trovato As String = Ritrova(Voce, Mid(Resto, Len(Nome) + 1))
                If Trovato IsNot Nothing Then Return Trovato
            End If
        Next
        Return Nothing
    End Function

End Module

<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(Percorso As String) As Object
        Return New Collegamento With {.Percorso = Percorso}
    End Function
End Class

Public Class Collegamento
    Public Property Percorso As String
    Public Property TargetPath As String
    Public Sub Save()
        My.Computer.FileSystem.CreateDirectory(IO.Path.GetDirectoryName(Replace(Percorso, "\", "/")))
        My.Computer.FileSystem.WriteAllText(Percorso, TargetPath, False)
    End Sub
End Class
