Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Stands in for the vendor's licence server, which EnterLicenseDialog.GetCodeFromNet asks for a
''' licence key. It hands out no key: it always refuses, with "Kod saknas" (code missing) for a
''' request without an ActivationCode and "Kod ej giltig" (code not valid) for one with it. It listens
''' on 127.0.0.1 at the port it is given, as the HTTP proxy that stubs/start names in http_proxy, so
''' it receives the program's request for any host.
''' </summary>
Module Program
    Sub Main(ByVal Args As String())
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(0)))
        Listener.Start()
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient()
                Dim Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream)
                Dim RequestLine As String = Reader.ReadLine()
                Do While Reader.ReadLine() <> ""
                Loop
                Dim Answer As String = If(RequestLine IsNot Nothing AndAlso RequestLine.Contains("ActivationCode="), "Kod ej giltig", "Kod saknas")
                Dim Writer As New StreamWriter(Stream)
                Writer.Write("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: " & Answer.Length & vbCrLf & vbCrLf & Answer)
                Writer.Flush()
            End Using
        Loop
    End Sub
End Module
