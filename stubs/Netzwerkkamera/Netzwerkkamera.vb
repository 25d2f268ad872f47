' Stand-in for a network camera's picture CGI. Listens on 127.0.0.1 at each port given on the
' command line and answers /cgi-bin/image.jpg?size=WxH&print=TEXT with a JPEG of that size that
' shows the print text, the port and the time, drawn anew for each request.
Imports System.Drawing.Imaging
Imports System.Net

Public Module Netzwerkkamera

    Sub Main(args As String())
        Dim listener As New HttpListener
        For Each port As String In args
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        Next
        listener.Start()
        Console.WriteLine("Kamera-Stand-in auf 127.0.0.1:" & String.Join(", ", args))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Antworten(context)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Antworten(context As HttpListenerContext)
        If context.Request.Url.AbsolutePath <> "/cgi-bin/image.jpg" Then
            context.Response.StatusCode = 404
            Return
        End If
        Dim größe As String() = (If(context.Request.QueryString("size"), "640x480")).Split("x"c)
        Using bild As New Bitmap(CInt(größe(0)), CInt(größe(1)))
            Using g As Graphics = Graphics.FromImage(bild)
                g.Clear(Color.SteelBlue)
                g.DrawString(context.Request.QueryString("print") & vbCrLf & "Port " & context.Request.Url.Port & vbCrLf & Now.ToString("dd.MM.yyyy HH:mm:ss"),
                             New Font("Arial", 20, FontStyle.Bold), Brushes.White, 10, 10)
            End Using
            Dim jpeg As New IO.MemoryStream
            bild.Save(jpeg, ImageFormat.Jpeg)
            context.Response.ContentType = "image/jpeg"
            jpeg.WriteTo(context.Response.OutputStream)
        End Using
    End Sub

End Module
