''' <summary>
''' Keeps one shared table adapter, data table and BindingSource for each of three KameraDataSet
''' tables. Connectionstring_erstellen points all three adapters at the same Jet OLE DB database.
''' DGVFormat shows and styles one grid column by name.
''' </summary>
Module modTableadapter
    'tableadapter
    Friend KameraTA As New KameraDataSetTableAdapters.KameraTableAdapter
    Friend BeschriftungTA As New KameraDataSetTableAdapters.BeschriftungTableAdapter
    Friend ParameterTA As New KameraDataSetTableAdapters.ParameterTableAdapter
    'DataTable
    Friend KameraDT As New KameraDataSet.KameraDataTable
    Friend BeschriftungDT As New KameraDataSet.BeschriftungDataTable
    Friend ParameterDT As New KameraDataSet.ParameterDataTable
    'BindingSource
    Friend KameraBS As New BindingSource
    Friend BeschriftungenBS As New BindingSource
    Friend ParameterBS As New BindingSource
    'Funktionen
    Friend Sub Connectionstring_erstellen()
        Dim cConnectionstring As String

        ' The path is built from Application.StartupPath, so kamera.mdb is looked for in the
        ' executable's folder, not the current directory.
        cConnectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & Application.StartupPath & "\kamera.mdb"
        KameraTA.Connection.ConnectionString = cConnectionstring
        BeschriftungTA.Connection.ConnectionString = cConnectionstring
        ParameterTA.Connection.ConnectionString = cConnectionstring

    End Sub
    ''' <summary>
    ''' breite is a percentage of the grid's width: breite 25 on a 400-pixel grid gives 25 / 100 *
    ''' 400 = 100 pixels.
    ''' </summary>
    Friend Sub DGVFormat(ByVal DGV As DataGridView, ByVal cBez As String, ByVal iDisplayIndex As Integer, ByVal Cellstyle As DataGridViewContentAlignment, ByVal cHeader As String, ByVal breite As Integer)
        'Formatiert alle im DataGridView sichtbaren Knoten
        Try
            With DGV.Columns
                'Bezeichnung
                .Item(cBez).Visible = True
                'Header
                .Item(cBez).HeaderText = cHeader
                'position
                .Item(cBez).DisplayIndex = iDisplayIndex
                'Cellstyle
                .Item(cBez).DefaultCellStyle.Alignment = Cellstyle
                'Breite
                .Item(cBez).Width = CInt(breite / 100 * DGV.Width)
            End With
        Catch ex As Exception
            ' Any exception, for example when no column named cBez exists, is shown to the user
            ' and the remaining settings are skipped.
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
