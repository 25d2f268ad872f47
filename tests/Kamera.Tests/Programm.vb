Imports System.IO
Imports System.Threading
Imports Mono.Data.Sqlite
Imports Kamera

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Startet Kamera wie das Programm selbst: kamera.mdb aus dem mitgelieferten kamera.sql und
''' stammdaten.xml neben dem Programm, frmKamera als Standardinstanz auf einem eigenen UI-Thread.
''' </summary>
Friend Module Programm

    ''' <summary>
    ''' The camera server thread starts only once per test run and keeps listening across tests.
    ''' </summary>
    Private kameraGestartet As Boolean

    ''' <summary>Führt einen Test auf einem eigenen STA-Thread aus; My.Forms gilt je Thread.</summary>
    Sub AufUIThread(test As Action)
        ' The exception is kept and rethrown after Join, because xUnit sees only failures on the
        ' test's own thread.
        Dim fehler As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    test()
                                Catch ex As Exception
                                    fehler = ex
                                Finally
                                    ' Forms are closed even after a failure, so the next test's
                                    ' Single calls find only its own forms.
                                    AlleSchliessen()
                                End Try
                            End Sub)
        ' Windows Forms controls need a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    ''' <summary>Neue Datenbank aus kamera.sql (und optional weiterem SQL) und frische stammdaten.xml.</summary>
    Sub Vorbereiten(Optional zusätzlichesSql As String = "")
        If Not kameraGestartet Then
            ' A background thread, so the endless listener loop does not keep the process alive;
            ' ports 8081 to 8085 serve the seeded camera addresses.
            Dim stub As New Thread(Sub() Netzwerkkamera.Main({"8081", "8082", "8083", "8084", "8085"})) With {.IsBackground = True}
            stub.Start()
            kameraGestartet = True
        End If
        Dim ordner As String = Application.StartupPath
        ' The database is rebuilt for each test from the template; File.Delete does nothing if the
        ' file is missing.
        File.Delete(Path.Combine(ordner, "kamera.mdb"))
        File.Copy(Path.Combine(ordner, "Vorlage", "stammdaten.xml"), Path.Combine(ordner, "stammdaten.xml"), True)
        Using con As New SqliteConnection("Data Source=" & Path.Combine(ordner, "kamera.mdb"))
            con.Open()
            ' The whole script runs as one command, with the extra SQL appended so it can change
            ' the seeded rows.
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(ordner, "Vorlage", "kamera.sql")) & zusätzlichesSql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Kameras is module state that would otherwise carry the cameras of the previous test.
        modDaten.Kameras.Clear()
    End Sub

    ''' <summary>Schließt alle Fenster und startet frmKamera neu aus denselben Dateien.</summary>
    Function NeuStarten() As frmKamera
        AlleSchliessen()
        modDaten.Kameras.Clear()
        Return Starten()
    End Function

    Sub AlleSchliessen()
        ' ToList takes a copy first, because disposing a form changes Application.OpenForms during
        ' the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Function Starten() As frmKamera
        ' The default instance is created on first access; after it is disposed the next access
        ' builds a new one, which NeuStarten relies on.
        Dim f As frmKamera = Global.Kamera.My.MyProject.Forms.frmKamera
        f.Show()
        ' DoEvents lets Load and pending layout finish before the test inspects the form.
        Application.DoEvents()
        Return f
    End Function

    Function Kacheln(f As Form) As List(Of CalreVia.Kamera)
        Return f.Controls.OfType(Of CalreVia.Kamera).ToList()
    End Function

    Function Beschriftung(kachel As CalreVia.Kamera) As Label
        Return DirectCast(kachel.Controls.Find("LblBez", True)(0), Label)
    End Function

    ''' <summary>Ein Klick, wie ihn Windows Forms an das Steuerelement gibt.</summary>
    Sub Klicken(c As Control, Optional ereignis As String = "OnClick", Optional args As EventArgs = Nothing)
        ' Invokes the protected On method by reflection, so the event fires as it would for a real
        ' click without mouse input.
        GetType(Control).GetMethod(ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {If(args, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    Function Warten(bedingung As Func(Of Boolean), Optional sekunden As Integer = 10) As Boolean
        Dim ende As Date = Now.AddSeconds(sekunden)
        ' Polls every 50 ms while pumping messages, so timers on this thread keep running, and
        ' gives up after the given seconds.
        Do Until bedingung() OrElse Now > ende
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
        ' The condition is checked once more, so the result shows the state at the deadline.
        Return bedingung()
    End Function

    Function Abfrage(sql As String) As Object
        Using con As New SqliteConnection("Data Source=" & Pfad("kamera.mdb"))
            con.Open()
            ' A fresh connection for each query reads what the program has stored in the file.
            Return New SqliteCommand(sql, con).ExecuteScalar()
        End Using
    End Function

    Function Pfad(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

End Module
