' SMS gateway stand-in: a tiny HTTP listener on 127.0.0.1 that answers the gateway requests of
' AutoVoucherNo.SendSMS (ReqType=send -> "Text100", the code's success answer) and GetSMSBalance
' (ReqType=balance -> a fixed balance). Every request is appended, with its query values, to the
' log file, so a test can see which messages went out. Nothing leaves this machine.
' Usage: mono SmsGateway.exe [port=8765] [logfile=sms-gateway.log]   (stops on Ctrl+C or kill)
Imports System.IO
Imports System.Net
Imports System.Text

Module Program
    Sub Main(ByVal args() As String)
        Dim Port As String = If(args.Length > 0, args(0), "8765")
        Dim LogFile As String = If(args.Length > 1, args(1), "sms-gateway.log")
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        Console.WriteLine("SMS gateway stand-in on http://127.0.0.1:" & Port & "/ logging to " & LogFile)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Query = Context.Request.QueryString
            Dim Answer As String
            Select Case LCase(Query("ReqType") & "")
                Case "send" : Answer = "Text100"
                Case "balance" : Answer = "1000"
                Case Else : Answer = "Text101"
            End Select
            Dim Line As New StringBuilder(Format(Now, "yyyy-MM-dd HH:mm:ss"))
            For Each Key As String In Query.AllKeys
                If Key <> "ClientPassword" Then Line.Append(vbTab & Key & "=" & Query(Key))
            Next
            Line.Append(vbTab & "-> " & Answer)
            File.AppendAllText(LogFile, Line.ToString() & Environment.NewLine)
            Dim Body() As Byte = Encoding.UTF8.GetBytes(Answer)
            Context.Response.ContentType = "text/plain"
            Context.Response.ContentLength64 = Body.Length
            Context.Response.OutputStream.Write(Body, 0, Body.Length)
            Context.Response.Close()
        Loop
    End Sub
End Module
