' Main camera window: on load it reads parameters from database tables and display settings from
' stammdaten.xml, places one camera control per camera row across the attached monitors, and
' applies captions in the chosen language. The load order matters: monitors are recorded before
' the XML settings and camera placement use them, and Read_XML sets Sprachindex and the Start
' values that Sprachwechsel and the background colour read afterwards. When the Aktiv parameter is
' on, a timer polls for a command file at the Ascii path. Each file it finds is read, deleted and
' turned into a JPEG snapshot, fetched over HTTP from the camera host the file names. Camera
' controls raise click events that open a larger view or save a snapshot into the Bilder folder.
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Drawing


Public Class frmKamera

    Private Sub frmKamera_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try

            start_sub()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Sub start_sub()
        Try

            ' Start must exist before Read_XML fills it, and LocationChanged does nothing while
            ' Start is Nothing, so this assignment has to come first.
            Start = New cStart

            Connectionstring_erstellen()

            ' Only row 0 of ParameterDT is read below, so an empty parameter table throws there
            ' and the catch ends start_sub before the XML, captions and cameras are set up.
            ParameterTA.Fill(ParameterDT)
            BeschriftungTA.Fill(BeschriftungDT)
            KameraTA.Fill(KameraDT)

            Dim screens As Screen() = Screen.AllScreens

            ' GetUpperBound(0) is the last index, so the loop visits every screen; each cMonitor
            ' gets the 1-based number i + 1, the same numbering that camera rows use in their
            ' Monitor field.
            Dim index As Integer = screens.GetUpperBound(0)
            Monitore.Clear()

            For i As Integer = 0 To index
                Monitore.Add(New cMonitor(screens(i).WorkingArea.Width, screens(i).WorkingArea.Height, i + 1, screens(i).Bounds.Left, screens(i).Bounds.Right, screens(i).Bounds.Top, screens(i).Bounds.Bottom))
            Next

            ' Ascii is the full path of the command file the timer polls; Ausgabe is a prefix
            ' placed directly before generated file names, so it needs a trailing separator to act
            ' as a folder.
            Ascii = ParameterDT.Rows(0).Item("Ascii").ToString
            Ausgabe = ParameterDT.Rows(0).Item("Ausgabe").ToString
            Aktiv = ParameterDT.Rows(0).Item("Aktiv")

            Freigeschaltet = ParameterDT.Rows(0).Item("Freigeschaltet")

            ' Without activation the Parameter menu item is hidden and polling is forced off,
            ' whatever Aktiv says.
            If Freigeschaltet = False Then
                Parameter.Visible = False
                Aktiv = False
            End If

            If Aktiv = True Then
                Timer1.Start()
            End If

            Read_XML()
            Sprachwechsel()
            Kameras_erstellen()
            Me.BackColor = Start.Backcolor



        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub Kamera_Click(sender As Object, e As EventArgs)
        Try
            Dim bl As Object = Monitore 'Debug-Stop
            Dim cam As MXPEG_ACTIVEXLib._DMxPEG_ActiveX = DirectCast(sender, MXPEG_ACTIVEXLib._DMxPEG_ActiveX)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Detaches each camera control from the form, drops its reference, then empties Kameras;
    ''' Kameras_erstellen adds entries without clearing, so this must run before the cameras are
    ''' built again or the same Nummer would be added twice.
    ''' </summary>
    Sub Kameras_löschen()

        For Each a As KeyValuePair(Of Integer, cKamera) In Kameras

            Controls.Remove(a.Value.cam)
            a.Value.cam = Nothing

        Next
        Kameras.Clear()

    End Sub

    Sub Kameras_erstellen()

        Try
            ' füllt zuerst die DataSource

            KameraTA.FillByaktiv(KameraDT)

            'erstellt zuerst die Instanz von class Kameras
            For i As Integer = 0 To KameraDT.Rows.Count - 1
                ' Cameras are keyed by the Nummer column; as with any dictionary, a repeated
                ' Nummer makes Add throw, which lands in the catch before any control is created.
                Kameras.Add(KameraDT.Rows(i).Item("Nummer"), New cKamera(KameraDT.Rows(i)))

            Next
            'fügt eine Videokamera in jedem Objekt ein

            Dim cam As CalreVia.Kamera
            Dim d As Integer

            For Each kv As KeyValuePair(Of Integer, cKamera) In Kameras

                cam = New CalreVia.Kamera
                ' The control is stored on its cKamera entry so Kameras_löschen and the IP pass
                ' below can reach it through Kameras.
                kv.Value.cam = cam
                'Add Parameter to cKamera
                cam.Set_Parameter(kv.Value.Nummer, kv.Value.IP, kv.Value.Beschreibung, kv.Value.Framerate, kv.Value.Breite, kv.Value.Anzeigen, kv.Value.IP2, kv.Value.Beschreibung2, kv.Value.Framerate2)
                cam.Cam_erzeugen()

                ' The offset is the sum of the widths of the monitors to the left that exist. With
                ' widths 1920 and 1280, monitor 3 gives d = 3200, so x = 100 lands at 3300; a
                ' monitor number below 2 gives 0.
                d = 0
                ' Math.Min keeps the index within Monitore when a camera names a monitor number
                ' higher than the screens present.
                For m As Integer = 0 To Math.Min(kv.Value.Monitor - 1, Monitore.Count) - 1
                    d += Monitore(m).Width
                Next
                ' Adding MS.Height moves every camera below the menu strip, so y = 0 sits just
                ' under the menu.
                cam.Location = New Point(kv.Value.x + d, kv.Value.y + MS.Height)

                ' The events pass back a camera number: a picture click opens the large view, a
                ' hardcopy click saves a snapshot through a Kameras lookup, and label clicks go to
                ' an empty handler.
                AddHandler cam.BildClick, AddressOf Me.Lbl
                AddHandler cam.LblClick, AddressOf Me.Lbl2
                AddHandler cam.HardcopyClick, AddressOf Me.Hardcopy
                Me.Controls.Add(cam)

            Next

            ' IP addresses are assigned in a separate pass, only once every camera control has
            ' been created, placed and added to the form.
            For Each kv As KeyValuePair(Of Integer, cKamera) In Kameras
                kv.Value.cam.IP_zuweisen()
            Next

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub


    Sub Lbl(ByVal nr As Integer)

        frmGroß.Start_form(nr)

    End Sub

    Sub Lbl2(ByVal nr As Integer)


    End Sub

    Private Sub Beenden_Click(sender As Object, e As EventArgs) Handles Beenden.Click

        Try


            ' The settings are written back to XML before the window is disposed.
            frmConfig.Write_XML()
            Me.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Daten_Click(sender As Object, e As EventArgs) Handles Daten.Click
        Try

            frmDB.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Einstellungen_Click(sender As Object, e As EventArgs) Handles Einstellungen.Click
        Try

            frmConfig.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Every lookup expects its node to exist, so a missing element throws on InnerText and the
    ''' catch skips all remaining settings, including the window bounds and the language index.
    ''' </summary>
    Private Sub Read_XML()
        Try
            Dim strPath As String
            Dim doc As Xml.XmlDocument = New Xml.XmlDocument
            Dim childs As Xml.XmlNode
            Dim node As Xml.XmlNode


            strPath = System.Windows.Forms.Application.StartupPath
            strPath = strPath & "\stammdaten.xml"
            doc.Load(strPath)
            Dim RootNode As Xml.XmlNode = doc.DocumentElement

            node = RootNode.SelectSingleNode("Sprache")
            Sprache = node.InnerText


            node = RootNode.SelectSingleNode("MaxBildschirmgröße")
            Start.MaxBSGröße = node.InnerText

            node = RootNode.SelectSingleNode("Vordergrund")
            Start.Vordergrund = CType(node.InnerText, Boolean)

            node = RootNode.SelectSingleNode("Backcolor")
            Start.Backcolor = Color.FromName(node.InnerText)

            node = RootNode.SelectSingleNode("Verschiebbar")
            Start.Verschiebbar = CType(node.InnerText, Boolean)

            node = RootNode.SelectSingleNode("Startposition")

            ' Startposition and Startgröße are read by child position, not by name: the first
            ' child is x or width, the second y or height.
            childs = node.ChildNodes(0)
            Start.x = childs.InnerText

            childs = node.ChildNodes(1)
            Start.y = childs.InnerText

            node = RootNode.SelectSingleNode("Startgröße")

            childs = node.ChildNodes(0)
            Start.Breite = childs.InnerText

            childs = node.ChildNodes(1)
            Start.Höhe = childs.InnerText

            ' When MaxBSGröße is True, the window spans the summed widths of up to four monitors
            ' at the height of the first; monitors 1920 and 1280 wide give a width of 3200. With
            ' more than four monitors no bounds are set.
            Select Case Start.MaxBSGröße
                Case False
                    Me.SetBounds(Start.x, Start.y, Start.Breite, Start.Höhe)
                Case True
                    Select Case Monitore.Count
                        Case 1
                            Me.SetBounds(0, 0, Monitore(0).Width, Monitore(0).Height)
                        Case 2
                            Me.SetBounds(0, 0, Monitore(0).Width + Monitore(1).Width, Monitore(0).Height)
                        Case 3
                            Me.SetBounds(0, 0, Monitore(0).Width + Monitore(1).Width + Monitore(2).Width, Monitore(0).Height)
                        Case 4
                            Me.SetBounds(0, 0, Monitore(0).Width + Monitore(1).Width + Monitore(2).Width + Monitore(3).Width, Monitore(0).Height)

                    End Select
            End Select

            ' Only True changes TopMost and Verschiebbar; False leaves their current values as
            ' they are.
            Select Case Start.Vordergrund
                Case True
                    Me.TopMost = True
            End Select

            Select Case Start.Verschiebbar
                Case True
                    Verschiebbar = True
            End Select

            ' Sprachindex selects the BeschriftungDT row in Sprachwechsel; any other Sprache text
            ' leaves the index unchanged.
            Select Case Sprache
                Case "Deutsch"
                    Sprachindex = 0

                Case "Englisch"
                    Sprachindex = 1

                Case "Französisch"

                    Sprachindex = 2
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Once Start exists, the window snaps back whenever it moves. A fixed window returns to its
    ''' stored bounds, a movable one stays where it was dragged, and a full-span window returns to
    ''' the origin for one or two monitors; with three or more monitors this handler sets nothing.
    ''' </summary>
    Private Sub frmKamera_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        Try
            If IsNothing(Start) = False Then

                Select Case Start.MaxBSGröße
                    Case False

                        Select Case Start.Verschiebbar
                            Case False
                                Me.SetBounds(Start.x, Start.y, Start.Breite, Start.Höhe)
                            Case True
                        End Select

                    Case True
                        Select Case Monitore.Count
                            Case 1
                                Me.SetBounds(0, 0, Monitore(0).Width, Monitore(0).Height)
                            Case 2
                                Me.SetBounds(0, 0, Monitore(0).Width + Monitore(1).Width, Monitore(0).Height)
                        End Select

                End Select

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick handles at most one command file: all its lines are read, the file is deleted, and
    ''' the line count decides what is saved.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim Textliste As List(Of String)
            Dim datei As System.IO.FileStream
            Dim Reader As System.IO.StreamReader
            Dim Befehl As String


            If Check_Datei_vorhanden() = True Then

                Befehl = ""

                Textliste = New List(Of String)

                datei = New System.IO.FileStream(Ascii, IO.FileMode.Open, IO.FileAccess.Read)
                Reader = New System.IO.StreamReader(datei)

                Reader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

                Do Until Reader.Peek = -1
                    Textliste.Add(Reader.ReadLine)

                Loop

                Reader.Close()
                datei.Close()

                LS = ""

                ' The file is deleted before the command runs, so a failing download is not
                ' retried on the next tick.
                System.IO.File.Delete(Ascii)

                ' One line: spaces are stripped and the rest is used as the camera host with no
                ' caption, saved as Ausgabe plus a DDMMYYYY-hhmmss timestamp, so two commands in
                ' the same second write the same file. Two lines: the second line is both caption
                ' and file name, and the image is saved only when Liegt_in_Ausgabe accepts the
                ' resulting path. An empty file, or one with three or more lines, is deleted
                ' without a snapshot.
                Select Case Textliste.Count
                    Case 1
                        Befehl = Textliste(0).Replace(" ", "")

                        Bild_speichern(Befehl, LS, Ausgabe & Now.Day.ToString("00") & Now.Month.ToString("00") & Now.Year.ToString() & "-" & Now.Hour.ToString("00") & Now.Minute.ToString("00") & Now.Second.ToString("00") & ".jpg")

                    Case 2
                        Befehl = Textliste(0).Replace(" ", "")
                        LS = Textliste(1)
                        If Liegt_in_Ausgabe(Ausgabe & LS & ".jpg") Then
                            Bild_speichern(Befehl, LS, Ausgabe & LS & ".jpg")
                        End If
                    Case Else


                End Select

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Deutsch_Click(sender As Object, e As EventArgs) Handles Deutsch.Click

        Try

            Sprache = "Deutsch"
            Sprachindex = 0
            Sprachwechsel()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Englisch_Click(sender As Object, e As EventArgs) Handles Englisch.Click

        Try

            Sprache = "Englisch"
            Sprachindex = 1
            Sprachwechsel()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Französisch_Click(sender As Object, e As EventArgs) Handles Französisch.Click

        Try

            Sprache = "Französisch"
            Sprachindex = 2
            Sprachwechsel()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' BeschriftungDT rows must be ordered German, English, French to match Sprachindex 0 to 2, and
    ''' menu items are found by their Name. Open frmDB and frmConfig are relabelled too, so every
    ''' open window shows the same language.
    ''' </summary>
    Sub Sprachwechsel()

        Try


            Me.Text = BeschriftungDT.Rows(Sprachindex).Item("frmKameraTitel").ToString
            MS.Items.Item("Beenden").Text = BeschriftungDT.Rows(Sprachindex).Item("Beenden").ToString
            MS.Items.Item("Daten").Text = BeschriftungDT.Rows(Sprachindex).Item("Daten").ToString
            MS.Items.Item("Einstellungen").Text = BeschriftungDT.Rows(Sprachindex).Item("Einstellungen").ToString
            MS.Items.Item("Spracheitem").Text = BeschriftungDT.Rows(Sprachindex).Item("Sprachen").ToString

            Deutsch.Text = BeschriftungDT.Rows(Sprachindex).Item("Deutsch").ToString
            Englisch.Text = BeschriftungDT.Rows(Sprachindex).Item("Englisch").ToString
            Französisch.Text = BeschriftungDT.Rows(Sprachindex).Item("Französisch").ToString

            If frmDB.IsOpen = True Then
                frmDB.Sprachwechsel()
            End If

            If frmConfig.IsOpen = True Then
                frmConfig.Sprachwechsel()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The ip argument is the camera host; the image is fetched, decoded and re-encoded as JPEG
    ''' into dateiname. The Bilder folder under the program folder is created on every call, even
    ''' when dateiname points elsewhere, as it does for timer commands. Any network, decode or file
    ''' error ends in a message box.
    ''' </summary>
    Private Sub Bild_speichern(ByVal ip As String, ByVal text As String, ByVal dateiname As String)

        Try

            If (System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Bilder") = False) Then
                System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Bilder")
            End If

            Dim request As HttpWebRequest
            Dim path As String
            ' The query string passes the size, quality and the escaped caption text to the
            ' camera's image CGI.
            path = "http://" & ip & "/cgi-bin/image.jpg?size=640x480&quality=80&date=5&print=" & Uri.EscapeDataString(text)

            request = WebRequest.Create(path)
            Using response As HttpWebResponse = request.GetResponse
                Using newImage As Image = Image.FromStream(response.GetResponseStream)
                    ' Saved through a stream, so the file name goes through managed file access.
                    Using datei As IO.Stream = IO.File.Create(dateiname)
                        newImage.Save(datei, ImageFormat.Jpeg)
                    End Using
                End Using
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks that dateiname resolves inside the folder of Ausgabe. Appending "_" before
    ''' GetFullPath makes GetDirectoryName return Ausgabe itself when it ends in a separator, and
    ''' its parent when it is a name prefix: "D:\out\" gives "D:\out", and "D:\out\cam" also gives
    ''' "D:\out".
    ''' </summary>
    Private Function Liegt_in_Ausgabe(ByVal dateiname As String) As Boolean
        Dim basis As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Ausgabe & "_"))
        ' The trailing separator stops a sibling such as "D:\outer\x.jpg" from passing the prefix
        ' test against "D:\out". GetFullPath on the target resolves ".." segments before the
        ' case-insensitive comparison.
        If Not basis.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            basis &= System.IO.Path.DirectorySeparatorChar
        End If
        Dim ziel As String = System.IO.Path.GetFullPath(dateiname)
        Return ziel.StartsWith(basis, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' If the catch runs, the function ends without a Return and yields False.
    ''' </summary>
    Private Function Check_Datei_vorhanden() As Boolean
        Try

            If System.IO.File.Exists(Ascii) Then
                Return True

            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Sub Parameter_Click(sender As Object, e As EventArgs) Handles Parameter.Click
        Try
            frmParameter.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub


    Private Sub Kameraumschaltung_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Saves a snapshot of camera nr into the Bilder folder, named by its Beschreibung plus a
    ''' DDMMYYYY-hhmmss timestamp and captioned with the same text. An unknown nr throws on the
    ''' Kameras lookup and is dropped silently here; download errors are reported inside
    ''' Bild_speichern.
    ''' </summary>
    Sub Hardcopy(ByVal nr As Integer)
        Try

            Dim ka As cKamera
            ka = Kameras(nr)

            Bild_speichern(ka.IP, ka.Beschreibung, Application.StartupPath & "\Bilder\" & ka.Beschreibung & Now.Day.ToString("00") & Now.Month.ToString("00") & Now.Year.ToString() & "-" & Now.Hour.ToString("00") & Now.Minute.ToString("00") & Now.Second.ToString("00") & ".jpg")

        Catch ex As Exception

        End Try
    End Sub
End Class
