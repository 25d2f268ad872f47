Public Class frmGroß
    Public Monitorindex As Integer

    Public Sub Start_form(index As Integer)   'Übergabe des Index für den DGView aus frmKamera
        Try

            Me.Show()
            TopMost = True                                   'Form auf oberste Ebene
            Dim kam As New CalreVia.Kamera
            Dim Breite As Integer
            ' A monitor number outside the existing monitors takes the nearest one.
            Monitorindex = Math.Max(1, Math.Min(modDaten.Kameras(index).Monitor, modDaten.Monitore.Count))              'Index merken
            ' Monitor is 1-based, hence the -1. The width is 70 % of the monitor, e.g. 1920 * 0.7
            ' = 1344.
            Breite = modDaten.Monitore(Monitorindex - 1).Width * 0.7             'Breite anpassen
            kam.Set_Parameter(index, modDaten.Kameras(index).IP, modDaten.Kameras(index).Beschreibung,
                                 modDaten.Kameras(index).Framerate, _
                                 Breite, modDaten.Kameras(index).Anzeigen, "", "", 0)
            kam.Cam_erzeugen()     'neue Kameras erzeugen und an übergebene Form zuordnen
            kam.Location = New Point(0, 0)       'an den Übergabebereich anpassen
            Me.Controls.Add(kam)              'Kamera zum Form hinzufügen
            kam.IP_zuweisen()                   'Kamera eine IP zuweisen
            Me.ClientSize = New Size(Breite, kam.Height)                     'Startposition des Formes anpassen
            ' Centres on that monitor: with monitor left 1920, width 1920 and form width 1344,
            ' x = 288 + 1920 = 2208; y likewise adds the monitor's Top.
            Me.Location = New Point((modDaten.Monitore(Monitorindex - 1).Width - Me.Width) / 2 + modDaten.Monitore(Monitorindex - 1).Left, (modDaten.Monitore(Monitorindex - 1).Height - Me.Height) / 2 + modDaten.Monitore(Monitorindex - 1).Top)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub frmGroß_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
