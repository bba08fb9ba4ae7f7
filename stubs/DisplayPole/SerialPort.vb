' Serial port stand-in for the display pole: Mono's System.IO.Ports.SerialPort cannot open a
' pseudo-terminal (it sets DTR/RTS, which a pty refuses), so this class, compiled into the program,
' takes its place. It writes what the program sends to the port name as a path: the pty link that
' displaypole.sh makes, or any file. Only the members the code calls are here.
Imports System.IO

Namespace Global.System.IO.Ports
    Public Class SerialPort
        Implements IDisposable
        Private Stream As FileStream
        Public Property PortName As String
        Public Property BaudRate As Integer
        Public Property Parity As Parity
        Public Property DataBits As Integer
        Public Property StopBits As StopBits

        Public Sub New(ByVal portName As String, ByVal baudRate As Integer, ByVal parity As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits)
            Me.PortName = portName : Me.BaudRate = baudRate : Me.Parity = parity : Me.DataBits = dataBits : Me.StopBits = stopBits
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return Stream IsNot Nothing
            End Get
        End Property

        Public Sub Open()
            If Not File.Exists(PortName) Then Throw New IOException("The port '" & PortName & "' does not exist.")
            Stream = New FileStream(PortName, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            If Stream.CanSeek Then Stream.Seek(0, SeekOrigin.End)
        End Sub

        Public Sub Write(ByVal text As String)
            If Stream Is Nothing Then Throw New InvalidOperationException("The port is closed.")
            Dim Bytes() As Byte = Global.System.Text.Encoding.ASCII.GetBytes(text)
            Stream.Write(Bytes, 0, Bytes.Length)
            Stream.Flush()
        End Sub

        Public Sub Close()
            If Stream IsNot Nothing Then Stream.Dispose()
            Stream = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
