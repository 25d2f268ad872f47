Option Explicit On
Public Class frmDB
    Public Property IsOpen As Boolean  'Form geöffnet oder geschlossen?

    Private Sub ButExit_Click(sender As Object, e As EventArgs) Handles ButExit.Click
        Try
            frmKamera.TopMost = True
            IsOpen = False
            Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub ButSpeichern_Click(sender As Object, e As EventArgs) Handles ButSpeichern.Click
        Try
            ' Pushes the pending edit of the current row into KameraDT; without it the last
            ' changed cell would not be part of the Update.
            modTableadapter.KameraBS.EndEdit()
            ' The grid sees the table only once it is refilled; under Mono it would otherwise step onto
            ' its new-row line while the table is empty and add an empty row to KameraDT.
            modTableadapter.KameraBS.RaiseListChangedEvents = False
            modTableadapter.KameraTA.Update(modTableadapter.KameraDT)    'Tabelle entspricht Daten im Form
            modTableadapter.KameraTA.Fill(modTableadapter.KameraDT) '<- diese Zeile muss mit dabei sein, sonst
            'Tabelle nicht auf den neuesten Stand gebracht
            frmKamera.Kameras_löschen()
            frmKamera.Kameras_erstellen()
            TopMost = True
            modTableadapter.BeschriftungTA.Fill(modTableadapter.BeschriftungDT)
            modTableadapter.KameraTA.Fill(modTableadapter.KameraDT)
            modTableadapter.KameraBS.RaiseListChangedEvents = True
            modTableadapter.KameraBS.ResetBindings(False)
            DGV.DataSource = modTableadapter.KameraBS
            TopMost = True
            ' Called last so the captions come from the freshly filled BeschriftungDT.
            Sprachwechsel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the edited row to KameraDT when a cell is left. A camera typed into the new-row line
    ''' is otherwise still pending when Mono's grid moves on to the next new-row line, which drops it.
    ''' </summary>
    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        Try
            modTableadapter.KameraBS.EndEdit()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is set in the designer, so Escape reaches this handler even while a grid cell has
    ''' focus.
    ''' </summary>
    Private Sub frmDB_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown    'Form soll auch mit Neon 81 beendet werden
        Try
            If e.KeyCode = Keys.Escape Then    'Form soll verlassen werden
                frmKamera.TopMost = True
                Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDB_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            IsOpen = True
            modTableadapter.BeschriftungTA.Fill(modTableadapter.BeschriftungDT)
            modTableadapter.KameraTA.Fill(modTableadapter.KameraDT)
            modTableadapter.KameraBS.DataSource = modTableadapter.KameraDT
            DGV.DataSource = modTableadapter.KameraBS
            ' Every column is hidden first; the ten DGVFormat calls below pass the display order 0
            ' to 9.
            For i = 0 To DGV.Columns.Count - 1
                DGV.Columns(i).Visible = False
            Next i
            modTableadapter.DGVFormat(DGV, "Monitor", 0, DataGridViewContentAlignment.MiddleCenter, "Monitor", 7)
            modTableadapter.DGVFormat(DGV, "Nummer", 1, DataGridViewContentAlignment.MiddleCenter, "Nummer", 7)
            modTableadapter.DGVFormat(DGV, "Aktiv", 2, DataGridViewContentAlignment.MiddleCenter, "Aktiv", 7)
            modTableadapter.DGVFormat(DGV, "Anzeigen", 3, DataGridViewContentAlignment.MiddleCenter, "Anzeigen", 7)
            modTableadapter.DGVFormat(DGV, "IP", 4, DataGridViewContentAlignment.MiddleCenter, "IP", 15)
            modTableadapter.DGVFormat(DGV, "Beschreibung", 5, DataGridViewContentAlignment.MiddleCenter, "Beschreibung", 29)
            modTableadapter.DGVFormat(DGV, "Framerate", 6, DataGridViewContentAlignment.MiddleCenter, "Framerate", 7)
            modTableadapter.DGVFormat(DGV, "x", 7, DataGridViewContentAlignment.MiddleCenter, "X", 5)
            modTableadapter.DGVFormat(DGV, "y", 8, DataGridViewContentAlignment.MiddleCenter, "Y", 5)
            modTableadapter.DGVFormat(DGV, "Breite", 9, DataGridViewContentAlignment.MiddleCenter, "Breite", 10)
            TopMost = True
            Sprachwechsel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub Sprachwechsel()
        Try
            ' The filter only changes the BindingSource view. The captions below index
            ' BeschriftungDT.Rows directly, so Sprachindex must be a valid zero-based row index
            ' there, else the exception ends in the message box.
            modTableadapter.BeschriftungenBS.Filter = "Sprache = '" & Sprache & "'"   'Am 11.05.2019
            'Die Sprache kann jetzt mit dem Filther verändert werden. 
            DGV.Columns("Monitor").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("Monitor")
            DGV.Columns("Nummer").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("Nummer")
            DGV.Columns("IP").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("IP")
            DGV.Columns("Beschreibung").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("Beschreibung")
            DGV.Columns("Framerate").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("Framerate")
            DGV.Columns("Anzeigen").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("Anzeigen")
            ' The caption for Breite comes from the label column dgvBreite. Aktiv, x and y keep
            ' the captions set in frmDB_Load.
            DGV.Columns("Breite").HeaderText = modTableadapter.BeschriftungDT.Rows(modDaten.Sprachindex)("dgvBreite")
            DGV.Invalidate()    'Mono's grid does not repaint its header row when a HeaderText changes

            'modDaten hinzugefügt, da ansonsten nicht die richtige Namespace aufgerufen wurde
            '1 --> Deutsch
            '2 --> Englisch
            '3 --> Polnisch
            '4 --> Rumänisch
            '5 --> Testsprache
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
