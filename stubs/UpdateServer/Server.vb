' STAND-IN: a small HTTP server that stands in for the vendor's hosts (update check version.xml,
' unpaid list vliste.xml, pattern download, tutorial video), which can't be reached here.
' It listens on 127.0.0.1 at the port given on its command line and serves the files of the
' folder "www" beside it by the request's path, whatever host the request names, so the program
' reaches it as a proxy (http_proxy=http://127.0.0.1:PORT) with no address in the program changed.
' A missing file answers 404.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module Server

    Public Sub Main(ByVal args As String())
        Dim port As Integer = Integer.Parse(args(0))
        Dim wurzel As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Stand-in server on 127.0.0.1:" & port & " serving " & wurzel)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim antwort As New Threading.Thread(Sub() Beantworten(client, wurzel))
            antwort.IsBackground = True
            antwort.Start()
        Loop
    End Sub

    Private Sub Beantworten(ByVal client As TcpClient, ByVal wurzel As String)
        Using client
            Dim strom = client.GetStream()
            Dim leser As New StreamReader(strom, Encoding.ASCII)
            Dim anfrage = leser.ReadLine()
            Do While Not String.IsNullOrEmpty(leser.ReadLine())
            Loop
            If anfrage Is Nothing Then Return
            ' "GET http://host/pfad HTTP/1.1" über den Proxy, "GET /pfad HTTP/1.1" direkt
            Dim ziel = anfrage.Split(" "c)(1)
            Dim pfad = If(ziel.StartsWith("http://"), New Uri(ziel).AbsolutePath, ziel.Split("?"c)(0))
            Dim datei = Path.Combine(wurzel, Uri.UnescapeDataString(pfad).TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
            Dim inhalt As Byte() = Nothing
            If Not pfad.Contains("..") AndAlso File.Exists(datei) Then inhalt = File.ReadAllBytes(datei)
            Dim kopf = If(inhalt Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf &
                       "Content-Type: " & If(datei.EndsWith(".xml"), "text/xml", "application/octet-stream") & vbCrLf &
                       "Content-Length: " & If(inhalt Is Nothing, 0, inhalt.Length) & vbCrLf &
                       "Connection: close" & vbCrLf & vbCrLf
            Dim bytes = Encoding.ASCII.GetBytes(kopf)
            strom.Write(bytes, 0, bytes.Length)
            If inhalt IsNot Nothing Then strom.Write(inhalt, 0, inhalt.Length)
        End Using
    End Sub

End Module
