''' <summary>
''' Tests the Seleziona Estratto button and what the loaded estratto drives: its lines, image,
''' commune, foglio, province and PF. It also checks an unchanged form when the pick is cancelled,
''' an error for a missing file, and the province of competence when the sigla is "0". Further tests
''' cover the clicks that write text files for NOTEPAD.EXE or open OK_GeoVisualizza. Seleziona
''' passes the user's pick through the OK_ESTRATTO variable that the OK_Estratti script reads.
''' </summary>
<Collection("Form1")>
Public Class EstrattoTest

    Public Shared ReadOnly Campione As String = Ambiente.Stubs & "/estratti/H501_0012.EMP"

    ' Seleziona Estratto, with the estratto that the user picks in OK_Estratti ("": Cancel).
    Public Shared Sub Seleziona(F As Form1, Estratto As String)
        ' An empty value makes the script write nothing, which the form sees as a cancelled pick.
        Environment.SetEnvironmentVariable("OK_ESTRATTO", Estratto)
        F.Button1.PerformClick()
    End Sub

    <Fact>
    Sub SelezionaEstratto_MostraEstrattoProvinciaComuneEPF()
        Using F = Ambiente.Apri()
            Seleziona(F, Campione)
            Assert.Equal(Split(IO.File.ReadAllText(Campione), vbCrLf).Take(3), F.ListBox1.Items.Cast(Of String))
            Assert.NotNull(F.PictureBox1.Image)
            Assert.Equal("Comune di : H501", F.Label2.Text)
            Assert.Equal("0012/H501", F.Label15.Text)
            Assert.Equal("RM ROMA", F.ListBox6.SelectedItem)
            Assert.Equal("ROMA", F.Label12.Text)
            Assert.Equal(2, F.ListBox4.Items.Count)
            Assert.Equal({"H501"}, F.ListBox3.Items.Cast(Of String))
            ' All three H501 PF, since CheckBox4's foglio filter is not set here.
            Assert.Equal(3, F.ListBox2.Items.Count)
        End Using
    End Sub

    <Fact>
    Sub SelezionaEstratto_AnnullatoOMancante_ListeInvariate()
        Using F = Ambiente.Apri("E472")
            Seleziona(F, "")
            Assert.Equal({"E472"}, F.ListBox3.Items.Cast(Of String))
            ' A path that does not exist shows an error and leaves ListBox1 empty.
            Dim Testi = Ambiente.Messaggi(Sub() Seleziona(F, Ambiente.Stubs & "/estratti/MANCA.EMP"))
            Assert.Contains("NON esiste!", Testi.Single())
            Assert.Empty(F.ListBox1.Items)
        End Using
    End Sub

    <Fact>
    Sub SelezionaEstratto_SiglaZero_ProvinciaDiCompetenza()
        Dim Estratto As String = IO.Path.GetTempPath() & "/ZERO.EMP"
        ' Field 2 is "0", so the province comes from the "RM" that Ambiente saved as
        ' PregeoSiglaProvDiComp, giving ROMA.
        IO.File.WriteAllText(Estratto, "E|1|0|H501|0012|X" & vbCrLf)
        Using F = Ambiente.Apri()
            Seleziona(F, Estratto)
            Assert.Equal("ROMA", F.Label12.Text)
            Assert.Equal("RM", F.Label3.Text)
        End Using
    End Sub

    <Fact>
    Sub ClickEstratto_ScriveEApreOK_Estratto()
        Using F = Ambiente.Apri()
            Seleziona(F, Campione)
            F.ListBox1.SelectedIndex = 0
            Ambiente.Clicca(F.ListBox1)
            Assert.Equal(IO.File.ReadAllText(Campione), IO.File.ReadAllText(CartellaOK_Geo & "/OK_Estratto.TXT"))
            Assert.Contains("OK_Estratto.TXT", Ambiente.Avviato("NOTEPAD.EXE"))
        End Using
    End Sub

    <Fact>
    Sub EstrattoRicomposto_UgualeAlCaricato()
        Using F = Ambiente.Apri()
            Seleziona(F, Campione)
            Ambiente.Clicca(F.Button3)
            ' Button3's file matching the original shows that splitting into Righe and joining
            ' again loses nothing.
            Assert.Equal(IO.File.ReadAllText(Campione), IO.File.ReadAllText(CartellaOK_Geo & "/OK_Estrattoemp.TXT"))
            Assert.Contains("OK_Estrattoemp.TXT", Ambiente.Avviato("NOTEPAD.EXE"))
        End Using
    End Sub

    <Fact>
    Sub ClickImmagine_ApreOK_GeoVisualizza()
        Using F = Ambiente.Apri()
            Seleziona(F, Campione)
            Ambiente.Clicca(F.PictureBox1)
            Assert.Contains("H501_0012.EMP", Ambiente.Avviato("OK_GeoVisualizza.EXE"))
        End Using
    End Sub

End Class
