' Holds one camera's settings taken from a data row. These cover the monitor, the number, the
' display and active flags, a primary and an optional secondary IP, description and frame rate,
' and the position and width. The constructor copies the columns into the properties. The cam
' property is not set here.
Imports System.Windows.Forms
Imports CalreVia


Public Class cKamera


    Public Property Monitor As Integer
    Public Property Nummer As Integer
    Public Property Anzeigen As Boolean
    Public Property Aktiv As Boolean
    Public Property IP As String
    Public Property Beschreibung As String
    Public Property Framerate As Integer

    Public Property IP2 As String
    Public Property Beschreibung2 As String
    Public Property Framerate2 As Integer

    Public Property x As Integer
    Public Property y As Integer
    Public Property Breite As Integer

    Public Property cam As CalreVia.Kamera

    Public Sub New(row As DataRow)

        ' These columns are converted implicitly, so each must exist and hold a non-null value
        ' that converts to the property's type, or the constructor throws.
        Me.Monitor = row.Item("Monitor")
        Me.Nummer = row.Item("Nummer")
        Me.Aktiv = row.Item("Aktiv")
        Me.Anzeigen = row.Item("Anzeigen")
        Me.IP = row.Item("IP")
        Me.Beschreibung = row.Item("Beschreibung")
        Me.Framerate = row.Item("Framerate")
        Me.x = row.Item("x")
        Me.y = row.Item("y")
        Me.Breite = row.Item("Breite")
        ' The secondary columns may be DBNull; then the property keeps its default, Nothing for
        ' IP2 and Beschreibung2 and 0 for Framerate2.
        If Not IsDBNull(row.Item("IP2")) Then
            Me.IP2 = row.Item("IP2")
        End If
        If Not IsDBNull(row.Item("Beschreibung2")) Then
            Me.Beschreibung2 = row.Item("Beschreibung2")
        End If
        If Not IsDBNull(row.Item("Framerate2")) Then
            Me.Framerate2 = row.Item("Framerate2")
        End If

    End Sub


End Class
