' Stand-in, not part of the program: a plain stand-in for the RAMS sensor, which cannot be had here.
' It listens on one end of a serial line (a socat pty pair) and answers every command the program
' sends with the reply length the program waits for, keeping a sensor's state between commands.
'
' Start: RAMSstandin.exe <port> <values file> [processor] [series] [serial number]
'   processor      e.g. 00.47 (default), 00.41, 12.41 or 00.10
'   series         two letters in front of the serial number, default RB
'   serial number  1..255, default 42; 0 = the sensor has none yet
' Every frame received is printed as a line of hex bytes (73-31-...).
' The values file holds lines NAME=value for NR RR GR BR NK RK GK BK exmA (0..2047), temp (deg C),
' hum (%) and light; it is read again for every 'a','m', 'a','b' and 'a','s'.
' What a sensor keeps when it is switched off (serial number, modes, mA source, zero-point offsets,
' product table, curves, headers, post-processing) is kept in zustand.txt beside the values file:
' read at the start, written after every command that changes it. Without that file the sensor is
' fresh, and only then does the serial-number argument count.
Imports System.IO
Imports System.IO.Ports

Module RAMSstandin
    Dim Werte As New Dictionary(Of String, Integer)
    Dim Datei As String
    Dim Zustand As String
    Dim Prozessor As String = "00.47"
    Dim Serie As String = "RB"
    Dim Seriennummer As Integer = 42
    Dim Software As String = "7.02 "
    Dim Ident As Boolean = True        ' operating mode with product table ('m','d'), else 'm','a'
    Dim Alarm As Boolean = False
    Dim Kalibrierung As Boolean = False ' 's','a' on, 's','d' off
    Dim Quelle As Integer = 0
    Dim Offset(7) As Integer
    Dim Produkt(8)() As Byte            ' 's'+n frames as written, n = 1..8
    Dim Kurve(3)() As Byte              ' 's','1'..'3'
    Dim Kopf(3)() As Byte               ' 's','4'..'6'
    Dim Nachbehandlung() As Byte        ' 's','7'
    ReadOnly Namen() As String = {"NR", "RR", "GR", "BR", "NK", "RK", "GK", "BK", "exmA", "temp", "hum", "light"}

    Sub Main(ByVal args() As String)
        Datei = args(1)
        If args.Length > 2 Then Prozessor = args(2)
        If args.Length > 3 Then Serie = args(3)
        If args.Length > 4 Then Seriennummer = CInt(args(4))
        Zustand = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(Datei)), "zustand.txt")
        If File.Exists(Zustand) Then Laden()
        Using Port As New SerialPort(args(0), 1200, Parity.Even, 8, StopBits.Two)
            Port.Open()
            Console.WriteLine("RAMS stand-in on " & args(0))
            Do
                Dim f As Byte() = Lesen(Port, 2)
                Dim Laenge As Integer = If(f(0) = Asc("s") AndAlso f(1) >= Asc("1") AndAlso f(1) <= Asc("8"), 21, 3)
                f = f.Concat(Lesen(Port, Laenge - 2)).ToArray()
                Console.WriteLine(BitConverter.ToString(f))
                Dim a As Byte() = Antwort(f)
                If f(0) <> Asc("a") And f(0) <> Asc("p") And Not (f(0) = Asc("i") And f(1) = Asc("d")) Then Speichern()
                Port.Write(a, 0, a.Length)
            Loop
        End Using
    End Sub

    ''' <summary>Writes the kept state to zustand.txt, one NAME=value line each, frames in hex.</summary>
    Sub Speichern()
        Dim z As New List(Of String) From {"Seriennummer=" & Seriennummer, "Ident=" & Ident, "Alarm=" & Alarm,
            "Kalibrierung=" & Kalibrierung, "Quelle=" & Quelle, "Offset=" & String.Join(",", Offset), "Nachbehandlung=" & Rahmen(Nachbehandlung)}
        For n As Integer = 1 To 8
            z.Add("Produkt" & n & "=" & Rahmen(Produkt(n)))
            If n <= 3 Then
                z.Add("Kurve" & n & "=" & Rahmen(Kurve(n)))
                z.Add("Kopf" & n & "=" & Rahmen(Kopf(n)))
            End If
        Next
        File.WriteAllLines(Zustand, z)
    End Sub

    ''' <summary>Reads the kept state back from zustand.txt.</summary>
    Sub Laden()
        Dim w As New Dictionary(Of String, String)
        For Each z As String In File.ReadAllLines(Zustand)
            w(z.Substring(0, z.IndexOf("="c))) = z.Substring(z.IndexOf("="c) + 1)
        Next
        Seriennummer = CInt(w("Seriennummer"))
        Ident = CBool(w("Ident"))
        Alarm = CBool(w("Alarm"))
        Kalibrierung = CBool(w("Kalibrierung"))
        Quelle = CInt(w("Quelle"))
        Offset = w("Offset").Split(","c).Select(Function(o) CInt(o)).ToArray()
        Nachbehandlung = Rahmen(w("Nachbehandlung"))
        For n As Integer = 1 To 8
            Produkt(n) = Rahmen(w("Produkt" & n))
            If n <= 3 Then
                Kurve(n) = Rahmen(w("Kurve" & n))
                Kopf(n) = Rahmen(w("Kopf" & n))
            End If
        Next
    End Sub

    ''' <summary>A frame as hex text and back; no frame is an empty text.</summary>
    Function Rahmen(ByVal b As Byte()) As String
        Return If(b Is Nothing, "", BitConverter.ToString(b))
    End Function

    Function Rahmen(ByVal s As String) As Byte()
        Return If(s = "", Nothing, s.Split("-"c).Select(Function(x) Convert.ToByte(x, 16)).ToArray())
    End Function

    Function Lesen(ByVal Port As SerialPort, ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        For i As Integer = 0 To n - 1
            b(i) = CByte(Port.ReadByte())
        Next
        Return b
    End Function

    Sub WerteLesen()
        For Each z As String In File.ReadAllLines(Datei)
            Dim t() As String = z.Split("="c)
            If t.Length = 2 Then Werte(t(0).Trim()) = CInt(t(1).Trim())
        Next
    End Sub

    ''' <summary>Measured value k (0..8) as the sensor reports it, zero-point offsets included.</summary>
    Function Messwert(ByVal k As Integer) As Integer
        Dim v As Integer = Werte(Namen(k)) + If(k < 8, Offset(k), 0)
        Return Math.Max(0, Math.Min(2047, v))
    End Function

    Function Antwort(ByVal f As Byte()) As Byte()
        Dim c As String = Chr(f(0)) & Chr(f(1))
        Dim r(20) As Byte
        r(0) = f(0) : r(1) = f(1)
        Select Case True
            Case c = "am"
                WerteLesen()
                For k As Integer = 0 To 8
                    Paar(r, 2 + 2 * k, Messwert(k))
                Next
                r(19) = r(19) Or CByte(Erkannt())
            Case c = "ab"
                WerteLesen()
                For n As Integer = 1 To 3
                    Paar(r, 6 + 2 * n, RAMSUnits(n))
                Next
            Case c = "as"
                WerteLesen()
                r(2) = Asc(Serie(0)) : r(3) = Asc(Serie(1)) : r(4) = CByte(Seriennummer)
                Text.Encoding.ASCII.GetBytes(Prozessor.PadRight(5), 0, 5, r, 5)
                Text.Encoding.ASCII.GetBytes(Software.PadRight(5), 0, 5, r, 10)
                r(15) = CByte(If(Ident, 1, 0) Or If(Alarm, 2, 0) Or If(Kalibrierung, 4, 0))
                r(16) = CByte(Quelle)
                r(17) = CByte(Werte("temp") And 255)
                r(18) = CByte(Werte("hum"))
                r(19) = CByte(Math.Min(255, Werte("light")))
            Case f(0) = Asc("p")
                Dim n As Integer = f(1) - Asc("0")
                If Kalibrierung And n >= 4 And n <= 6 Then
                    Kopfdaten(r, n - 3)
                ElseIf Produkt(n) IsNot Nothing Then
                    Array.Copy(Produkt(n), 2, r, 2, 18)
                End If
            Case f(0) = Asc("s") And f.Length = 21
                Dim n As Integer = f(1) - Asc("0")
                If Not Kalibrierung Then
                    Produkt(n) = f
                ElseIf n <= 3 Then
                    Kurve(n) = f
                ElseIf n <= 6 Then
                    Kopf(n - 3) = f
                ElseIf n = 7 Then
                    Nachbehandlung = f
                End If
                Return Quittung(f)
            Case Else
                Select Case c
                    Case "id" : Return Quittung(New Byte() {Asc("I"), Asc("D")})
                    Case "md" : Ident = True
                    Case "ma" : Ident = False
                    Case "va" : Alarm = True
                    Case "vd" : Alarm = False
                    Case "sa" : Kalibrierung = True
                    Case "sd" : Kalibrierung = False
                    Case "wj"
                        WerteLesen()
                        For k As Integer = 0 To 7
                            Offset(k) = If(k < 4, 600, 400) - Werte(Namen(k))
                        Next
                    Case "w7" : Array.Clear(Offset, 0, 8)
                    Case Else
                        If f(0) = Asc("i") Then Quelle = f(1) - &H30
                        If f(0) = Asc("g") Then Seriennummer = f(1)
                End Select
                Return Quittung(f)
        End Select
        For i As Integer = 0 To 19
            r(20) = r(20) Xor r(i)
        Next
        Return r
    End Function

    ''' <summary>The five-byte acknowledgement: the two command bytes, 0, 0 and their XOR.</summary>
    Function Quittung(ByVal f As Byte()) As Byte()
        Return New Byte() {f(0), f(1), 0, 0, f(0) Xor f(1)}
    End Function

    ''' <summary>An 11-bit value in two bytes, most significant bits first, as the program decodes it.</summary>
    Sub Paar(ByVal r As Byte(), ByVal k As Integer, ByVal v As Integer)
        r(k) = CByte(v >> 3)
        r(k + 1) = CByte((v And 7) << 5)
    End Sub

    ''' <summary>
    ''' The number of the first product whose set values all match the current values under their
    ''' tolerance codes; 0 when none matches. A product without any condition matches nothing.
    ''' </summary>
    Function Erkannt() As Integer
        For n As Integer = 1 To 8
            If Produkt(n) Is Nothing Then Continue For
            Dim Bedingungen As Integer = 0
            Dim Passt As Boolean = True
            For k As Integer = 0 To 8
                Dim sp As Integer = Produkt(n)(2 + 2 * k) * 8 + (Produkt(n)(3 + 2 * k) >> 5)
                Dim code As Integer = Produkt(n)(3 + 2 * k) And &H1F
                If code = 0 Then Continue For
                Bedingungen += 1
                Passt = Passt And Erfuellt(code, Messwert(k), sp)
            Next
            If Passt And Bedingungen > 0 Then Return n
        Next
        Return 0
    End Function

    ''' <summary>Tolerance codes: 4 below SP, 6 above SP, even codes 8..28 inside, odd ones 10..30 outside.</summary>
    Function Erfuellt(ByVal code As Integer, ByVal v As Integer, ByVal sp As Integer) As Boolean
        Select Case code
            Case 4 : Return v < sp
            Case 6 : Return v > sp
        End Select
        Dim Innen() As Integer = {5, 9, 17, 33, 49, 65}
        Dim Aussen() As Integer = {4, 8, 16, 32, 48, 64}
        Dim i As Integer = (code >> 2) - 2
        If (code And 2) = 0 Then Return Math.Abs(v - sp) <= Innen(i)
        Return Math.Abs(v - sp) > Aussen(i)
    End Function

    ''' <summary>
    ''' Calculated value n in RAMS units 400..2000: its source parameter taken through the curve it
    ''' was sent (ST0 and 16 steps; 100 units between two points), limited to the curve's ends.
    ''' </summary>
    Function RAMSUnits(ByVal n As Integer) As Integer
        If Kurve(n) Is Nothing Then Return 0
        Dim k As Byte() = Kurve(n)
        Dim Richtung As Integer = If((k(2) And &H20) <> 0, 1, -1)
        Dim x As Double = Quellwert(k(2) And &HF)
        Dim ST(16) As Double
        ST(0) = k(3) * 8
        For i As Integer = 1 To 16
            ST(i) = ST(i - 1) + Richtung * k(3 + i)
        Next
        If (x - ST(0)) * Richtung <= 0 Then Return 400
        For i As Integer = 1 To 16
            If (x - ST(i)) * Richtung <= 0 Then
                Return CInt(400 + 100 * (i - 1) + 100 * (x - ST(i - 1)) / (ST(i) - ST(i - 1)))
            End If
        Next
        Return 2000
    End Function

    ''' <summary>Device parameter codes: 1..9 NR..ext. mA, 10 temperature, 11 humidity, 13..15 calculated values 1..3.</summary>
    Function Quellwert(ByVal code As Integer) As Double
        Select Case code
            Case 1 To 9 : Return Messwert(code - 1)
            Case 10 : Return Werte("temp")
            Case 11 : Return Werte("hum")
            Case 13 To 15 : Return RAMSUnits(code - 12)
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' The header of calibration n as the program reads it back: [2] parameter letter 'A'.., [3..7]
    ''' range end, [8..14] unit, [15..18] range start (ASCII, '$' ends), [19] ST0/8 of the curve.
    ''' </summary>
    Sub Kopfdaten(ByVal r As Byte(), ByVal n As Integer)
        For i As Integer = 2 To 19
            r(i) = Asc("$")
        Next
        If Kopf(n) Is Nothing Then Return
        Dim h As Byte() = Kopf(n)
        r(2) = CByte(Asc("A") - 1 + h(2))
        Text.Encoding.ASCII.GetBytes(Zahl(h, 6), 0, Math.Min(5, Zahl(h, 6).Length), r, 3)
        Dim Einheit As String = Text.Encoding.ASCII.GetString(h, 9, 11).TrimEnd("$"c)
        Text.Encoding.ASCII.GetBytes(Einheit, 0, Math.Min(7, Einheit.Length), r, 8)
        Text.Encoding.ASCII.GetBytes(Zahl(h, 3), 0, Math.Min(4, Zahl(h, 3).Length), r, 15)
        r(19) = If(Kurve(n) Is Nothing, CByte(0), Kurve(n)(3))
    End Sub

    ''' <summary>A start or end value of a header frame: (v, '0', '0') or (v \ 8, v Mod 8, '1').</summary>
    Function Zahl(ByVal h As Byte(), ByVal i As Integer) As String
        Return CStr(If(h(i + 2) = Asc("1"), h(i) * 8 + h(i + 1), h(i)))
    End Function
End Module
