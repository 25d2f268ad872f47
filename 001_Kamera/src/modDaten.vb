''' <summary>
''' Program-wide shared fields: cMonitor objects in a list, cKamera objects keyed by Integer, one
''' cStart reference, and string and flag values.
''' </summary>
Module modDaten

    Public Monitore As New List(Of cMonitor)
    Public Start As cStart
    Public Verschiebbar As Boolean
    Public Kameras As New Dictionary(Of Integer, cKamera)
    Public Sprache As String
    Public Sprachindex As Integer
    Public Ascii As String
    Public Ausgabe As String
    Public Aktiv As Boolean
    Public LS As String
    Public Freigeschaltet As Boolean
End Module
