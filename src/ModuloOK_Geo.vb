''' <summary>
''' Keeps the state shared by the forms in module fields, with LibrettoSplit holding the loaded
''' estratto both as one text and as its lines. CreaCartellaOK_Geo sets the work folder, and
''' CaricaRisorsePregeo loads the Pregeo settings and the province list. CaricaRisorsePregeo must
''' run before EsplodiEstratto, which needs both of them to split Estratto into Righe and fill
''' Provincia. ComponiEstratto joins Righe back into Estratto with the same CRLF. The other subs
''' start other programs or show the version.
''' </summary>
Module ModuloOK_Geo

    Public CartellaOK_Geo As String
    Public DrivePregeoProg As String
    Public Prosigle As String
    Public NomeGuida As String
    Public ModuloDaAttivare As String
    Public NumeroElenco As Integer
    Public Codice5 As Integer
    Public SalvaEstrattoArricchito As Integer
    Public LibrettoSplit As New Libretto

    Public Sub CreaCartellaOK_Geo()
        CartellaOK_Geo = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\OK_Geo"
        ' CreateDirectory makes OK_Geo too and does not fail if the folders already exist.
        My.Computer.FileSystem.CreateDirectory(CartellaOK_Geo & "\TEMP")
    End Sub

    Public Sub CaricaRisorsePregeo()
        ' Both settings are written by OK_GeoMappa.
        DrivePregeoProg = GetSetting("OK_GeoMappa", "Pregeo", "DrivePregeoProg", "C:")
        LibrettoSplit.PregeoSiglaProvDiComp = GetSetting("OK_GeoMappa", "Pregeo", "PregeoSiglaProvDiComp", "")
        Prosigle = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Prosigle.txt")
    End Sub

    Public Sub DaSiglaAProvincia(Sigla As String)
        ' Prosigle holds one "RM ROMA" line per province.
        Dim Riga As String
        LibrettoSplit.Provincia = ""
        For Each Riga In Split(Prosigle, vbCrLf)
            ' Sigla "RM" matches the line "RM ROMA" and Provincia becomes "ROMA"; with no match it
            ' stays empty.
            If Mid(Riga, 1, 3) = Sigla & " " Then LibrettoSplit.Provincia = Mid(Riga, 4) : Exit For
        Next
    End Sub

    Public Sub EsplodiEstratto()
        With LibrettoSplit
            .Righe = Split(.Estratto, vbCrLf)
            ' Field 2 of the first line starts with the sigla; "0" stands for the province of competence.
            Dim Sigla As String = Mid(Split(.Righe(0), "|")(2), 1, 2)
            ' Mid gives "0" only when field 2 is exactly "0"; then the first two letters of
            ' PregeoSiglaProvDiComp are used.
            If Sigla = "0" Then Sigla = Mid(.PregeoSiglaProvDiComp, 1, 2)
            DaSiglaAProvincia(Sigla)
        End With
    End Sub

    Public Sub ComponiEstratto()
        LibrettoSplit.Estratto = Join(LibrettoSplit.Righe, vbCrLf)
    End Sub

    Public Sub AttivaModulo()
        ' "\OK_TAFMIS" comes with its own backslash, the other names without.
        Process.Start(Application.StartupPath & "\" & Replace(ModuloDaAttivare, "\", "") & ".exe")
    End Sub

    Public Sub TornaAGeomappa()
        Process.Start(Application.StartupPath & "\OK_GeoMappa.exe")
    End Sub

    Public Sub MostraVersione()
        MsgBox(My.Application.Info.Title & " versione " & My.Application.Info.Version.ToString)
    End Sub

    Public Sub ScaricaGuida()
        Process.Start("http://www.geosoftware.example/OK_GeoMappa/" & NomeGuida)
    End Sub

End Module

Public Class Libretto
    Public PregeoSiglaProvDiComp As String
    Public Estratto As String
    Public Provincia As String
    Public Righe() As String
End Class
