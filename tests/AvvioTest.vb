<Collection("Form1")>
Public Class AvvioTest

    <Fact>
    Sub Avvio_ElencaProvinceConArchivioEComuniDiCompetenza()
        Using F = Ambiente.Apri()
            Assert.Equal({"LT LATINA", "RM ROMA"}, F.ListBox6.Items.Cast(Of String))
            Assert.Equal({"CIVITAVECCHIA|C773| |RM", "ROMA|H501| |RM"}, F.ListBox4.Items.Cast(Of String))
            Assert.Equal("RM", F.Label3.Text)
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

    <Fact>
    Sub Modulo_ParteEChiudeLaFinestra()
        Dim F = Ambiente.Apri()
        F.ToolStripButton9.PerformClick()
        Assert.Contains("OK_ESTRATTI.exe", Ambiente.Avviato("OK_ESTRATTI.exe"))
        Assert.True(F.IsDisposed)
    End Sub
End Class
