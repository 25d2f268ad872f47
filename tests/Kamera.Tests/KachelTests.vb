Imports System.IO
Imports Xunit
Imports Kamera

''' <summary>
''' Tests the camera tile control CalreVia.Kamera: the label switching its stream off and on, the
''' swap menu, snapshots, the enlarged view and the marking frame.
''' </summary>
Public Class KachelTests

    <Fact>
    Sub Klick_auf_Beschriftung_schaltet_Stream_aus_und_wieder_ein()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim kachel As CalreVia.Kamera = Kacheln(Starten())(0)
                        ' The first click turns the label red and removes the stream control, so
                        ' Bild is Nothing.
                        Klicken(Beschriftung(kachel))
                        Assert.Equal(Color.Red, Beschriftung(kachel).BackColor)
                        Assert.Null(kachel.Bild)
                        ' The second click restores silver and builds a new Bild for the same
                        ' address.
                        Klicken(Beschriftung(kachel))
                        Assert.Equal(Color.Silver, Beschriftung(kachel).BackColor)
                        Assert.Equal("127.0.0.1:8081", kachel.Bild.IP)
                        ' Bild sits in a container inside the tile, so the tile is its
                        ' grandparent.
                        Assert.Same(kachel, kachel.Bild.Parent.Parent)
                    End Sub)
    End Sub

    <Fact>
    Sub Tauschen_wechselt_zur_zweiten_Kamera_und_zurueck()
        AufUIThread(Sub()
                        Vorbereiten()
                        Dim alle = Kacheln(Starten())
                        ' Ohne IP2 kein Menü.
                        Assert.Null(Beschriftung(alle(1)).ContextMenuStrip)
                        ' Camera 1 has a second address, port 8084 with the description Parkplatz,
                        ' so only its label gets the Tauschen menu.
                        Dim tauschen As ToolStripItem = Beschriftung(alle(0)).ContextMenuStrip.Items("Tauschen")
                        tauschen.PerformClick()
                        Assert.Equal("Parkplatz 127.0.0.1:8084", Beschriftung(alle(0)).Text)
                        Assert.Equal("127.0.0.1:8084", alle(0).Bild.IP)
                        ' The same menu item swaps back, so it toggles between the two addresses.
                        tauschen.PerformClick()
                        Assert.Equal("Eingang 127.0.0.1:8081", Beschriftung(alle(0)).Text)
                        Assert.Equal("127.0.0.1:8081", alle(0).Bild.IP)
                    End Sub)
    End Sub

    <Fact>
    Sub Hardcopy_speichert_Bild_der_Kamera_in_Bilder()
        AufUIThread(Sub()
                        Vorbereiten()
                        ' Bilder is removed first so that a single file afterwards means exactly
                        ' one snapshot.
                        If Directory.Exists(Pfad("Bilder")) Then Directory.Delete(Pfad("Bilder"), True)
                        Dim kachel As CalreVia.Kamera = Kacheln(Starten())(0)
                        Klicken(kachel.Controls.Find("LblHardcopy", True)(0))
                        Dim bild As String = Assert.Single(Directory.GetFiles(Pfad("Bilder")))
                        ' The file name is the description followed by date and time digits.
                        Assert.Matches("Eingang\d{8}-\d{6}\.jpg$", bild)
                        Using b As Image = Image.FromFile(bild)
                            ' The picture comes from the server on port 8081, which draws 640 by
                            ' 480 when no other size is asked for.
                            Assert.Equal(New Size(640, 480), b.Size)
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Sub Klick_auf_Stream_oeffnet_Vergroesserung_auf_dessen_Monitor()
        AufUIThread(Sub()
                        ' Camera 2 moves to monitor 2, and camera 1 to monitor number 0, which
                        ' does not exist.
                        Vorbereiten("UPDATE Kamera SET Monitor = 2 WHERE Nummer = 2; UPDATE Kamera SET Monitor = 0 WHERE Nummer = 1;")
                        Dim alle = Kacheln(Starten())
                        ' The enlarged view opens on a mouse capture change of the stream control,
                        ' so that protected method is invoked instead of OnClick.
                        Klicken(alle(1).Bild, "OnMouseCaptureChanged")
                        Dim groß As frmGroß = Application.OpenForms.OfType(Of frmGroß).Single()
                        ' Monitor 2 is 1024 pixels wide, and 70 % of it is 716.8, which rounds to
                        ' 717.
                        Dim breite As Integer = CInt(1024 * 0.7)
                        Assert.Equal(New Size(breite, Kacheln(groß)(0).Height), groß.ClientSize)
                        Assert.Equal(breite, Kacheln(groß)(0).Width)
                        Assert.Equal(CInt((1024 - groß.Width) / 2), groß.Left)
                        Assert.Equal("127.0.0.1:8082", Kacheln(groß)(0).Bild.IP)
                        ' Monitor 0 gibt es nicht: die Vergrößerung nimmt Monitor 1.
                        groß.Dispose()
                        Klicken(alle(0).Bild, "OnMouseCaptureChanged")
                        groß = Application.OpenForms.OfType(Of frmGroß).Single()
                        ' Monitor 0 is clamped to monitor 1, 1280 wide, which gives 896.
                        Assert.Equal(CInt(1280 * 0.7), Kacheln(groß)(0).Width)
                    End Sub)
    End Sub

    <Fact>
    Sub Markieren_rahmt_die_Kachel_rot_und_wieder_schwarz()
        AufUIThread(Sub()
                        ' So bindet ein anderes Programm das Steuerelement ein (README).
                        Dim host As New Form With {.ClientSize = New Size(500, 400)}
                        Dim cam As New CalreVia.Kamera
                        ' Number 1, address, description, frame rate 10, width 400 and shown;
                        ' frmGroß passes three more arguments, which are optional here.
                        cam.Set_Parameter(1, "127.0.0.1:8081", "Eingang", 10, 400, True)
                        cam.Cam_erzeugen()
                        host.Controls.Add(cam)
                        ' IP_zuweisen comes after Controls.Add, in the same order as frmGroß uses.
                        cam.IP_zuweisen()
                        host.Show()
                        ' DoEvents lets pending paints finish before the screen is copied, so the
                        ' pixels show what was drawn.
                        Dim rahmen = Function()
                                         Application.DoEvents()
                                         Dim bmp As New Bitmap(cam.Width, cam.Height)
                                         Graphics.FromImage(bmp).CopyFromScreen(cam.PointToScreen(Point.Empty), Point.Empty, bmp.Size)
                                         ' Außenrahmen und die Grenze zwischen Hardcopy und Beschriftung.
                                         Return {bmp.GetPixel(0, cam.Height \ 2).ToArgb(), bmp.GetPixel(cam.Width \ 5, 8).ToArgb()}
                                     End Function
                        ' Unmarked, both the outer edge and the inner border are black.
                        Assert.Equal({Color.Black.ToArgb(), Color.Black.ToArgb()}, rahmen())
                        cam.Markieren(True)
                        Assert.Equal({Color.Red.ToArgb(), Color.Red.ToArgb()}, rahmen())
                        cam.Markieren(False)
                        Assert.Equal({Color.Black.ToArgb(), Color.Black.ToArgb()}, rahmen())
                    End Sub)
    End Sub

End Class
