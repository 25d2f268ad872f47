Imports Xunit
Imports Kamera

''' <summary>
''' Checks that frmConfig's settings take effect at the next start, and that the language menu items
''' relabel the main window and forms already open.
''' </summary>
Public Class EinstellungenTests

    <Fact>
    Sub Programmeinstellungen_gelten_ab_dem_naechsten_Start()
        AufUIThread(Sub()
                        Vorbereiten()
                        Starten().Einstellungen.PerformClick()
                        Dim cfg As frmConfig = Application.OpenForms.OfType(Of frmConfig).Single()
                        ' The seed stammdaten.xml has width 1280 and colour DimGray.
                        Assert.Equal("1280", cfg.TxtBreite.Text)
                        Assert.Equal("DimGray", cfg.TxtBackcolor.Text)
                        cfg.CheckBoxVordergrund.Checked = True
                        cfg.TxtBackcolor.Text = "Khaki"
                        cfg.TxtX.Text = "20"
                        cfg.TxtHöhe.Text = "600"
                        cfg.ButSpeichern.PerformClick()
                        ' NeuStarten disposes every form and builds frmKamera anew, so these
                        ' values can only come from the file that was just written.
                        Dim f As frmKamera = NeuStarten()
                        Assert.True(f.TopMost)
                        Assert.Equal(Color.Khaki, f.BackColor)
                        ' x 20 and height 600 were changed; y 0 and width 1280 keep the seed
                        ' values.
                        Assert.Equal(New Rectangle(20, 0, 1280, 600), f.Bounds)
                    End Sub)
    End Sub

    <Fact>
    Sub Sprache_beschriftet_Hauptfenster_und_offene_Fenster_um()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim f As frmKamera = Starten()
                        f.Daten.PerformClick()
                        f.Einstellungen.PerformClick()
                        Dim db As frmDB = Application.OpenForms.OfType(Of frmDB).Single()
                        Dim cfg As frmConfig = Application.OpenForms.OfType(Of frmConfig).Single()
                        Dim neuGezeichnet As Boolean
                        ' The flag records any repaint request on the grid after the handler is
                        ' attached.
                        AddHandler db.DGV.Invalidated, Sub() neuGezeichnet = True
                        f.Englisch.PerformClick()
                        Assert.True(neuGezeichnet)  'die neuen Spaltenköpfe erscheinen sofort
                        Assert.Equal({"Camera", "Exit", "Camera settings", "Program settings", "Language", "German"},
                                     {f.Text, f.Beenden.Text, f.Daten.Text, f.Einstellungen.Text, f.Spracheitem.Text, f.Deutsch.Text})
                        Assert.Equal({"Description", "Width"}, {db.DGV.Columns("Beschreibung").HeaderText, db.DGV.Columns("Breite").HeaderText})
                        Assert.Equal("Program settings", cfg.Text)
                        ' Switching back checks that the labels follow every change, not only the
                        ' first.
                        f.Deutsch.PerformClick()
                        Assert.Equal({"Kamera", "Beschreibung", "Programmeinstellungen"}, {f.Text, db.DGV.Columns("Beschreibung").HeaderText, cfg.Text})
                    End Sub)
    End Sub

    <Fact>
    Sub Beenden_speichert_die_gewaehlte_Sprache()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim f As frmKamera = Starten()
                        ' Choosing French and then Beenden must store the language, because the
                        ' fresh start reads only stammdaten.xml.
                        f.Französisch.PerformClick()
                        f.Beenden.PerformClick()
                        ' Beenden disposes the main form rather than only hiding it.
                        Assert.True(f.IsDisposed)
                        Assert.Equal("Caméra", NeuStarten().Text)
                    End Sub)
    End Sub

End Class
