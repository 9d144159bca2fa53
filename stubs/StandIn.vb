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
        If Argomenti.Length > 0 AndAlso IO.File.Exists(Argomenti(0)) Then Testo = Testo & vbCrLf & My.Computer.FileSystem.ReadAllText(Argomenti(0))
        Dim Finestra As New Form With {.Text = IO.Path.GetFileName(Application.ExecutablePath), .Width = 600, .Height = 400}
        Finestra.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = Testo})
        Application.Run(Finestra)
    End Sub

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
