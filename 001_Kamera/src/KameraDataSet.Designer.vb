Option Strict Off
Option Explicit On

Imports Mono.Data.Sqlite

'Typisiertes DataSet für kamera.mdb: nur die Tabellen, Spalten und Adapter, die das Programm aufruft.
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class KameraDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class KameraDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Kamera")
            Spalten(Me, GetType(Integer), "Monitor", "Nummer")
            Spalten(Me, GetType(Boolean), "Aktiv", "Anzeigen")
            Spalten(Me, GetType(String), "IP", "Beschreibung")
            Spalten(Me, GetType(Integer), "Framerate", "x", "y", "Breite")
            Spalten(Me, GetType(String), "IP2", "Beschreibung2")
            Spalten(Me, GetType(Integer), "Framerate2")
        End Sub
    End Class

    Partial Public Class BeschriftungDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Beschriftung")
            Spalten(Me, GetType(String), "Sprache", "frmKameraTitel", "Beenden", "Daten", "Einstellungen", "Sprachen", "Deutsch", "Englisch", "Französisch",
                    "Monitor", "Nummer", "IP", "Beschreibung", "Framerate", "Anzeigen", "dgvBreite")
        End Sub
    End Class

    Partial Public Class ParameterDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Parameter")
            Spalten(Me, GetType(String), "Ascii", "Ausgabe")
            Spalten(Me, GetType(Boolean), "Aktiv", "Freigeschaltet")
        End Sub
    End Class

    'Jede Tabelle beginnt mit dem Schlüssel ID; neue Zeilen zählen bis zum Speichern rückwärts.
    Private Shared Sub Spalten(tabelle As DataTable, typ As Type, ParamArray namen As String())
        If tabelle.Columns.Count = 0 Then
            tabelle.Columns.Add(New DataColumn("ID", GetType(Integer)) With {.AutoIncrement = True, .AutoIncrementSeed = -1, .AutoIncrementStep = -1})
            tabelle.PrimaryKey = {tabelle.Columns(0)}
        End If
        For Each name As String In namen
            tabelle.Columns.Add(name, typ)
        Next
    End Sub
End Class

Namespace KameraDataSetTableAdapters

    'Gemeinsamer Teil der TableAdapter: eine SQLite-Verbindung, Fill leert die Tabelle zuerst
    '(ClearBeforeFill), Update schreibt neue, geänderte und gelöschte Zeilen mit Parametern.
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class TableAdapterBasis
        Inherits Global.System.ComponentModel.Component

        Private ReadOnly _tabelle As String
        Private _connection As SqliteConnection

        Protected Sub New(tabelle As String)
            _tabelle = tabelle
        End Sub

        Friend ReadOnly Property Connection() As SqliteConnection
            Get
                If _connection Is Nothing Then
                    _connection = New SqliteConnection(Global.Kamera.My.MySettings.Default.KameraConnectionString)
                End If
                Return _connection
            End Get
        End Property

        Public Function Fill(dataTable As DataTable) As Integer
            Return Füllen(dataTable, New SqliteCommand("SELECT * FROM " & _tabelle & " ORDER BY ID", Connection))
        End Function

        Protected Function Füllen(dataTable As DataTable, befehl As SqliteCommand) As Integer
            dataTable.Clear()
            Return New SqliteDataAdapter(befehl).Fill(dataTable)
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            Dim namen As String() = (From c As DataColumn In dataTable.Columns Where c.ColumnName <> "ID" Select c.ColumnName).ToArray()
            Dim adapter As New SqliteDataAdapter
            adapter.InsertCommand = Befehl("INSERT INTO " & _tabelle & " (" & String.Join(", ", namen) & ") VALUES (@" & String.Join(", @", namen) & ")", namen)
            adapter.UpdateCommand = Befehl("UPDATE " & _tabelle & " SET " & String.Join(", ", namen.Select(Function(n) n & " = @" & n)) & " WHERE ID = @ID", namen.Concat({"ID"}))
            adapter.DeleteCommand = Befehl("DELETE FROM " & _tabelle & " WHERE ID = @ID", {"ID"})
            Return adapter.Update(dataTable)
        End Function

        Private Function Befehl(sql As String, namen As IEnumerable(Of String)) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, Connection)
            For Each name As String In namen
                cmd.Parameters.Add(New SqliteParameter("@" & name) With {.SourceColumn = name,
                    .SourceVersion = If(name = "ID", DataRowVersion.Original, DataRowVersion.Current)})
            Next
            Return cmd
        End Function
    End Class

    Partial Public Class KameraTableAdapter
        Inherits TableAdapterBasis

        Public Sub New()
            MyBase.New("Kamera")
        End Sub

        Public Function FillByaktiv(dataTable As KameraDataSet.KameraDataTable) As Integer
            Dim befehl As New SqliteCommand("SELECT * FROM Kamera WHERE Aktiv = @Aktiv ORDER BY ID", Connection)
            befehl.Parameters.AddWithValue("@Aktiv", True)
            Return Füllen(dataTable, befehl)
        End Function
    End Class

    Partial Public Class BeschriftungTableAdapter
        Inherits TableAdapterBasis

        Public Sub New()
            MyBase.New("Beschriftung")
        End Sub
    End Class

    Partial Public Class ParameterTableAdapter
        Inherits TableAdapterBasis

        Public Sub New()
            MyBase.New("Parameter")
        End Sub
    End Class
End Namespace
