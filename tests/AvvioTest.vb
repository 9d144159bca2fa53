''' <summary>
''' Checks Form1 at start-up and its toolbar, using the Ambiente fixture shared by the Form1
''' collection. It covers the province and commune lists filled from the settings Ambiente writes,
''' the start arguments in ListBox3, and CheckBox1 kept across a close and reopen. It also covers
''' buttons that start other programs, whose command lines Ambiente.Avviato reads before ending
''' them.
''' </summary>
<Collection("Form1")>
Public Class AvvioTest

    <Fact>
    Sub Avvio_ElencaProvinceConArchivioEComuniDiCompetenza()
        Using F = Ambiente.Apri()
            Assert.Equal({"LT LATINA", "RM ROMA"}, F.ListBox6.Items.Cast(Of String))
            ' The communes shown are those of RM, the PregeoSiglaProvDiComp that Ambiente saves,
            ' and Label3 shows the same sigla.
            Assert.Equal({"CIVITAVECCHIA|C773| |RM", "ROMA|H501| |RM"}, F.ListBox4.Items.Cast(Of String))
            Assert.Equal("RM", F.Label3.Text)
        End Using
    End Sub

    <Fact>
    Sub AvvioConArgomenti_OgniParolaUnaVoce()
        Using F As New Form1
            F.Show()
            Assert.Equal(Split(Command(), " "), F.ListBox3.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Sub Chiusura_SalvaIncludiMisurate()
        Dim F = Ambiente.Apri()
        ' Flipping whatever value was stored makes the test hold from either starting state.
        Dim Scelta = Not F.CheckBox1.Checked
        F.CheckBox1.Checked = Scelta
        F.Close()
        Using G = Ambiente.Apri()
            Assert.Equal(Scelta, G.CheckBox1.Checked)
        End Using
    End Sub

    <Fact>
    Sub Provincia_CaricaISuoiComuniESvuotaLeListe()
        Using F = Ambiente.Apri("H501")
            F.ListBox6.SelectedItem = "LT LATINA"
            Assert.Equal({"LATINA|E472| |LT"}, F.ListBox4.Items.Cast(Of String))
            Assert.Equal("LT", F.Label3.Text)
            Assert.Equal("LATINA", F.Label12.Text)
            Assert.Empty(F.ListBox2.Items) : Assert.Empty(F.ListBox3.Items)
        End Using
    End Sub

    <Theory>
    <InlineData("ToolStripButton2", "OK_TAFMIS.exe")>
    <InlineData("ToolStripButton9", "OK_ESTRATTI.exe")>
    <InlineData("ToolStripButton3", "OK_GeoMappa.exe")>
    Sub ModuloOGeoMappa_ParteEChiudeLaFinestra(Pulsante As String, Programma As String)
        Dim F = Ambiente.Apri()
        F.ToolStrip2.Items(Pulsante).PerformClick()
        Assert.NotEqual("", Ambiente.Avviato(Programma))
        ' Starting a module also closes Form1, so no Using is needed here.
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Sub Toolbar_VersioneDeskEFoto()
        Using F = Ambiente.Apri()
            Assert.Equal({"OKGeoETM versione 1.0.0.0"}, Ambiente.Messaggi(Sub() F.ToolStripButton14.PerformClick()))
            F.ToolStripButton13.PerformClick()
            ' The shortcut object writes its TargetPath as the .lnk file's text, so reading the
            ' file gives the target.
            Assert.Equal(Application.ExecutablePath, IO.File.ReadAllText(My.Computer.FileSystem.SpecialDirectories.Desktop & "/Gestione ETM+TAF+Mis.lnk"))
            F.ToolStripButton8.PerformClick()
            Assert.True(Clipboard.ContainsImage())
            Assert.NotEqual("", Ambiente.Avviato("OK_SalvaIstantanea"))
        End Using
    End Sub
End Class
