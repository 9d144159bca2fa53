' Lets the user pick a province and its communes, associate a cadastral extract through the
' external OK_Estratti tool, and view that extract's EMP lines and PNG image. The communes chosen
' so far are kept as siglas in ListBox3, which is filled from the command line, from the
' associated extract or from clicks on ListBox4. Each change to ListBox3 or to the option
' checkboxes calls CaricaFiduciali again, so ListBox3 is the state shared by most handlers. The
' toolbar buttons either open another module through ModuloDaAttivare and AttivaModulo and then
' close the form, or set SalvaEstrattoArricchito before calling ComponiEstratto10. The
' IncludiMisurate checkbox value is read from the VB settings store at load and written back when
' the form closes.
Imports System.Windows.Forms.Keys
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Public Class Form1


    Public RelTecBase As String
    Public InfoFinale As String
    Public RelTecBase1 As String
    Public Tipologia As String
    Public TipologiaCensuario As Integer
    ''' <summary>
    ''' The expiry check, folder creation and resource loading run before any list is filled.
    ''' ListBox4 gets the communes of the current province, each command-line token becomes a
    ''' commune in ListBox3, and ListBox6 gets every province in Prosigle whose communes file
    ''' exists.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label8.Visible = False
        Label11.Text = "Estratto+TAF+Misurate"
        TempoScaduto.TempoScadutoOld()
        CreaCartellaOK_Geo()
        CaricaRisorsePregeo()

        Me.Refresh()

        Dim sAllComuni As Object
        Dim Comando As String
        With LibrettoSplit

            ' Only the first two characters of PregeoSiglaProvDiComp name the file. For example a
            ' value starting with "TO" gives a path ending in "\pregeo\arch\TO_COMUNI.DAT".
            Dim PercorsoComuni As String = DrivePregeoProg & "\pregeo\arch\" & Mid(.PregeoSiglaProvDiComp, 1, 2) & "_COMUNI.DAT"
            Dim TestoComuni As String

            ' If the file is missing, TestoComuni stays Nothing, Split returns a single empty
            ' element, and the loop below adds nothing.
            If IO.File.Exists(PercorsoComuni) Then TestoComuni = My.Computer.FileSystem.ReadAllText(PercorsoComuni)

            sAllComuni = Split(TestoComuni, vbCrLf)
            Dim i As Long
            ListBox4.Items.Clear()
            ' The loop stops one short of UBound, so the empty piece after a trailing CRLF is
            ' skipped. "A" CRLF "B" CRLF splits into "A", "B" and "" and adds only A and B, but a
            ' last line without CRLF is dropped too.
            For i = 0 To UBound(sAllComuni) - 1
                ListBox4.Items.Add(sAllComuni(i))
            Next

            Label3.Text = Mid(.PregeoSiglaProvDiComp, 1, 2)
            ' Every space-separated token of the command line is taken as a commune sigla. This
            ' loop runs through UBound inclusive, unlike the file loops.
            Comando = Command()
            If Comando <> "" Then
                sAllComuni = Split(Comando, " ")
                For i = 0 To UBound(sAllComuni)

                    ListBox3.Items.Add(sAllComuni(i))

                Next
                ' Fiduciali are loaded here only when the command line gave communes.
                CaricaFiduciali()
            End If
            ' If the stored value differs from the designer value, setting Checked raises
            ' CheckBox1_CheckedChanged, which calls CaricaFiduciali while the form is still
            ' loading. The default is False when nothing was saved.
            CheckBox1.Checked = GetSetting("OK_GeoMappa", "OK_GeoETM", "IncludiMisurate", False)
            ''CORREZIONE 2023

            sAllComuni = Split(Prosigle, vbCrLf)
            ListBox6.Items.Clear()
            ' The same UBound minus one rule skips the last piece of Prosigle. The first two
            ' characters of each line name the communes file that must exist.
            For i = 0 To UBound(sAllComuni) - 1
                If IO.File.Exists(DrivePregeoProg & "\pregeo\arch\" & Mid(sAllComuni(i), 1, 2) & "_COMUNI.DAT") Then ListBox6.Items.Add(sAllComuni(i))
            Next

        End With


    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        TornaAGeomappa()
        ' Close raises FormClosing, which saves IncludiMisurate, and then disposes the form.
        Me.Close()
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        Process.Start("http://www.geosoftware.example/OK_GeoMappa/OK_GeoMappa.htm")
    End Sub

    Public Sub AzzeraTutto()

        NumeroElenco = 0
        Codice5 = 183

    End Sub

    Private Sub Form1_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        NomeGuida = "11_OK_GeoMappa_OK_GeoETM.pdf"
        ScaricaGuida()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        SelezionaLestratto()
    End Sub

    ''' <summary>
    ''' Any previous ESTRATTOASSOCIATO.txt is deleted first. If OK_Estratti exits without writing a
    ''' new one, CaricaEstrattoAssociato then finds no file and returns without reloading an old
    ''' extract.
    ''' </summary>
    Public Sub SelezionaLestratto()
        If Dir(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt") <> "" Then Kill(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt")
        If Dir(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt") <> "" Then Kill(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt")
        Dim ProcessoAssocia As Process = Process.Start(Application.StartupPath & "\OK_Estratti.exe", "ASSOCIA")
        ' WaitForExit blocks the UI thread until the external tool closes.
        ProcessoAssocia.WaitForExit()
        CaricaEstrattoAssociato()
        ' Label2 is shown even when CaricaEstrattoAssociato returned early.
        Label2.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the extract path written by OK_Estratti and derives the EMP and PNG paths from it. It
    ''' then loads the EMP text into LibrettoSplit, selects the matching province in ListBox6, lists
    ''' the EMP lines in ListBox1 and shows the image. Last, it makes the extract's commune the only
    ''' entry of ListBox3, refills ListBox4 and reloads the fiduciali.
    ''' </summary>
    Public Sub CaricaEstrattoAssociato()

        If Dir(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt") = "" Then Exit Sub

        ListBox3.Items.Clear()

        Dim Testo As String = My.Computer.FileSystem.ReadAllText(CartellaOK_Geo & "\TEMP\ESTRATTOASSOCIATO.txt")
        Dim PercorsoEmp As String
        Dim CodCom As String
        Dim CodProvincia As String
        Dim sEstratto As Object
        Dim TestoEmp As String

        '______________________________________________________
        sEstratto = Split(Testo, ".")
        ' The last dot-separated segment is replaced whole, so any trailing line break after the
        ' extension is dropped too. For example "C:\E\F12.txt" plus CRLF gives Testo
        ' "C:\E\F12.PNG" and PercorsoEmp "C:\E\F12.EMP".
        sEstratto(UBound(sEstratto)) = "PNG"
        Testo = Join(sEstratto, ".")

        sEstratto(UBound(sEstratto)) = "EMP"
        PercorsoEmp = Join(sEstratto, ".")


        Label1.Text = PercorsoEmp
        '_______________________________________________________


        If IO.File.Exists(PercorsoEmp) Then
            TestoEmp = My.Computer.FileSystem.ReadAllText(PercorsoEmp)
        Else
            MsgBox("Il file : " & vbCrLf & PercorsoEmp & vbCrLf & "NON esiste!")
            Exit Sub
        End If
        ' Label12 reads LibrettoSplit.Provincia only after EsplodiEstratto has run on the new
        ' text.
        LibrettoSplit.Estratto = TestoEmp
        EsplodiEstratto()
        Label12.Text = LibrettoSplit.Provincia
        Dim i As Integer
        For i = 0 To ListBox6.Items.Count - 1
            ' InStr matches a substring, so the first ListBox6 entry containing the province text
            ' is chosen. A changed index raises ListBox6_SelectedIndexChanged, which clears
            ' ListBox2, ListBox3 and ListBox5 and hides Label2. For that reason the commune is
            ' added to ListBox3 only further down.
            If InStr(ListBox6.Items(i), LibrettoSplit.Provincia) > 0 Then
                ListBox6.SelectedIndex = i
                Exit For
            End If
        Next

        sEstratto = Split(TestoEmp, vbCrLf)
        CodCom = sEstratto(0) 'la prima riga
        ListBox1.Items.Clear() : ListBox2.Items.Clear() : ListBox5.Items.Clear()

        Me.Refresh()

        ' The same UBound minus one rule drops the last piece of the EMP text.
        For i = 0 To UBound(sEstratto) - 1

            ListBox1.Items.Add(sEstratto(i))

        Next
        If ListBox1.Items.Count > 0 Then

            ' The first EMP line needs at least five pipe fields. "a|b|c|d|e" shows "e/d".
            Dim Campi As Object = Split(ListBox1.Items(0), "|")
            Label15.Text = Campi(4) & "/" & Campi(3)

        End If

        If IO.File.Exists(Testo) Then
            ' The old image is disposed first, because Image.FromFile keeps its file open until
            ' the image is disposed.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            PictureBox1.Image = Image.FromFile(Testo)
            PictureBox1.Visible = True
        Else
            PictureBox1.Visible = False
        End If

        'ESTRAGGO SIGLA + PROVINCIA
        '_______________________
        sEstratto = Split(CodCom, "|")
        ' In the first pipe-separated line of the EMP text, field 3 is the sigla and the first two
        ' characters of field 2 are the province sigla used below.
        CodCom = sEstratto(3) 'SIGLA
        Label2.Text = "Comune di : " & CodCom
        CodProvincia = Mid(sEstratto(2), 1, 2) 'PROVINCIA

        ListBox3.Items.Add(CodCom)


        ' Mid gives "0" only when field 2 is exactly "0". In that case the province of the loaded
        ' program settings is used instead.
        If CodProvincia = "0" Then CodProvincia = Mid(LibrettoSplit.PregeoSiglaProvDiComp, 1, 2)

        Label3.Text = CodProvincia

        ' The name is built as "_Comuni.dat" here and "_COMUNI.DAT" in Form1_Load. Both resolve to
        ' the same file on the case-insensitive Windows file system.
        If IO.File.Exists(DrivePregeoProg & "\pregeo\arch\" & CodProvincia & "_Comuni.dat") Then

            TestoEmp = My.Computer.FileSystem.ReadAllText(DrivePregeoProg & "\pregeo\arch\" & CodProvincia & "_Comuni.dat")

            sEstratto = Split(TestoEmp, vbCrLf)

            ListBox4.Items.Clear()
            For i = 0 To UBound(sEstratto) - 1
                ListBox4.Items.Add(sEstratto(i))
            Next
        End If
        CaricaFiduciali()

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged


    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs)
        Process.Start("www.geosoftware.example/OK_AutoTipologie/OK_GeoETM.htm")

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedIndexChanged


    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)
        Process.Start("http://www.geosoftware.example")
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedIndexChanged


    End Sub


    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged


    End Sub


    Private Sub ListBox2_Click(sender As Object, e As EventArgs) Handles ListBox2.Click
        ' 02/07/2020 12:29:47 : aggiunta apertura la listbox 2
        If ListBox2.Items.Count < 1 Then Exit Sub
        Dim TestoSpool As String
        Dim i As Integer
        Dim Percorso As String

        For i = 0 To ListBox2.Items.Count - 1
            TestoSpool = TestoSpool & ListBox2.Items(i) & vbCrLf
        Next
        ' The file is overwritten each time. ASCII encoding turns any non-ASCII character into
        ' "?".
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\TEMP\OK_Info.TXT", TestoSpool, False, System.Text.Encoding.ASCII)

        Percorso = Environment.GetFolderPath(Environment.SpecialFolder.System)
        ' Notepad is started from the system folder without waiting, so the form stays usable.
        Process.Start(Percorso & "\NOTEPAD.EXE", CartellaOK_Geo & "\TEMP\OK_Info.TXT")

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' ModuloDaAttivare must be set before AttivaModulo. Closing the form afterwards also saves
        ' IncludiMisurate through FormClosing.
        ModuloDaAttivare = "\OK_TAFMIS"
        AttivaModulo()
        Me.Close()

    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        CaricaFiduciali()


    End Sub

    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' EsplodiEstratto and then ComponiEstratto run on LibrettoSplit before its Estratto text
        ' is written to OK_Estrattoemp.TXT.
        EsplodiEstratto()
        ComponiEstratto()
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\OK_Estrattoemp.TXT", LibrettoSplit.Estratto, False, System.Text.Encoding.ASCII)
        Dim NameFile = CartellaOK_Geo & "\OK_Estrattoemp.TXT"


        Dim Percorso As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

        Process.Start(Percorso & "\NOTEPAD.EXE", NameFile)


    End Sub

    Sub ListaMisurate()

        ' Returns with no file written when ListBox5 is empty.
        If ListBox5.Items.Count < 1 Then Exit Sub
        Dim TestoSpool As String
        Dim i As Long
        Dim NameFile As String

        For i = 0 To ListBox5.Items.Count - 1
            TestoSpool = TestoSpool & ListBox5.Items(i) & vbCrLf
        Next
        ' ListaMisurate and ListBox5_Click both overwrite OK_Info.TXT in the base folder.
        ' ListBox2_Click uses the copy under TEMP.
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\OK_Info.TXT", TestoSpool, False, System.Text.Encoding.ASCII)

        NameFile = CartellaOK_Geo & "\OK_Info.TXT"
        Dim Percorso As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

        Process.Start(Percorso & "\NOTEPAD.EXE", NameFile)
    End Sub

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If Label1.Text = "" Then
            MsgBox("Seleziona un Estratto!")
        Else
            ' Label1.Text holds the EMP path set by CaricaEstrattoAssociato, and it is passed as
            ' the viewer's argument.
            Process.Start(Application.StartupPath & "\OK_GeoVisualizza.EXE", Label1.Text)
        End If

    End Sub

    ''' <summary>
    ''' Adds the clicked commune to ListBox3 and reloads the fiduciali.
    ''' </summary>
    Private Sub ListBox4_Click(sender As Object, e As EventArgs) Handles ListBox4.Click
        If ListBox4.SelectedIndex < 0 Then Exit Sub
        Dim Testo As String = ListBox4.Items(ListBox4.SelectedIndex)
        Dim Valore As Object = Split(Testo, "|")
        Dim i As Long
        Dim TestoLista As String
        ' The sigla joins fields 1 and 2 of the line, so the line needs at least three pipe
        ' fields. "x|A1|B |..." gives "A1B".
        Dim SiglaComune As String = Trim(Valore(1) & Valore(2))


        For i = 0 To ListBox3.Items.Count - 1
            TestoLista = TestoLista & ListBox3.Items(i) & vbCrLf
        Next
        ' Each entry is matched whole, between line breaks. Clicking an already listed commune does
        ' not reload the fiduciali.
        If InStr(vbCrLf & TestoLista, vbCrLf & SiglaComune & vbCrLf) < 1 Then
            ListBox3.Items.Add(SiglaComune)
        Else
            Exit Sub
        End If

        CaricaFiduciali()
    End Sub

    ''' <summary>
    ''' Clicking a listed commune removes it, and the fiduciali are reloaded without it.
    ''' </summary>
    Private Sub ListBox3_Click(sender As Object, e As EventArgs) Handles ListBox3.Click
        If ListBox3.SelectedIndex < 0 Then Exit Sub
        ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
        CaricaFiduciali()

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ModuloDaAttivare = "OK_Monografie"
        AttivaModulo()
        Me.Close()

    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ModuloDaAttivare = "OK_Misurate"
        AttivaModulo()
        Me.Close()
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click

        ' The clipboard is cleared first so that only the capture of this window is there when
        ' OK_SalvaIstantanea starts. The tool is started without waiting.
        Clipboard.Clear()
        Dim Foto As New Bitmap(Me.Width, Me.Height)
        Using Disegno As Graphics = Graphics.FromImage(Foto)
            ' CopyFromScreen copies the screen pixels under the form's bounds, so anything on top
            ' of the window is captured too.
            Disegno.CopyFromScreen(Me.Location, Point.Empty, Me.Size)
        End Using
        Clipboard.SetImage(Foto)
        Process.Start(Application.StartupPath & "\OK_SalvaIstantanea")

    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        ModuloDaAttivare = "OK_ESTRATTI"
        AttivaModulo()
        Me.Close()


    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click

        ' The same ComponiEstratto10 call runs here with 1, in VisualizzaDXF with 0 and in
        ' ToolStripButton12 with 2. The flag is set before each call.
        SalvaEstrattoArricchito = 1

        ComponiEstratto10()



    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        VisualizzaDXF()
    End Sub

    ''' <summary>
    ''' Label8 is shown and the form is repainted before the blocking call, so the label is visible
    ''' while ComponiEstratto10 runs. With ListBox2 empty it hides Label8 again and returns; the
    ''' buttons for modes 1 and 2 do not make this check.
    ''' </summary>
    Sub VisualizzaDXF()
        SalvaEstrattoArricchito = 0 ' entrata nello stato di creazione DXF
        Label8.Visible = True
        Me.Refresh()
        If ListBox2.Items.Count < 1 Then Label8.Visible = False : Exit Sub

        ComponiEstratto10()

        Label8.Visible = False
        Me.Refresh()
    End Sub
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Label8.Visible = True
        Me.Refresh()
        SalvaEstrattoArricchito = 2 ' entrata nello stato di VISUALIZZA SII =2
        ComponiEstratto10()
        Label8.Visible = False

    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Dim WshShell = CreateObject("WScript.Shell")
        ' CreateShortcut on an existing path opens that shortcut, and Save writes it back with the
        ' new target.
        Dim RequiredLink = WshShell.CreateShortcut(My.Computer.FileSystem.SpecialDirectories.Desktop & "\Gestione ETM+TAF+Mis" & ".lnk")
        RequiredLink.TargetPath = Application.ExecutablePath
        RequiredLink.Save()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        SelezionaLestratto()

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Reloads ListBox4 from the selected province's communes file. It clears the results and
    ''' ListBox3 so nothing from the previous province remains, then sets the province through
    ''' DaSiglaAProvincia.
    ''' </summary>
    Private Sub ListBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox6.SelectedIndexChanged
        Dim PercorsoComuni As String = DrivePregeoProg & "\pregeo\arch\" & Mid(ListBox6.Items(ListBox6.SelectedIndex), 1, 2) & "_Comuni.dat"
        Dim TestoComuni As String
        ListBox2.Items.Clear()
        ListBox5.Items.Clear()
        Label2.Visible = False

        If IO.File.Exists(PercorsoComuni) Then TestoComuni = My.Computer.FileSystem.ReadAllText(PercorsoComuni)


        Dim Ripartizione As Object = Split(TestoComuni, vbCrLf)

        Dim i As Long
        ListBox4.Items.Clear()
        For i = 0 To UBound(Ripartizione) - 1
            ListBox4.Items.Add(Ripartizione(i))
        Next

        Ripartizione = Split(PercorsoComuni, "\")

        ' The sigla is taken back from the file name. "...\arch\TO_Comuni.dat" ends in
        ' "TO_Comuni.dat", which gives "TO".
        Label3.Text = Mid(Ripartizione(UBound(Ripartizione)), 1, 2)

        DaSiglaAProvincia(Mid(Ripartizione(UBound(Ripartizione)), 1, 2))
        Label12.Text = LibrettoSplit.Provincia
        ListBox3.Items.Clear()

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        MostraVersione()
    End Sub

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        ' Unlike ListBox5_Click, this needs a selected item, not just a non-empty list.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim TestoSpool As String
        Dim i As Long
        Dim NameFile As String

        For i = 0 To ListBox1.Items.Count - 1
            TestoSpool = TestoSpool & ListBox1.Items(i) & vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\OK_Estratto.TXT", TestoSpool, False, System.Text.Encoding.ASCII)

        NameFile = CartellaOK_Geo & "\OK_Estratto.TXT"
        Dim Percorso As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

        Process.Start(Percorso & "\NOTEPAD.EXE", NameFile)

    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ' Without any commune in ListBox3 the user is warned and the fiduciali are not reloaded.
        ' CheckBox1_CheckedChanged has no such check.
        If ListBox3.Items.Count < 1 Then MsgBox("Seleziona un Comune!") : Exit Sub
        CaricaFiduciali()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If ListBox3.Items.Count < 1 Then MsgBox("Seleziona un Comune!") : Exit Sub
        CaricaFiduciali()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

        If ListBox3.Items.Count < 1 Then MsgBox("Seleziona un Comune!") : Exit Sub
        CaricaFiduciali()

    End Sub

    Private Sub ListBox5_Click(sender As Object, e As EventArgs) Handles ListBox5.Click


        ' Returns with no file written when ListBox5 is empty.
        If ListBox5.Items.Count < 1 Then Exit Sub
        Dim TestoSpool As String
        Dim i As Long
        Dim NameFile As String

        For i = 0 To ListBox5.Items.Count - 1
            TestoSpool = TestoSpool & ListBox5.Items(i) & vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(CartellaOK_Geo & "\OK_Info.TXT", TestoSpool, False, System.Text.Encoding.ASCII)

        NameFile = CartellaOK_Geo & "\OK_Info.TXT"
        Dim Percorso As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

        Process.Start(Percorso & "\NOTEPAD.EXE", NameFile)

    End Sub

    Private Sub Form1_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The value is saved on every close path, including the toolbar buttons that call
        ' Me.Close.
        SaveSetting("OK_GeoMappa", "OK_GeoETM", "IncludiMisurate", CheckBox1.Checked)
    End Sub

    Private Sub Form1_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

    End Sub
End Class
