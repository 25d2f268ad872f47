''' <summary>
''' Stores one monitor's number, size and edge coordinates exactly as passed to the constructor.
''' </summary>
Public Class cMonitor


    Public Property Nummer As Integer
    Public Property Width As Integer
    Public Property Height As Integer
    Public Property Left As Integer
    Public Property Right As Integer
    Public Property Top As Integer
    Public Property Bottom As Integer
    ''' <summary>
    ''' Values are not cross-checked: Width and Height are stored independently of Right minus Left
    ''' and Bottom minus Top.
    ''' </summary>
    Public Sub New(lwidth As Integer, lheight As Integer, lnummer As Integer, lleft As Integer, lright As Integer, ltop As Integer, lbottom As Integer)
        Try
            Me.Left = lleft
            Me.Right = lright
            Me.Top = ltop
            Me.Bottom = lbottom
            Me.Width = lwidth
            Me.Height = lheight
            Me.Nummer = lnummer


        Catch ex As Exception
            MsgBox(ex.Message())
        End Try


    End Sub
End Class
