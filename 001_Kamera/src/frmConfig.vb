''' <summary>
''' Edits the program's start settings kept in Start. On load it copies each setting into a check
''' box or text box, keeps the window on top and takes its caption from the BeschriftungDT row for
''' Sprachindex. Saving copies the controls back into Start and writes them, with the current
''' Sprache, to stammdaten.xml beside the program. IsOpen is True from Load until FormClosed. Every
''' handler catches its exceptions and shows only the message, so if a field's value is rejected,
''' the fields assigned before it stay changed in Start and nothing is written.
''' </summary>
Public Class frmConfig
    Public Property IsOpen As Boolean  'Form geöffnet oder geschlossen?

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            IsOpen = True
            CheckBoxMaxBSGröße.Checked = Start.MaxBSGröße
            CheckBoxVordergrund.Checked = Start.Vordergrund
            CheckBoxVerschiebbar.Checked = Start.Verschiebbar
            TxtBackcolor.Text = Start.Backcolor.Name
            TxtX.Text = Start.x
            TxtY.Text = Start.y
            TxtBreite.Text = Start.Breite
            TxtHöhe.Text = Start.Höhe
            ' TopMost keeps the dialog above the main window, which the settings can make topmost
            ' itself.
            TopMost = True
            Sprachwechsel()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmConfig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        IsOpen = False
    End Sub

    Private Sub ButSpeichern_Click(sender As Object, e As EventArgs) Handles ButSpeichern.Click
        Try
            ' Die Werte gelten ab dem nächsten Start, der sie aus stammdaten.xml liest.
            Start.MaxBSGröße = CheckBoxMaxBSGröße.Checked
            Start.Vordergrund = CheckBoxVordergrund.Checked
            Start.Verschiebbar = CheckBoxVerschiebbar.Checked
            ' Color.FromName does not reject unknown names, so whatever was typed is kept as the
            ' name and written back unchanged.
            Start.Backcolor = Color.FromName(TxtBackcolor.Text)
            Start.x = TxtX.Text
            Start.y = TxtY.Text
            Start.Breite = TxtBreite.Text
            Start.Höhe = TxtHöhe.Text
            Write_XML()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Sub Sprachwechsel()
        Try
            ' Sprachindex selects the language row and Einstellungen the column, so an index
            ' outside BeschriftungDT.Rows ends in the message box.
            Me.Text = BeschriftungDT.Rows(Sprachindex).Item("Einstellungen").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Schreibt stammdaten.xml neben das Programm, in der Reihenfolge, in der frmKamera.Read_XML
    ''' liest; die Kinder von Startposition und Startgröße werden dort nach Position gelesen.
    ''' </summary>
    Sub Write_XML()
        Try
            ' Create replaces any existing stammdaten.xml, and the Using block closes the root
            ' element's document and the file.
            Using w As Xml.XmlWriter = Xml.XmlWriter.Create(Application.StartupPath & "\stammdaten.xml", New Xml.XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("Stammdaten")
                w.WriteElementString("Sprache", Sprache)
                ' Booleans go out through ToString as True or False, the same form the start tests
                ' write into the file.
                w.WriteElementString("MaxBildschirmgröße", Start.MaxBSGröße.ToString)
                w.WriteElementString("Vordergrund", Start.Vordergrund.ToString)
                w.WriteElementString("Backcolor", Start.Backcolor.Name)
                w.WriteElementString("Verschiebbar", Start.Verschiebbar.ToString)
                w.WriteStartElement("Startposition")
                w.WriteElementString("x", Start.x.ToString)
                w.WriteElementString("y", Start.y.ToString)
                w.WriteEndElement()
                w.WriteStartElement("Startgröße")
                w.WriteElementString("width", Start.Breite.ToString)
                w.WriteElementString("height", Start.Höhe.ToString)
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
