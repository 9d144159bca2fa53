''' <summary>
''' Tests how the communes in ListBox3 drive CaricaFiduciali. Clicking a commune in ListBox4 adds it
''' once, and clicking an entry in ListBox3 removes it. The system and foglio checkboxes filter the
''' PF, and CheckBox1 brings in only misurate between listed PF. Clicks on the PF and misurate lists
''' write OK_Info files opened with NOTEPAD.EXE. Counts follow the sample archive in stubs/: three
''' H501 PF and one C773 PF.
''' </summary>
<Collection("Form1")>
Public Class FiducialiTest

    Private Shared Function Nomi(F As Form1) As IEnumerable(Of String)
        ' Field 0 of each PF line is its name.
        Return F.ListBox2.Items.Cast(Of String).Select(Function(Riga) Split(Riga, "|")(0))
    End Function

    <Fact>
    Sub ClickComune_LoAggiungeUnaVoltaECaricaIPF()
        Using F = Ambiente.Apri()
            F.ListBox4.SelectedItem = "ROMA|H501| |RM"
            Ambiente.Clicca(F.ListBox4)
            F.ListBox4.SelectedItem = "CIVITAVECCHIA|C773| |RM"
            Ambiente.Clicca(F.ListBox4)
            ' A second click on the same commune does not add it again.
            Ambiente.Clicca(F.ListBox4)
            Assert.Equal({"H501", "C773"}, F.ListBox3.Items.Cast(Of String))
            Assert.Equal(4, F.ListBox2.Items.Count)
        End Using
    End Sub

    <Fact>
    Sub ClickVoce_LaTogleERicaricaIPF()
        Using F = Ambiente.Apri("H501", "C773")
            F.ListBox3.SelectedItem = "C773"
            Ambiente.Clicca(F.ListBox3)
            Assert.Equal({"H501"}, F.ListBox3.Items.Cast(Of String))
            Assert.Equal(3, F.ListBox2.Items.Count)
        End Using
    End Sub

    <Fact>
    Sub Filtri_PerSistemaEFoglioPerValore()
        Using F = Ambiente.Apri("H501")
            F.CheckBox4.Checked = True
            ' No estratto is loaded yet, so there is no foglio and all three PF stay.
            Assert.Equal(3, F.ListBox2.Items.Count)
            F.CheckBox2.Checked = True
            ' CheckBox2 drops the GB PF, leaving these two.
            Assert.Equal({"PF01/0012/H501", "PF03/0013/H501"}, Nomi(F))
            F.CheckBox2.Checked = False : F.CheckBox3.Checked = True
            Assert.Equal({"PF02/0012/H501"}, Nomi(F))
            F.CheckBox3.Checked = False
            EstrattoTest.Seleziona(F, EstrattoTest.Campione)
            ' The sample estratto's foglio is 0012, so PF03/0013 is dropped.
            Assert.Equal({"PF01/0012/H501", "PF02/0012/H501"}, Nomi(F))
        End Using
    End Sub

    <Fact>
    Sub Filtri_SenzaComuni_ChiedonoUnComune()
        Using F = Ambiente.Apri()
            Dim Testi = Ambiente.Messaggi(Sub()
                                              F.CheckBox2.Checked = True
                                              F.CheckBox3.Checked = True
                                              F.CheckBox4.Checked = True
                                          End Sub)
            ' Each of the three checkboxes shows the message while ListBox3 is empty.
            Assert.Equal({"Seleziona un Comune!", "Seleziona un Comune!", "Seleziona un Comune!"}, Testi)
        End Using
    End Sub

    <Fact>
    Sub IncludiMisurate_SoloQuelleTraPFElencati()
        Using F = Ambiente.Apri("H501")
            F.CheckBox1.Checked = False
            ' Unchecking and checking again forces a reload whatever the saved starting value.
            F.CheckBox1.Checked = True
            Assert.Equal({"PF01/0012/H501|PF02/0012/H501|812.35", "PF01/0012/H501|PF03/0013/H501|198.70"}, F.ListBox5.Items.Cast(Of String))
            Assert.Equal("02", F.Label5.Text)
            F.ListBox3.Items.Add("C773") : F.CaricaFiduciali()
            ' C773 adds two misurate, bringing the count to "04".
            Assert.Equal("04", F.Label5.Text)
            F.CheckBox1.Checked = False
            Assert.Empty(F.ListBox5.Items)
            Assert.Equal("00", F.Label5.Text)
        End Using
    End Sub

    <Fact>
    Sub ClickPFEMisurate_ScrivonoEApronoOK_Info()
        Using F = Ambiente.Apri("H501")
            F.CheckBox1.Checked = False
            F.CheckBox1.Checked = True
            Ambiente.Clicca(F.ListBox2)
            ' Splitting on "/H501|" gives one more piece than there are H501 PF lines, so 3 lines
            ' were written.
            Assert.Equal(3, Split(IO.File.ReadAllText(CartellaOK_Geo & "/TEMP/OK_Info.TXT"), "/H501|").Length - 1)
            Assert.Contains("OK_Info.TXT", Ambiente.Avviato("NOTEPAD.EXE"))
            Ambiente.Clicca(F.ListBox5)
            Assert.Contains("812.35", IO.File.ReadAllText(CartellaOK_Geo & "/OK_Info.TXT"))
            Assert.Contains("OK_Info.TXT", Ambiente.Avviato("NOTEPAD.EXE"))
        End Using
    End Sub

End Class
