' GPS stand-in: writes NMEA sentences once a second to standard output, for socat to put on a
' pseudo-terminal (socat pty,raw,echo=0,link=/dev/ttyUSB1 EXEC:"mono Gps.exe 35.6812 139.7671").
' Each second: $GPGGA (UTC time, position, fix, satellite count, altitude) and the $GPGSV cycle of
' the satellites in view, each with its checksum, paced as at 4800 baud. The position starts at the point given and
' drifts a little each second; the satellites move across the sky.
' Usage: Gps.exe [latitude] [longitude]   (degrees, south and west negative)
Imports System.Globalization
Imports System.Text
Imports System.Threading

Module Gps
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Function Sentence(ByVal body As String) As String
        Dim sum As Integer = 0
        For Each c As Char In body
            sum = sum Xor AscW(c)
        Next
        Return "$" & body & "*" & sum.ToString("X2") & vbCrLf
    End Function

    ''' <summary>Degrees as NMEA ddmm.mmmm (or dddmm.mmmm) with its hemisphere letter.</summary>
    Function Angle(ByVal deg As Double, ByVal digits As Integer, ByVal pos As String, ByVal neg As String) As String
        Dim a As Double = Math.Abs(deg)
        Dim d As Integer = CInt(Math.Floor(a))
        Return d.ToString(New String("0"c, digits)) & ((a - d) * 60).ToString("00.0000", Inv) & "," & If(deg >= 0, pos, neg)
    End Function

    Sub Main(ByVal args As String())
        Dim lat As Double = If(args.Length > 0, Double.Parse(args(0), Inv), 35.6812)
        Dim lon As Double = If(args.Length > 1, Double.Parse(args(1), Inv), 139.7671)
        Dim rnd As New Random()
        Dim out As IO.Stream = Console.OpenStandardOutput()
        Dim sats As Integer() = {2, 5, 7, 12, 15, 19, 24, 29}
        Dim tick As Integer = 0
        Do
            Dim now As DateTime = DateTime.UtcNow
            lat += (rnd.NextDouble() - 0.5) * 0.0001
            lon += (rnd.NextDouble() - 0.5) * 0.0001
            Dim alt As Double = 40 + 5 * Math.Sin(tick / 60.0)
            Dim sb As New StringBuilder
            sb.Append(Sentence(String.Format(Inv, "GPGGA,{0},{1},{2},1,{3:00},0.9,{4:0.0},M,39.4,M,,",
                                             now.ToString("HHmmss.00", Inv), Angle(lat, 2, "N", "S"), Angle(lon, 3, "E", "W"), sats.Length, alt)))
            Dim total As Integer = (sats.Length + 3) \ 4
            For m As Integer = 0 To total - 1
                Dim body As New StringBuilder(String.Format(Inv, "GPGSV,{0},{1},{2:00}", total, m + 1, sats.Length))
                For k As Integer = m * 4 To Math.Min(sats.Length, m * 4 + 4) - 1
                    Dim elev As Integer = CInt(45 + 40 * Math.Sin((tick / 600.0) + sats(k)))
                    Dim az As Integer = CInt((sats(k) * 45 + tick / 10.0) Mod 360)
                    Dim snr As String = If(elev < 15, "", (20 + elev \ 3).ToString())
                    body.AppendFormat(Inv, ",{0:00},{1:00},{2:000},{3}", sats(k), elev, az, snr)
                Next
                sb.Append(Sentence(body.ToString()))
            Next
            ' Each sentence takes the time it would take at 4800 baud (480 characters a second).
            For Each line As String In sb.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim b As Byte() = Encoding.ASCII.GetBytes(line & vbLf)
                out.Write(b, 0, b.Length)
                out.Flush()
                Thread.Sleep(b.Length * 1000 \ 480)
            Next
            tick += 1
            Thread.Sleep(Math.Max(0, 1000 - CInt((DateTime.UtcNow - now).TotalMilliseconds)))
        Loop
    End Sub
End Module
