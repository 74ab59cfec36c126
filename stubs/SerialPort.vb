' Stand-in for System.IO.Ports.SerialPort, whose Mono version cannot run this program (the
' ReceivedBytesThreshold setter throws, DtrEnable breaks Open on a pseudo-terminal and DataReceived
' is never raised). It reads and writes the device file named by PortName as it is (line settings
' are left to the device, e.g. a pseudo-terminal made raw by socat), and raises DataReceived from a
' reader thread whenever bytes arrive. Only the members the forms use are here.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs

        Public ReadOnly Property EventType As SerialData

        Friend Sub New(ByVal eventType As SerialData)
            Me.EventType = eventType
        End Sub
    End Class

    Public Class SerialPort
        Inherits Component

        Public Event DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Public Event ErrorReceived(ByVal sender As Object, ByVal e As SerialErrorReceivedEventArgs)
        Public Event PinChanged(ByVal sender As Object, ByVal e As SerialPinChangedEventArgs)

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property DataBits As Integer = 8
        Public Property Parity As Parity = Parity.None
        Public Property StopBits As StopBits = StopBits.One
        Public Property Handshake As Handshake = Handshake.None
        Public Property DtrEnable As Boolean
        Public Property RtsEnable As Boolean
        Public Property ParityReplace As Byte = 63
        Public Property ReadBufferSize As Integer = 4096
        Public Property ReceivedBytesThreshold As Integer = 1

        Private mstrmIn As FileStream
        Private mstrmOut As FileStream
        Private ReadOnly mqueIn As New Queue(Of Byte)

        <StructLayout(LayoutKind.Sequential)>
        Private Structure PollFd
            Public fd As Integer
            Public events As Short
            Public revents As Short
        End Structure

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function poll(<[In], Out> ByVal fds As PollFd(), ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
        End Function

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return mstrmIn IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock mqueIn
                    Return mqueIn.Count
                End SyncLock
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim strmOut As New FileStream(PortName, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            Try
                mstrmIn = New FileStream(PortName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
            Catch
                strmOut.Close()
                Throw
            End Try
            mstrmOut = strmOut
            SyncLock mqueIn
                mqueIn.Clear()
            End SyncLock
            Dim reader As New Thread(AddressOf ReadLoop) With {.IsBackground = True}
            reader.Start(mstrmIn)
        End Sub

        ''' <summary>The reader thread closes the input stream once it sees the port closed.</summary>
        Public Sub Close()
            mstrmIn = Nothing
            If mstrmOut IsNot Nothing Then mstrmOut.Close()
            mstrmOut = Nothing
        End Sub

        Public Sub Write(ByVal text As String)
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim bytes As Byte() = Global.System.Text.Encoding.GetEncoding(28591).GetBytes(text)
            mstrmOut.Write(bytes, 0, bytes.Length)
            mstrmOut.Flush()
        End Sub

        Public Function Read(ByVal buffer As Char(), ByVal offset As Integer, ByVal count As Integer) As Integer
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim n As Integer = 0
            SyncLock mqueIn
                Do While n < count AndAlso mqueIn.Count > 0
                    buffer(offset + n) = ChrW(mqueIn.Dequeue())
                    n += 1
                Loop
            End SyncLock
            Return n
        End Function

        Public Function ReadByte() As Integer
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            SyncLock mqueIn
                If mqueIn.Count = 0 Then Return -1
                Return mqueIn.Dequeue()
            End SyncLock
        End Function

        ''' <summary>
        ''' Waits for input with poll, so that a closed port stops reading within 200 ms and never
        ''' takes bytes meant for the next Open.
        ''' </summary>
        Private Sub ReadLoop(ByVal state As Object)
            Dim strm As FileStream = CType(state, FileStream)
            Dim buf(4095) As Byte
            Dim fds(0) As PollFd
            fds(0).fd = strm.SafeFileHandle.DangerousGetHandle().ToInt32()
            fds(0).events = 1
            Try
                Do While strm Is mstrmIn
                    fds(0).revents = 0
                    If poll(fds, 1, 200) <= 0 OrElse strm IsNot mstrmIn Then Continue Do
                    Dim n As Integer = strm.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    SyncLock mqueIn
                        For i As Integer = 0 To n - 1
                            mqueIn.Enqueue(buf(i))
                        Next
                    End SyncLock
                    ' Raised again while the handler takes some but not all of what is waiting.
                    Dim waiting As Integer
                    Do
                        waiting = BytesToRead
                        RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs(SerialData.Chars))
                    Loop While BytesToRead > 0 AndAlso BytesToRead < waiting
                Loop
            Catch ex As IOException
            Finally
                strm.Close()
            End Try
        End Sub
    End Class

End Namespace
