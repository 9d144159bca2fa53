Imports System.Reflection

' Puts the stand-ins where Form1 looks for them (Application.StartupPath is the test host's folder)
' and points the two Pregeo settings at the sample archive in stubs/ while the tests run.
Public Class Ambiente
    Implements IDisposable

    Public Shared ReadOnly Stubs As String = IO.Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory & "/../../../../stubs")
    Private ReadOnly Vecchie As New Dictionary(Of String, String)

    Public Sub New()
        Dim Base As String = AppDomain.CurrentDomain.BaseDirectory & "/"
        For Each Nome In {"OK_ESTRATTI.exe", "OK_GeoVisualizza.EXE", "OK_TAFMIS.exe", "OK_Monografie.exe", "OK_Misurate.exe", "OK_GeoMappa.exe", "OK_SalvaIstantanea"}
            IO.File.Copy(Base & "StandIn.exe", Application.StartupPath & "/" & Nome, True)
        Next
        IO.File.Copy(Base & "StandIn.exe", "/NOTEPAD.EXE", True)
        IO.File.Copy(Base & "Prosigle.txt", Application.StartupPath & "/Prosigle.txt", True)
        ' OK_Estratti answers for the user: the estratto in OK_ESTRATTO (none: Cancel).
        Eseguibile(Application.StartupPath & "/OK_Estratti.exe", "[ -n ""$OK_ESTRATTO"" ] && printf '%s\r\n' ""$OK_ESTRATTO"" > ""$HOME/OK_Geo/TEMP/ESTRATTOASSOCIATO.txt""")
        For Each Chiave In {"DrivePregeoProg", "PregeoSiglaProvDiComp"}
            Vecchie(Chiave) = GetSetting("OK_GeoMappa", "Pregeo", Chiave, "")
        Next
        SaveSetting("OK_GeoMappa", "Pregeo", "DrivePregeoProg", Stubs)
        SaveSetting("OK_GeoMappa", "Pregeo", "PregeoSiglaProvDiComp", "RM")
    End Sub

    Private Shared Sub Eseguibile(Percorso As String, Comando As String)
        IO.File.WriteAllText(Percorso, "#!/bin/sh" & vbLf & Comando & vbLf)
        Process.Start("chmod", "+x """ & Percorso & """").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Chiave In Vecchie.Keys
            If Vecchie(Chiave) = "" Then DeleteSetting("OK_GeoMappa", "Pregeo", Chiave) Else SaveSetting("OK_GeoMappa", "Pregeo", Chiave, Vecchie(Chiave))
        Next
    End Sub

    ' Form1 as the program starts it, with these communes in ListBox3 and their PF loaded.
    Public Shared Function Apri(ParamArray Comuni() As String) As Form1
        Dim F As New Form1
        F.Show()
        F.ListBox3.Items.Clear()
        F.ListBox3.Items.AddRange(Comuni)
        F.CaricaFiduciali()
        Return F
    End Function

    Public Shared Sub Clicca(Controllo As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controllo, {EventArgs.Empty})
    End Sub

    ' Runs Azione, closing each message box it shows; gives back their texts.
    Public Shared Function Messaggi(Azione As Action) As List(Of String)
        Dim Testi As New List(Of String)
        Dim Orologio As New Timer With {.Interval = 100}
        AddHandler Orologio.Tick, Sub()
                                      For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If Finestra.GetType.Name <> "MessageBoxForm" Then Continue For
                                          Testi.Add(Finestra.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Finestra))
                                          Finestra.Close()
                                      Next
                                  End Sub
        Orologio.Start()
        Azione()
        Orologio.Dispose()
        Return Testi
    End Function

    ' The command line of the program started with Nome in it (then ended), or "" after 15 seconds.
    Public Shared Function Avviato(Nome As String) As String
        For Tentativo = 1 To 150
            For Each Cartella In IO.Directory.GetDirectories("/proc")
                Dim Riga As String = ""
                Try
                    Riga = Replace(IO.File.ReadAllText(Cartella & "/cmdline"), Chr(0), " ")
                Catch
                End Try
                If InStr(Riga, Nome) > 0 AndAlso Not Riga.Contains("testhost") Then
                    Process.GetProcessById(CInt(IO.Path.GetFileName(Cartella))).Kill()
                    Return Riga
                End If
            Next
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

End Class

<CollectionDefinition("Form1")>
Public Class CollezioneForm1
    Implements ICollectionFixture(Of Ambiente)
End Class
