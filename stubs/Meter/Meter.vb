' Meter stand-in: plays a K4xxx weather meter on standard input and output, for socat to put on a
' pseudo-terminal (socat pty,raw,echo=0,link=/dev/ttyUSB0 EXEC:"mono Meter.exe K4500").
' Commands end in CR; replies end in the prompt "> ". It keeps its own clock (seconds since
' 2000/1/1 00:00:00), makes readings that change with time, and logs one every LogSeconds.
' Usage: Meter.exe [model] [clock offset in seconds]   e.g. Meter.exe K4400 -7
Imports System.IO
Imports System.Text

Module Meter
    Const LogSeconds As Integer = 10
    ReadOnly Epoch As New DateTime(2000, 1, 1)
    ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Dim mstrModel As String = "K4500"
    Dim mdblOffset As Double = 0
    Dim mRandom As New Random()
    ReadOnly mLog As New List(Of String)
    Dim mlngLogged As Long
    Dim mOut As Stream

    ' Columns of each model: title, unit, and a function of the meter's clock for the value.
    Dim mColumns As New List(Of Tuple(Of String, String, Func(Of Double, String)))

    Function Wave(ByVal mean As Double, ByVal amp As Double, ByVal period As Double, ByVal fmt As String) As Func(Of Double, String)
        Return Function(s) (mean + amp * Math.Sin(2 * Math.PI * s / period) + amp * 0.1 * (mRandom.NextDouble() - 0.5)).ToString(fmt)
    End Function

    Sub Column(ByVal title As String, ByVal unit As String, ByVal value As Func(Of Double, String))
        mColumns.Add(Tuple.Create(title, unit, value))
    End Sub

    Sub SetModel()
        Column("DT", "s", Function(s) CLng(s).ToString())
        Select Case mstrModel
            Case "K4200"
                Column("AV", "m/s", Wave(2.5, 1.5, 300, "0.0"))
                Column("AF", "m?/min", Wave(120, 60, 300, "0"))
            Case Else
                Column("WS", "m/s", Wave(4, 3, 240, "0.0"))
        End Select
        If mstrModel = "K4500" Then
            Column("MG", "Deg", Function(s) ((s * 3) Mod 360).ToString("0"))
            Column("TR", "Deg", Function(s) ((s * 3 + 7) Mod 360).ToString("0"))
            Column("CW", "m/s", Wave(2, 1.5, 200, "0.0"))
            Column("HW", "m/s", Wave(0, 3, 180, "0.0"))
        End If
        Column("TP", "?C", Wave(21, 4, 600, "0.0"))
        Column("WC", "?C", Wave(19, 4, 600, "0.0"))
        Column("RH", "%", Wave(55, 15, 900, "0.0"))
        If mstrModel = "K4200" Then Column("HR", "g/kg", Wave(8.5, 1, 900, "0.00"))
        Column("HI", "?C", Wave(21, 4, 600, "0.0"))
        Column("DP", "?C", Wave(11, 3, 900, "0.0"))
        Column("WB", "?C", Wave(15, 3, 600, "0.0"))
        Column("BP", "hPa", Wave(1012, 3, 3600, "0.0"))
        Column("AL", "m", Wave(35, 20, 3600, "0"))
        Column("DA", "m", Wave(280, 60, 3600, "0"))
        If mstrModel = "K4400" Then
            Column("GT", "?C", Wave(28, 5, 600, "0.0"))
            Column("MRT", "?C", Wave(33, 6, 600, "0.0"))
            Column("NWB", "?C", Wave(17, 3, 600, "0.0"))
            Column("WBGT", "?C", Wave(22, 3, 600, "0.0"))
            Column("TWL", "W/m2", Wave(180, 40, 600, "0.0"))
        End If
    End Sub

    Function Clock() As Double
        Return Math.Floor((DateTime.Now - Epoch).TotalSeconds + mdblOffset)
    End Function

    Function Record(ByVal s As Double) As String
        Return String.Join(",", mColumns.Select(Function(c) c.Item3(s)))
    End Function

    Function Header() As String
        Return String.Join(",", mColumns.Select(Function(c) c.Item1)) & vbCrLf &
               String.Join(",", mColumns.Select(Function(c) c.Item2)) & vbCrLf
    End Function

    ''' <summary>Logs one record for every LogSeconds boundary the clock has passed.</summary>
    Sub LogUpTo(ByVal s As Double)
        Dim slot As Long = CLng(Math.Floor(s / LogSeconds))
        If mlngLogged = 0 OrElse slot - mlngLogged > 1000 Then mlngLogged = slot - 30
        Do While mlngLogged < slot
            mlngLogged += 1
            mLog.Add(Record(mlngLogged * LogSeconds))
        Loop
    End Sub

    Sub Send(ByVal text As String)
        Dim b As Byte() = Latin1.GetBytes(text)
        mOut.Write(b, 0, b.Length)
        mOut.Flush()
    End Sub

    Sub Answer(ByVal cmd As String)
        Dim s As Double = Clock()
        LogUpTo(s)
        Select Case True
            Case cmd = "I?"
                Send(mstrModel & vbCrLf & "ISS: 1.25" & vbCrLf & "S/N: 60" & mstrModel.Substring(1) & vbCrLf &
                     "Battery: " & (100 - CInt(s / 600) Mod 100).ToString() & "%" & vbCrLf & "> ")
            Case cmd = "S"
                Send("> ")
                Send(vbCrLf & Header() & Record(s) & vbCrLf & "> ")
            Case cmd = "B"
                Send("> ")
                Dim sb As New StringBuilder(vbCrLf & Header())
                For Each line As String In mLog
                    sb.Append(line & vbCrLf)
                Next
                Send(sb.ToString() & "> ")
            Case cmd = "D?"
                Send(CLng(s).ToString() & vbCrLf & "> ")
            Case cmd.StartsWith("D")
                Dim target As Double
                If Double.TryParse(cmd.Substring(1), target) Then mdblOffset = target - (DateTime.Now - Epoch).TotalSeconds
                Send("> ")
            Case Else
                ' An empty line, a keystroke (*key) and anything else get the prompt.
                Send("> ")
        End Select
    End Sub

    Sub Main(ByVal args As String())
        If args.Length > 0 Then mstrModel = args(0).ToUpper()
        If args.Length > 1 Then mdblOffset = Double.Parse(args(1))
        SetModel()
        mOut = Console.OpenStandardOutput()
        Dim input As Stream = Console.OpenStandardInput()
        Dim cmd As New StringBuilder
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            Select Case b
                Case 13
                    Answer(cmd.ToString())
                    cmd.Clear()
                Case 10
                Case Else
                    cmd.Append(ChrW(b))
            End Select
        Loop
    End Sub
End Module
