''' <summary>
''' Plain data holder with three Boolean flags, four Integer values and a Color, each a read-write
''' property.
''' </summary>
Public Class cStart
    Public Property MaxBSGröße As Boolean
    Public Property Vordergrund As Boolean
    Public Property Verschiebbar As Boolean
    Public Property x As Integer
    Public Property y As Integer
    Public Property Breite As Integer
    Public Property Höhe As Integer
    Public Property Backcolor As Color
End Class
