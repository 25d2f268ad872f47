' Stand-in for the MxPEG ActiveX video control (AxMXPEG_ACTIVEXLib / MXPEG_ACTIVEXLib). There is no
' COM and no video here: the control paints the address of the stream it is set to, so that a
' screenshot tells which stream a tile holds. Only the members that Kamera and CalreVia call.
Namespace AxMXPEG_ACTIVEXLib

    Public Class AxMxPEG_ActiveX
        Inherits Control

        Private _IP As String

        Public Property Framerate As Integer
        Public Property EnablePopupmenu As Boolean
        Public Property ScaleImage As String

        Public Property IP As String
            Get
                Return _IP
            End Get
            Set(value As String)
                _IP = value
                Invalidate()
            End Set
        End Property

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, "MxPEG " & _IP, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace

Namespace MXPEG_ACTIVEXLib

    Public Interface _DMxPEG_ActiveX
    End Interface

End Namespace
