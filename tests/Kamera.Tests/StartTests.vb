Imports Xunit
Imports Kamera
Imports System.Xml.Linq

''' <summary>
''' Checks the first start from the seed data: captions, window bounds and colour, and one tile per
''' active camera placed by its monitor.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Start_zeigt_Sprache_Fenster_und_eine_Kachel_je_aktiver_Kamera()
        AufUIThread(Sub()
                        ' Adds three active cameras on monitors 2, 0 and 4; with two monitors, 0
                        ' and 4 do not exist.
                        Vorbereiten("INSERT INTO Kamera (Monitor, Nummer, Aktiv, Anzeigen, IP, Beschreibung, Framerate, x, y, Breite) VALUES (2, 5, 1, 1, '127.0.0.1:8085', 'Hof', 10, 100, 20, 300), " &
                                    "(0, 6, 1, 1, '127.0.0.1:8085', 'Tor', 10, 30, 40, 300), (4, 7, 1, 1, '127.0.0.1:8085', 'Dach', 10, 50, 60, 300);")
                        Dim f As frmKamera = Starten()
                        Assert.Equal("Kamera", f.Text)
                        Assert.Equal("Kameraeinstellungen", f.Daten.Text)
                        ' The seed settings give position 0,0, width 1280 and height 720, and the
                        ' window is not topmost.
                        Assert.Equal(New Rectangle(0, 0, 1280, 720), f.Bounds)
                        Assert.Equal(Color.DimGray, f.BackColor)
                        Assert.False(f.TopMost)
                        Dim alle = Kacheln(f)
                        ' Camera 4 is inactive, so it gets no tile.
                        Assert.Equal({1, 2, 3, 5, 6, 7}, alle.Select(Function(k) k.Nr))
                        ' Tile positions are shifted down by the height of the menu strip MS.
                        Assert.Equal(New Point(10, 10 + f.MS.Height), alle(0).Location)
                        ' Monitor 2 beginnt rechts von Monitor 1 (1280 Pixel breit).
                        Assert.Equal(New Point(1280 + 100, 20 + f.MS.Height), alle(3).Location)
                        ' Monitor 0 und 4 gibt es nicht: 0 ohne Versatz, 4 rechts der beiden vorhandenen.
                        Assert.Equal(New Point(30, 40 + f.MS.Height), alle(4).Location)
                        ' 1280 + 1024 + 50 = 2354 places monitor 4's tile past both existing
                        ' monitors.
                        Assert.Equal(New Point(1280 + 1024 + 50, 60 + f.MS.Height), alle(5).Location)
                        Assert.Equal("127.0.0.1:8081", alle(0).Bild.IP)
                        ' Camera 3 is active but not shown, so its label is red and it has no
                        ' stream control.
                        Assert.Equal(Color.Red, Beschriftung(alle(2)).BackColor)
                        Assert.Null(alle(2).Bild)
                        ' Nicht freigeschaltet: kein Parameter-Menü, kein Befehlsdatei-Timer.
                        Assert.False(f.Parameter.Visible)
                        Assert.False(f.Timer1.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Sub Fensterregeln_aus_stammdaten()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim f As frmKamera = Starten()
                        ' Weder volle Größe noch verschiebbar: zurück an die eingestellte Stelle.
                        f.Location = New Point(200, 100)
                        Assert.Equal(New Rectangle(0, 0, 1280, 720), f.Bounds)
                        ' Stammdaten edits the file directly, so the change takes effect only with
                        ' the restart that follows.
                        Stammdaten("Verschiebbar", "True")
                        f = NeuStarten()
                        f.Location = New Point(200, 100)
                        Assert.Equal(New Point(200, 100), f.Location)
                        ' Volle Größe: beide Monitore nebeneinander in der Höhe von Monitor 1.
                        Stammdaten("MaxBildschirmgröße", "True")
                        Assert.Equal(New Rectangle(0, 0, 1280 + 1024, 720), NeuStarten().Bounds)
                    End Sub)
    End Sub

    Private Shared Sub Stammdaten(element As String, wert As String)
        Dim doc As XDocument = XDocument.Load(Pfad("stammdaten.xml"))
        ' Element finds only direct children of the root Stammdaten, which holds for both elements
        ' changed here.
        doc.Root.Element(element).Value = wert
        doc.Save(Pfad("stammdaten.xml"))
    End Sub

End Class
