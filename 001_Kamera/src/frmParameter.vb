''' <summary>
''' Edits the shared parameter record. On load it fills the parameter table through modTableadapter
''' and binds the ASCII, output and active controls to it. On save it copies the values into
''' modDaten, starts or stops frmKamera's Timer1, and writes the table back through the table
''' adapter.
''' </summary>
Public Class frmParameter

    Private Sub frmParameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            modTableadapter.ParameterTA.Fill(modTableadapter.ParameterDT)
            modTableadapter.ParameterBS.DataSource = modTableadapter.ParameterDT
            ' OnPropertyChanged pushes each keystroke or check change into the BindingSource's
            ' current row at once.
            TxtASCII.DataBindings.Add("Text", modTableadapter.ParameterBS, "Ascii", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtAusgabe.DataBindings.Add("Text", modTableadapter.ParameterBS, "Ausgabe", True, DataSourceUpdateMode.OnPropertyChanged)
            CheckBoxAktiv.DataBindings.Add("Checked", modTableadapter.ParameterBS, "Aktiv", True, DataSourceUpdateMode.OnPropertyChanged)
            ' Keeps the form above other windows, including frmKamera.
            Me.TopMost = True
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try


    End Sub

    Private Sub ButSpeichern_Click(sender As Object, e As EventArgs) Handles ButSpeichern.Click
        Try
            ' modDaten is updated before the table is saved, so the new values take effect even if
            ' Update then fails.
            modDaten.Aktiv = CheckBoxAktiv.Checked
            modDaten.Ascii = TxtASCII.Text
            modDaten.Ausgabe = TxtAusgabe.Text
            ' The checkbox decides whether the main window's command-file timer runs.
            Select Case modDaten.Aktiv
                Case False

                    frmKamera.Timer1.Stop()
                Case True
                    frmKamera.Timer1.Start()

            End Select

            ' EndEdit commits the pending row edit, so Update sees the latest control values.
            modTableadapter.ParameterBS.EndEdit()
            modTableadapter.ParameterTA.Update(modTableadapter.ParameterDT)
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try


    End Sub




End Class
