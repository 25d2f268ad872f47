Imports Xunit
Imports Kamera

''' <summary>
''' Drives frmDB, opened from the Daten menu item, and KameraTA directly to check that grid edits
''' reach both the database file and the tiles on the main form.
''' </summary>
Public Class DatenTests

    <Fact>
    Sub Kameradaten_zeigen_bearbeiten_speichern_und_schliessen()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim f As frmKamera = Starten()
                        f.Daten.PerformClick()
                        Dim db As frmDB = Application.OpenForms.OfType(Of frmDB).Single()
                        ' Alle Kameras, auch die nicht aktive, mit zehn sichtbaren Spalten.
                        Assert.Equal(4, db.DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                        ' Only visible columns are counted, so hidden key or helper columns in the
                        ' table do not change the figure.
                        Assert.Equal(10, db.DGV.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.Visible))
                        ' Eine einzelne Zelle, sofort gespeichert.
                        db.DGV.CurrentCell = db.DGV.Rows(1).Cells("Beschreibung")
                        db.DGV.CurrentCell.Value = "Halle Nord"
                        db.ButSpeichern.PerformClick()
                        ' Abfrage opens the database file itself, so this proves ButSpeichern
                        ' wrote the row and did not only change the grid.
                        Assert.Equal("Halle Nord", Abfrage("SELECT Beschreibung FROM Kamera WHERE Nummer = 2"))
                        ' The tile caption is Beschreibung followed by the address, so the main
                        ' form refreshed the second tile without a restart.
                        Assert.Equal("Halle Nord 127.0.0.1:8082", Beschriftung(Kacheln(f)(1)).Text)
                        ' Aktiv aus: die Kachel verschwindet.
                        db.DGV.CurrentCell = db.DGV.Rows(0).Cells("Aktiv")
                        db.DGV.CurrentCell.Value = False
                        db.ButSpeichern.PerformClick()
                        ' With camera 1 off only tiles 2 and 3 remain; camera 4 is inactive in the
                        ' seed data and never had a tile.
                        Assert.Equal({2, 3}, Kacheln(f).Select(Function(k) k.Nr))
                        ' The grid still lists four rows: turning Aktiv off removes a tile, not
                        ' the record.
                        Assert.Equal(4, db.DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                        db.ButExit.PerformClick()
                        Assert.True(db.IsDisposed)
                        f.Daten.PerformClick()
                        db = Application.OpenForms.OfType(Of frmDB).Single()
                        ' Escape reaches the protected OnKeyDown through reflection and must
                        ' dispose the form just as ButExit does.
                        Klicken(db, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                        Assert.True(db.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Sub Neue_Kamera_in_der_Neuzeile_wird_gespeichert()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim f As frmKamera = Starten()
                        f.Daten.PerformClick()
                        Dim db As frmDB = Application.OpenForms.OfType(Of frmDB).Single()
                        ' Wie ein Benutzer: Zelle der Neuzeile betreten, tippen, zur nächsten Zelle, am Ende in eine andere Zeile.
                        Dim neu As Integer = db.DGV.NewRowIndex
                        For Each wert In {("Monitor", "1"), ("Nummer", "5"), ("Aktiv", ""), ("Anzeigen", ""), ("IP", "127.0.0.1:8085"),
                                          ("Beschreibung", "Hof"), ("Framerate", "10"), ("x", "420"), ("y", "345"), ("Breite", "400")}
                            db.DGV.CurrentCell = db.DGV.Rows(neu).Cells(wert.Item1)
                            db.DGV.BeginEdit(True)
                            ' Check box cells have no EditingControl, so Aktiv and Anzeigen are
                            ' ticked through IDataGridViewEditingCell, and their empty strings in
                            ' the list go unused.
                            If db.DGV.EditingControl Is Nothing Then
                                DirectCast(db.DGV.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = True
                            Else
                                db.DGV.EditingControl.Text = wert.Item2
                            End If
                            ' Marking the cell dirty commits the edited value the way a user's
                            ' change of cell would.
                            db.DGV.NotifyCurrentCellDirty(True)
                        Next
                        ' Leaving the new row for row 0 ends its edit, so it becomes a real row
                        ' before the save.
                        db.DGV.CurrentCell = db.DGV.Rows(0).Cells("Beschreibung")
                        db.ButSpeichern.PerformClick()
                        Assert.Equal(5L, Abfrage("SELECT COUNT(*) FROM Kamera"))
                        ' SQLite returns the booleans as 1, so both check boxes were stored
                        ' ticked.
                        Assert.Equal("1 5 1 1 127.0.0.1:8085 Hof 10 420 345 400", Abfrage("SELECT Monitor || ' ' || Nummer || ' ' || Aktiv || ' ' || Anzeigen || ' ' || IP || ' ' || " &
                                                                                           "Beschreibung || ' ' || Framerate || ' ' || x || ' ' || y || ' ' || Breite FROM Kamera WHERE Nummer = 5"))
                        Assert.Equal("Hof 127.0.0.1:8085", Beschriftung(Kacheln(f).Single(Function(k) k.Nr = 5)).Text)
                    End Sub)
    End Sub

    <Fact>
    Sub Update_schreibt_neue_und_geloeschte_Zeilen()
        AufUIThread(Sub()
                        Vorbereiten()
                        Starten()
                        ' ItemArray gives a copy of camera 2's values to build the new row from.
                        Dim werte As Object() = KameraDT.Rows(1).ItemArray
                        ' The first column is cleared so the new row does not carry camera 2's
                        ' value there.
                        werte(0) = Nothing
                        ' Rows.Add returns the added DataRow, so its Nummer can be set in the same
                        ' statement.
                        KameraDT.Rows.Add(werte)("Nummer") = 9
                        KameraDT.Rows(0).Delete()
                        ' One Update must both insert the new row and delete camera 1, and Fill
                        ' then reloads from the file to show 2, 3, 4 and 9.
                        KameraTA.Update(KameraDT)
                        KameraTA.Fill(KameraDT)
                        Assert.Equal({2, 3, 4, 9}, KameraDT.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Nummer"))))
                    End Sub)
    End Sub

End Class
