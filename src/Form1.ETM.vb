Partial Class Form1

    ''' <summary>
    ''' Rebuilds ListBox2 and ListBox5 from scratch for the communes in ListBox3, reading the
    ''' checkboxes on each call, so a filter change shows only after it runs again.
    ''' </summary>
    Public Sub CaricaFiduciali()
        ' Reads <entry>.TAF ("NAME|FOGLIO|SYSTEM|EAST|NORTH") and <entry>.MIS ("PF_A|PF_B|DISTANCE")
        ' of every commune in ListBox3.
        Dim i As Long
        Dim Riga As String
        Dim Campi As Object
        Dim Percorso As String
        Dim Foglio As String = ""
        ' Starting and ending with "|" lets each name be searched as "|name|", so "PF01" never
        ' matches inside "PF011".
        Dim NomiPF As String = "|"

        ListBox2.Items.Clear()
        ListBox5.Items.Clear()
        ' Field 4 of the estratto's first line is its foglio. With CheckBox4 off or no estratto
        ' loaded, Foglio stays "" and every foglio passes.
        If CheckBox4.Checked And ListBox1.Items.Count > 0 Then Foglio = Split(ListBox1.Items(0), "|")(4)

        For i = 0 To ListBox3.Items.Count - 1
            Percorso = DrivePregeoProg & "\pregeo\arch\" & ListBox3.Items(i) & ".TAF"
            If IO.File.Exists(Percorso) Then
                For Each Riga In Split(My.Computer.FileSystem.ReadAllText(Percorso), vbCrLf)
                    Campi = Split(Riga, "|")
                    ' Lines with fewer than five fields, such as the empty piece after a final
                    ' CRLF, are skipped.
                    If UBound(Campi) < 4 Then Continue For
                    If CheckBox2.Checked And Campi(2) = "GB" Then Continue For
                    If CheckBox3.Checked And Campi(2) = "CS" Then Continue For
                    ' Val compares numbers, so "0012" and "12" are the same foglio; with Foglio
                    ' "0012", a PF of foglio "0013" is dropped.
                    If Foglio <> "" AndAlso Val(Campi(1)) <> Val(Foglio) Then Continue For
                    ListBox2.Items.Add(Riga)
                    NomiPF = NomiPF & Campi(0) & "|"
                Next
            End If
        Next

        If CheckBox1.Checked Then
            For i = 0 To ListBox3.Items.Count - 1
                Percorso = DrivePregeoProg & "\pregeo\arch\" & ListBox3.Items(i) & ".MIS"
                If IO.File.Exists(Percorso) Then
                    For Each Riga In Split(My.Computer.FileSystem.ReadAllText(Percorso), vbCrLf)
                        Campi = Split(Riga, "|")
                        ' Both ends of the misurata must be among the listed PF.
                        If UBound(Campi) < 2 Then Continue For
                        If InStr(NomiPF, "|" & Campi(0) & "|") > 0 And InStr(NomiPF, "|" & Campi(1) & "|") > 0 Then ListBox5.Items.Add(Riga)
                    Next
                End If
            Next
        End If
        ' Two-digit count: 2 gives "02", 4 gives "04".
        Label5.Text = Format(ListBox5.Items.Count, "00")
    End Sub

    ''' <summary>
    ''' Estratto is taken as loaded, so the PF lines follow right after its own last characters.
    ''' Only cases 1 and 2 use Testo.
    ''' </summary>
    Public Sub ComponiEstratto10()
        ' Estratto, then the PF, then the misurate. SalvaEstrattoArricchito: 1 save, 2 preview, 0 DXF.
        Dim i As Long
        Dim Testo As String = LibrettoSplit.Estratto
        Dim NameFile As String

        For i = 0 To ListBox2.Items.Count - 1
            Testo = Testo & ListBox2.Items(i) & vbCrLf
        Next
        If CheckBox1.Checked Then
            For i = 0 To ListBox5.Items.Count - 1
                Testo = Testo & ListBox5.Items(i) & vbCrLf
            Next
        End If

        Select Case SalvaEstrattoArricchito
            Case 1
                NameFile = CartellaOK_Geo & "\OK_EstrattoETM.EMP"
                My.Computer.FileSystem.WriteAllText(NameFile, Testo, False, System.Text.Encoding.ASCII)
                MsgBox("Estratto arricchito salvato in : " & vbCrLf & NameFile)
            Case 2
                NameFile = CartellaOK_Geo & "\TEMP\OK_EstrattoETM.EMP"
                My.Computer.FileSystem.WriteAllText(NameFile, Testo, False, System.Text.Encoding.ASCII)
                Process.Start(Application.StartupPath & "\OK_GeoVisualizza.EXE", NameFile)
            Case 0
                NameFile = CartellaOK_Geo & "\OK_EstrattoETM.DXF"
                ' TestoDXF reads ListBox2 and ListBox5 itself, so the DXF has no estratto lines.
                My.Computer.FileSystem.WriteAllText(NameFile, TestoDXF(), False, System.Text.Encoding.ASCII)
                MsgBox("DXF esportato in : " & vbCrLf & NameFile)
        End Select
    End Sub

    ''' <summary>
    ''' Each group code and its value take one line each: 0 starts an entity, 8 is the layer, 10/20
    ''' are the first point, 11/21 the second, 40 the text height and 1 the string.
    ''' </summary>
    Private Function TestoDXF() As String
        ' A plain ASCII DXF: a POINT and a TEXT for each PF, a LINE for each misurata.
        Dim Riga As Object
        Dim Campi As Object
        Dim PF As New Collection
        Dim Testo As String = "0" & vbCrLf & "SECTION" & vbCrLf & "2" & vbCrLf & "ENTITIES" & vbCrLf

        For Each Riga In ListBox2.Items
            Campi = Split(Riga, "|")
            ' Each PF is keyed by its name so the LINE loop can find both ends; a name appearing
            ' twice in ListBox2 makes Collection.Add throw.
            PF.Add(Campi, Campi(0))
            Testo = Testo & "0" & vbCrLf & "POINT" & vbCrLf & "8" & vbCrLf & "PF" & vbCrLf & "10" & vbCrLf & Campi(3) & vbCrLf & "20" & vbCrLf & Campi(4) & vbCrLf
            Testo = Testo & "0" & vbCrLf & "TEXT" & vbCrLf & "8" & vbCrLf & "PF" & vbCrLf & "10" & vbCrLf & Campi(3) & vbCrLf & "20" & vbCrLf & Campi(4) & vbCrLf & "40" & vbCrLf & "1.0" & vbCrLf & "1" & vbCrLf & Campi(0) & vbCrLf
        Next
        For Each Riga In ListBox5.Items
            Campi = Split(Riga, "|")
            Testo = Testo & "0" & vbCrLf & "LINE" & vbCrLf & "8" & vbCrLf & "MISURATE" & vbCrLf
            ' Fields 3 and 4 of each end PF give X and Y. The lookups find their keys because
            ' CaricaFiduciali keeps only misurate whose ends are listed.
            Testo = Testo & "10" & vbCrLf & PF(Campi(0))(3) & vbCrLf & "20" & vbCrLf & PF(Campi(0))(4) & vbCrLf
            Testo = Testo & "11" & vbCrLf & PF(Campi(1))(3) & vbCrLf & "21" & vbCrLf & PF(Campi(1))(4) & vbCrLf
        Next
        Return Testo & "0" & vbCrLf & "ENDSEC" & vbCrLf & "0" & vbCrLf & "EOF" & vbCrLf
    End Function

End Class
