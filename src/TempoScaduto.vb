''' <summary>
''' Records the first start's date in the settings, then ends the program once more than 30 days
''' have passed since it.
''' </summary>
Module TempoScaduto

    ' The suite runs for 30 days from its first start.
    Public Sub TempoScadutoOld()
        Dim PrimoAvvio As String = GetSetting("OK_GeoMappa", "TempoScaduto", "PrimoAvvio", "")
        If PrimoAvvio = "" Then
            ' Only the first call stores a date; later calls compare against it.
            SaveSetting("OK_GeoMappa", "TempoScaduto", "PrimoAvvio", Format(Today, "yyyy-MM-dd"))
        ElseIf DateDiff(DateInterval.Day, CDate(PrimoAvvio), Today) > 30 Then
            MsgBox("Tempo scaduto")
            End
        End If
    End Sub

End Module
