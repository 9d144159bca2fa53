''' <summary>
''' Tests the enriched estratto built by ComponiEstratto10 through the toolbar. It is saved as the
''' estratto text followed by PF and misurate, saved without misurate when CheckBox1 is off,
''' exported as DXF, and written to TEMP for the preview. Carica picks the sample estratto through
''' OK_Estratti, adds commune C773 and reloads the PF. Ambiente.Messaggi closes and collects the
''' message boxes that the saves show.
''' </summary>
<Collection("Form1")>
Public Class EstrattoArricchitoTest

    ' The sample estratto, H501 and C773 loaded, with or without the misurate.
    Private Shared Function Carica(Misurate As Boolean) As Form1
        Dim F = Ambiente.Apri()
        F.CheckBox1.Checked = Misurate
        EstrattoTest.Seleziona(F, EstrattoTest.Campione)
        F.ListBox3.Items.Add("C773") : F.CaricaFiduciali()
        Return F
    End Function

    <Fact>
    Sub SalvaETM_EstrattoPoiPFPoiMisurate()
        Using F = Carica(True)
            Dim Testi = Ambiente.Messaggi(Sub() F.ToolStripButton10.PerformClick())
            Dim Atteso = IO.File.ReadAllText(EstrattoTest.Campione)
            For Each Riga In F.ListBox2.Items.Cast(Of String).Concat(F.ListBox5.Items.Cast(Of String))
                Atteso = Atteso & Riga & vbCrLf
            Next
            ' Two misurate among the H501 PF plus two more once C773's PF are listed.
            Assert.Equal(4, F.ListBox5.Items.Count)
            Assert.Equal(Atteso, IO.File.ReadAllText(CartellaOK_Geo & "/OK_EstrattoETM.EMP"))
            Assert.Contains("OK_EstrattoETM.EMP", Testi.Single())
        End Using
    End Sub

    <Fact>
    Sub SalvaETM_SenzaMisurate_LeLasciaFuori()
        Using F = Carica(False)
            Ambiente.Messaggi(Sub() F.ToolStripButton10.PerformClick())
            Dim Testo = IO.File.ReadAllText(CartellaOK_Geo & "/OK_EstrattoETM.EMP")
            Assert.Contains("PF01/0001/C773|0001|GB", Testo)
            ' 812.35 is the distance of an H501 misurata, so its absence shows that ListBox5 was
            ' left out.
            Assert.DoesNotContain("812.35", Testo)
        End Using
    End Sub

    <Fact>
    Sub EsportaDXF_PuntoETestoPerPFLineaPerMisurata()
        Dim DXF As String = CartellaOK_Geo & "/OK_EstrattoETM.DXF"
        Using F = Carica(True)
            Dim Testi = Ambiente.Messaggi(Sub() F.ToolStripButton11.PerformClick())
            Dim Righe = Split(IO.File.ReadAllText(DXF), vbCrLf)
            ' One POINT and one TEXT per PF: H501's three plus C773's one.
            Assert.Equal(4, Righe.Count(Function(Riga) Riga = "POINT"))
            Assert.Equal(4, Righe.Count(Function(Riga) Riga = "TEXT"))
            Assert.Equal(4, Righe.Count(Function(Riga) Riga = "LINE"))
            Dim Linea = Array.IndexOf(Righe, "LINE")
            ' Skip(Linea + 3) passes "LINE", "8" and "MISURATE", leaving the eight code and value
            ' lines that hold the first misurata's two ends.
            Assert.Equal({"10", "2275310.20", "20", "4659870.45", "11", "2311877.15", "21", "4640250.33"}, Righe.Skip(Linea + 3).Take(8))
            Assert.Contains("OK_EstrattoETM.DXF", Testi.Single())
            IO.File.Delete(DXF)
            F.ListBox3.Items.Clear() : F.CaricaFiduciali()
            ' With ListBox3 empty there are no PF, and the DXF button shows no message and writes
            ' no file.
            Assert.Empty(Ambiente.Messaggi(Sub() F.ToolStripButton11.PerformClick()))
            Assert.False(IO.File.Exists(DXF))
            Assert.False(F.Label8.Visible)
        End Using
    End Sub

    <Fact>
    Sub Anteprima_ScriveInTEMPEApreOK_GeoVisualizza()
        Using F = Carica(True)
            F.ToolStripButton12.PerformClick()
            ' Contains rather than Equal, since the PF and misurate follow the estratto text.
            Assert.Contains(IO.File.ReadAllText(EstrattoTest.Campione), IO.File.ReadAllText(CartellaOK_Geo & "/TEMP/OK_EstrattoETM.EMP"))
            Assert.Contains("OK_EstrattoETM.EMP", Ambiente.Avviato("OK_GeoVisualizza.EXE"))
        End Using
    End Sub

End Class
