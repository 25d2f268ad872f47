Imports System.ComponentModel
Imports AxMXPEG_ACTIVEXLib
Imports System.Drawing.Drawing2D

Public Class Kamera

   Public Enum Tausch
      Wert1
      Wert2
   End Enum

   Public Sub New()
      MyBase.New()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()

   End Sub

   Public Property Nr As Integer

   Public Property Bez As String

   Public Property IP As String

   Public Property Framerate As Integer

   Public Property Bez2 As String

   Public Property IP2 As String

   Public Property Framerate2 As Integer
   '
   ' Für den Rahmen beim Ansteuern
   '
   Public Property BorderColor As Brush = Brushes.Black

   Public Property Schrift As Font

   Public WithEvents Bild As AxMXPEG_ACTIVEXLib.AxMxPEG_ActiveX

   Public Property Breite As Integer

   Public Property Höhe As Integer
   '
   ' EventHandler der anzeigt, das eine Kamera angeklickt wurde. Signal an die Steuerkonsole
   '

   Public Event BildClick(ByVal val As Integer)
   '
   ' EventHandler der anzeigt, das eine Kamera angeklickt wurde. Signal an die Steuerkonsole um diese Kamera ins HWM-Flimmern zu bringen.
   '

   Public Event LblClick(ByVal val As Integer)
   '
   ' EventHandler der anzeigt, das eine Kamera angeklickt wurde. Signal an die Steuerkonsole um ein Hardcopy der Kamera anzufertigen.
   '

   Public Event HardcopyClick(ByVal val As Integer)

   Public Property Aktiv As Boolean

   Public Tauschwert As Tausch

   Sub Set_Parameter(ByVal _Nr As Integer, ByVal _IP As String, ByVal _bez As String, ByVal _frame As Integer, ByVal _width As Integer, ByVal _anzeigen As Boolean, Optional ByVal _IP2 As String = "", Optional ByVal _Bez2 As String = "", Optional ByVal _frame2 As Integer = 0)
      Try
         ' Every new parameter set starts on the first camera, whatever was swapped before.
         Tauschwert = Tausch.Wert1
         Nr = _Nr
         IP = _IP
         Bez = _bez
         IP2 = _IP2
         Bez2 = _Bez2
         Framerate2 = _frame2
         Aktiv = _anzeigen
         Framerate = _frame
         Breite = _width

         ' Height keeps the designer's 400 to 330 ratio, so a width of 400 gives 330; the result
         ' is rounded to a whole pixel.
         Höhe = Breite * 3.3 / 4

         ' Font size is a fiftieth of the width, so 400 gives 8. Widths of 25 or less round to
         ' size 0, which the Font constructor rejects; the message is shown and the rest of the
         ' setup is skipped.
         Schrift = New Font("Arial", CInt(Breite / 50), FontStyle.Bold)
         LblBez.Font = Schrift
         LblHardcopy.Font = Schrift

         Me.Width = Breite
         Me.Height = Höhe

         LblBez.Text = Bez + " " + IP

         ' The swap menu only appears on the caption when a second camera is configured.
         If IP2 <> "" Then
            LblBez.ContextMenuStrip = ContextMenuStrip1
         End If

         Me.Refresh()

      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' Die Kamera-Objekte werden dynamisch erzeugt.
   '
   Sub Cam_erzeugen()
      ' Only builds the stream control when Aktiv is set. It must run before IP_zuweisen, which
      ' uses Bild.
      Try
         If Aktiv = True Then

            Bild = New AxMXPEG_ACTIVEXLib.AxMxPEG_ActiveX

            Bild.Location = New System.Drawing.Point(0, 0)

            Bild.Size = New System.Drawing.Size(200, 200)

            Bild.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right)

            ' The stream sits in the 95% row under the caption and spans both columns.
            TLP.Controls.Add(Bild, 0, 1)
            TLP.SetColumnSpan(Bild, 2)

            LblHardcopy.Text = "Hardcopy"


            ' The caption follows the current swap choice, so re-creating the stream keeps the
            ' camera that was swapped in.
            Select Case Tauschwert
               Case Tausch.Wert1
                  LblBez.Text = Bez + " " + IP
               Case Tausch.Wert2
                  LblBez.Text = Bez2 + " " + IP2
            End Select
            LblBez.BackColor = Color.Silver
            Me.Refresh()
         Else
            ' A red caption marks a camera that is switched off.
            LblBez.BackColor = Color.Red
         End If

      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' Die IP-Adressen werden zugewiesen.
   '
   Sub IP_zuweisen()
      Try
         If Aktiv = True Then
            ' Framerate and IP come from the pair that matches Tauschwert.
            Select Case Tauschwert
               Case Tausch.Wert1
                  Bild.Framerate = Framerate
                  Bild.EnablePopupmenu = False
                  Bild.ScaleImage = "Fill container"
                  Bild.IP = IP
               Case Tausch.Wert2
                  Bild.Framerate = Framerate2
                  Bild.EnablePopupmenu = False
                  Bild.ScaleImage = "Fill container"
                  Bild.IP = IP2
            End Select
            Aktiv = True

         End If
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' setzten der Rahmenfarbe für die Hardware-Event. Red wird in der Konsole gekapselt. 
   ' Siehe Hardware.vb new_a1add().
   '
   Sub Markieren(val As Boolean)
      Try
         Select Case val
            Case False
               BorderColor = Brushes.Black
               ' The new border brush is only used on the next paint, hence the refresh.
               Me.Refresh()
            Case True
               BorderColor = Brushes.Red
               Me.Refresh()
         End Select
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' Rahmen für Bild und die Beschriftung.
   '
   Private Sub TLP_CellPaint(sender As Object, _
    e As TableLayoutCellPaintEventArgs) Handles TLP.CellPaint
      Try

         e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
         Dim r As Rectangle = e.CellBounds

         Dim p As New Pen(BorderColor, 2)
         p.Alignment = PenAlignment.Center

         p.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
         ' The last row and column are shrunk by one pixel so their right and bottom frame edges
         ' stay inside the panel.
         If e.Row = TLP.RowCount - 1 Then
            r.Height = r.Height - 1
         End If
         If e.Column = TLP.ColumnCount - 1 Then
            r.Width = r.Width - 1
         End If

         e.Graphics.DrawRectangle(p, r)
         p.Dispose()
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' Wärend einer Verstärkung geht es nicht den Cursor auf das Bild zu bewegen.
   ' 
   Private Sub Bild_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bild.MouseCaptureChanged
      Try
         ' Raised whenever the stream control's mouse capture changes.
         RaiseEvent BildClick(Nr)
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' Zeigt die Beschriftung an. Von einer Bezeichnung zur nächsten. WERT1/WERT2 e.g Bahnhof -> Kirmes -> ...
   ' Ein Link zu einem stream. Von einer IP zur nächsten. WERT1/WERT2
   '
   Private Sub Tauschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tauschen.Click

      Try
         Select Case Tauschwert
            Case Tausch.Wert1
               LblBez.Text = Bez2 + " " + IP2

               Select Case Aktiv
                  Case False
                  Case True
                     Bild.IP = IP2
                     Bild.Refresh()
               End Select
               ' The flag flips after the stream is switched, so later calls to Cam_erzeugen and
               ' IP_zuweisen use the camera now shown.
               Tauschwert = Tausch.Wert2
            Case Tausch.Wert2
               LblBez.Text = Bez + " " + IP
               Select Case Aktiv
                  Case False
                  Case True
                     Bild.IP = IP
                     Bild.Refresh()
               End Select
               Tauschwert = Tausch.Wert1
         End Select

      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub
   '
   ' EventHandler der anzeigt, das eine Kamera angeklickt wurde. Signal an die Steuerkonsole um ein Hardcopy der Kamera anzufertigen.
   '
   Private Sub LblHardcopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblHardcopy.Click
      RaiseEvent HardcopyClick(Nr)
   End Sub
   '
   ' EventHandler der anzeigt, das eine Kamera angeklickt wurde. Dazu zählt auch die Beschriftung. klick->aktiv or nicht
   ' Signal an die Steuerkonsole um diese Kamera ins HWM-Flimmern zu bringen.
   '
   Private Sub LblBez_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblBez.Click
      Try
         ' Toggles first, then acts on the new state.
         Aktiv = Not (Aktiv)
         Select Case Aktiv
            Case False
               LblBez.BackColor = Color.Red
               ' The stream is taken out of the layout before its IP is cleared, the control
               ' disposed and the reference dropped; LblClick is only raised when switching off.
               TLP.Controls.Remove(Bild)
               Bild.IP = Nothing
               Bild.Refresh()
               Bild.Dispose()
               Bild = Nothing

               RaiseEvent LblClick(Nr)
            Case True
               ' Create first, then assign the IP, because IP_zuweisen uses Bild.
               Cam_erzeugen()
               IP_zuweisen()
         End Select
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try

   End Sub
End Class
