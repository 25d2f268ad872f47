Imports System.IO
Imports Xunit
Imports Kamera

''' <summary>
''' Tests the parameter feature, which the database must enable: the frmParameter form and Timer1,
''' which carries out a command file.
''' </summary>
Public Class ParameterTests

    ' Die Freischaltung gilt nur in der eigenen Kopie der Datenbank dieses Tests.
    Private Shared Function Freigeschaltet(aktiv As Integer) As String
        ' Ascii points at befehl.txt and Ausgabe at a folder with a trailing backslash, both
        ' beside the test program; aktiv decides whether the timer runs at start.
        Return "UPDATE Parameter SET Freigeschaltet = 1, Aktiv = " & aktiv & ", Ascii = '" & Pfad("befehl.txt") & "', Ausgabe = '" & Pfad("Ausgabe") & "\';"
    End Function

    <Fact>
    Sub Parameter_zeigen_speichern_und_Timer_schalten()
        AufUIThread(Sub()
                        Vorbereiten(Freigeschaltet(0))
                        Dim f As frmKamera = Starten()
                        ' With Freigeschaltet set, the Parameter menu item is shown.
                        Assert.True(f.Parameter.Visible)
                        f.Parameter.PerformClick()
                        Dim p As frmParameter = Application.OpenForms.OfType(Of frmParameter).Single()
                        Assert.Equal(Pfad("befehl.txt"), p.TxtASCII.Text)
                        Assert.Equal(Pfad("Ausgabe") & "\", p.TxtAusgabe.Text)
                        Assert.False(p.CheckBoxAktiv.Checked)
                        p.TxtASCII.Text = Pfad("neu.txt")
                        p.CheckBoxAktiv.Checked = True
                        p.ButSpeichern.PerformClick()
                        ' Saving with Aktiv ticked starts Timer1 at once, without a restart.
                        Assert.True(f.Timer1.Enabled)
                        Assert.Equal(Pfad("neu.txt"), Abfrage("SELECT Ascii FROM Parameter"))
                        Assert.True(Abfrage("SELECT Aktiv FROM Parameter"))
                        p.CheckBoxAktiv.Checked = False
                        p.ButSpeichern.PerformClick()
                        ' Unticking and saving stops the timer again and stores the change.
                        Assert.False(f.Timer1.Enabled)
                        Assert.False(Abfrage("SELECT Aktiv FROM Parameter"))
                    End Sub)
    End Sub

    <Fact>
    Sub Befehlsdatei_speichert_Bilder_nur_im_Ausgabeordner()
        AufUIThread(Sub()
                        Vorbereiten(Freigeschaltet(1))
                        Dim befehl As String = Pfad("befehl.txt")
                        If Directory.Exists(Pfad("Ausgabe")) Then Directory.Delete(Pfad("Ausgabe"), True)
                        Directory.CreateDirectory(Pfad("Ausgabe"))
                        Dim f As frmKamera = Starten()
                        Assert.True(f.Timer1.Enabled)
                        ' Writes the command file and waits until it is gone, which shows the
                        ' timer has taken and handled it.
                        Dim ausführen = Sub(zeilen As String)
                                            File.WriteAllText(befehl, zeilen)
                                            Assert.True(Warten(Function() Not File.Exists(befehl)))
                                        End Sub
                        ' With only the address line, the picture is named from date and time.
                        ausführen("127.0.0.1:8081" & vbCrLf)
                        Assert.True(Warten(Function() Directory.GetFiles(Pfad("Ausgabe")).Length = 1))
                        Assert.Matches("Ausgabe/\d{8}-\d{6}\.jpg$", Directory.GetFiles(Pfad("Ausgabe"))(0))
                        ' A second line gives the file name, so this saves Tor.jpg.
                        ausführen("127.0.0.1:8082" & vbCrLf & "Tor")
                        Assert.True(File.Exists(Path.Combine(Pfad("Ausgabe"), "Tor.jpg")))
                        ' Eine Beschriftung, die aus dem Ausgabeordner führt, speichert nichts;
                        ' eine andere Zeilenzahl wird verworfen.
                        ausführen("127.0.0.1:8082" & vbCrLf & "..\x")
                        ausführen("127.0.0.1:8082" & vbCrLf & "Tor2" & vbCrLf & "mehr")
                        ' ..\x would put x.jpg in the folder above Ausgabe, where this test looks
                        ' for it.
                        Assert.False(File.Exists(Pfad("x.jpg")))
                        ' Only the two earlier pictures exist; the three-line file was removed
                        ' without saving anything.
                        Assert.Equal(2, Directory.GetFiles(Pfad("Ausgabe")).Length)
                    End Sub)
    End Sub

End Class
