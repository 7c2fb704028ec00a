' Stand-in for the test-stand amplifier (force/displacement, RS-232C), which can't be had.
' Plays the device on the far end of a pty pair: mono Instrument.exe <device-path> [version]
' One CR-terminated reply per CR-terminated command; data lines only during a test.
Option Strict Off
Option Explicit On

Module Instrument
    ReadOnly lk As New Object
    ReadOnly st As New Dictionary(Of String, String)
    Dim outS As FileStream
    Dim pwd As String = "000001"
    ' Motion: absolute position (mm), anchor of the specimen, zero offsets, inching direction.
    Dim pos, p0, fz, dz As Double
    Dim inch As Integer
    Dim inchT As DateTime = DateTime.Now
    Dim spec As Boolean                       ' a specimen is loaded (from #KS until it breaks or the run ends)
    ' Test: running, >H mode, phase 0 out / 1 back, sample index, cycles done, trigger seen.
    Dim running As Boolean
    Dim hmode, phase, idx, runs As Integer
    Dim trig As Boolean
    Dim pk(3, 1) As Double                    ' (max, min, trigger, return) x (F, D)

    Const DEFS As String = "1100=0 2100=100.0 2200=200.0 2300=050.0 2400=1 3100=0 3200=1 4100=+100.0 " &
        "4200=+010.00 4300=1 4400=0 5100=000001 6100=0 6200=0 6300=0 6400=0 6500=0 6600=0 6700=0 " &
        "7110=0 7111=+000.0 7112=+000.00 7120=0 7121=0 7130=0 7140=1 7150=0 7160=0 7210=0 " &
        "7250=0 7251=0 7252=100.00 8110=1 8111=3 8112=0 8120=1 8121=67D 8130=0 8131=67D " &
        "8140=12800 8141=0400 8142=+005 8143=2 8144=0 8145=0 8146=0"
    ' #SM1000 dump order (see device notes): settings, CH1-3 as c1..c5,c0, then D/A, cell, stand.
    Const DUMP As String = "1100 2100 2200 2300 2400 3100 3200 4100 4200 4300 4400 5100 7110 7111 7112 " &
        "7120 7121 7130 7140 7150 7160 7250 7251 7252 8110 8111 8112 8145 8146 " &
        "7221 7222 7223 7224 7225 7220 7231 7232 7233 7234 7235 7230 7241 7242 7243 7244 7245 7240 " &
        "8120 8121 7210 8130 8131 8140 8141 8142 8143 8144"

    Sub Main(args As String())
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: mono Instrument.exe <device-path> [version]")
            Environment.Exit(2)
        End If
        For Each kv In DEFS.Split(" "c)
            st("#SM" & kv.Split("="c)(0)) = kv.Split("="c)(1)
        Next
        For c = 2 To 4
            Dim p = "#SM72" & c
            st(p & "0") = "500.0" : st(p & "1") = "8000" : st(p & "2") = "E000"
            st(p & "3") = "2000" : st(p & "4") = "2" : st(p & "5") = "0"
        Next
        For Each kv In "#MC=0 #SN=STANDIN #MN=01 #FU=N #DU=mm #PL=0 #TM=1 #RS=0 #DO=00 #DA1=67D #DA2=67D".Split(" "c)
            st(kv.Split("="c)(0)) = kv.Split("="c)(1)
        Next
        st("#VR") = If(args.Length > 1, args(1), "V801")

        Dim inS As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        outS = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Console.Error.WriteLine("instrument " & st("#VR") & " on " & args(0))
        Dim t As New Thread(AddressOf Pump)
        t.IsBackground = True
        t.Start()

        Dim buf(255) As Byte, line As New StringBuilder
        Do
            Dim n As Integer
            Try
                n = inS.Read(buf, 0, buf.Length)
            Catch ex As IOException
                n = 0
            End Try
            If n <= 0 Then Exit Do
            For i = 0 To n - 1
                Dim ch = ChrW(buf(i))
                If ch = vbCr Then
                    Dim cmd = line.ToString()
                    line.Length = 0
                    If cmd.Trim() <> "" Then
                        SyncLock lk
                            Dim r = Handle(cmd)
                            Console.Error.WriteLine("<< " & cmd)
                            Console.Error.WriteLine(">> " & r)
                            Send(r & vbCr)
                        End SyncLock
                    End If
                ElseIf ch <> vbLf Then
                    line.Append(ch)
                End If
            Next
        Loop
        Console.Error.WriteLine("instrument: line closed")
    End Sub

    Sub Send(s As String)
        Dim b = Encoding.ASCII.GetBytes(s)
        outS.Write(b, 0, b.Length)
        outS.Flush()
    End Sub

    ' ---- stored values -------------------------------------------------------------------------
    Function V(k As String) As Double
        Return Val(st(k))
    End Function

    Function Ch() As String                   ' "#SM722".."#SM724" for the selected load cell
        Return "#SM72" & (Math.Max(0, Math.Min(2, CInt(V("#SM7210")))) + 2)
    End Function

    Function Hx(k As String) As Integer
        Return Convert.ToInt32(st(k), 16)
    End Function

    Function Key(w As String) As String       ' aliases: V801 rows, #FS, #DI (loopback of #DO)
        Select Case w
            Case "#SM7180" : Return "#SM7210"
            Case "#SM7190", "#SM7191", "#SM7192" : Return "#SM725" & Right(w, 1)
            Case "#SM7193", "#SM7194", "#SM7195", "#SM7196"
                Return "#SM8120 #SM8121 #SM8130 #SM8131".Split(" "c)(CInt(Right(w, 1)) - 3)
            Case "#FS" : Return Ch() & "0"
            Case "#DI" : Return "#DO"
        End Select
        Return w
    End Function

    Function FS() As Double
        Return V(Ch() & "0")
    End Function

    Function Pitch() As Double
        Dim c = CInt(V("#SM8143"))
        Return If(c >= 0 And c <= 4, New Integer() {2, 3, 4, 5, 20}(c), 4)
    End Function

    Function OutRate() As Double              ' SM8110 code k: 2 ms for k <= 1, else 2^k ms
        Dim k = V("#SM8110")
        Return If(k <= 1, 0.002, 2 ^ k / 1000)
    End Function

    ' ---- live values ---------------------------------------------------------------------------
    Sub Upd()                                 ' inching moves the crosshead at SM2300 mm/min
        Dim now = DateTime.Now
        If inch <> 0 Then pos += inch * V("#SM2300") / 60 * (now - inchT).TotalSeconds
        inchT = now
    End Sub

    Function Ld() As Double                   ' specimen as a spring of FS/25 N/mm, sign from SM3100
        Return If(spec, If(V("#SM3100") = 1, -1, 1) * FS() / 25 * (pos - p0), 0)
    End Function

    Function F() As Double                    ' tare (FS/1000) + load - force zero
        Return FS() / 1000 + Ld() - fz
    End Function

    Function D() As Double
        Return pos - dz
    End Function

    Function Fx(x As Double, fmt As String) As String
        Return If(x < 0, "-", "+") & Math.Abs(x).ToString(fmt, CultureInfo.InvariantCulture)
    End Function

    Function Xv(a As String) As String
        Dim n = CInt(Val(a))
        Select Case n
            Case 2, 3, 5, 6
                Dim i = If(n < 4, n - 2, n - 3)
                Return Fx(pk(i, 0), "0000.0") & " " & Fx(pk(i, 1), "000.00")
            Case 7
                Return runs.ToString("0000000") & " " & CInt(V("#SM5100")).ToString("0000000")
        End Select
        Return Fx(F(), "0000.0") & " " & Fx(D(), "000.00")
    End Function

    ' ---- commands ------------------------------------------------------------------------------
    Function Handle(cmd As String) As String
        Dim t = cmd.Trim()
        If t = "?" Then Return "OK"
        If t.StartsWith("ERP") Or t.StartsWith("EWP") Then Return Pw(t.Substring(3))
        Dim sp = t.IndexOf(" "c)
        Dim w = If(sp < 0, t, t.Substring(0, sp))
        Dim a = If(sp < 0, "", t.Substring(sp + 1).Trim())
        Upd()
        Select Case w
            Case ">S"
                Return (If(inch = 1, 1, 0) Or If(inch = -1, 2, 0) Or If(V("#MC") = 1, 4, 0) Or If(running, 8, 0)).ToString("X2")
            Case ">C"
                Return (If(V("#SM1100") = 0, 1, 0) Or If(V("#SM3100") = 1, 128, 0)).ToString("X2")
            Case ">X" : Return Xv(a)
            Case ">F" : Return Left(Xv(a), 7)
            Case ">D" : Return Right(Xv(a), 7)
            Case ">H"
                hmode = CInt(Val(a))
                If hmode = 0 Then Halt()
                Return ">H " & a
            Case "#FZ" : fz += F()
            Case "#DZ" : dz = pos
            Case "#KU" : inch = 1
            Case "#KD" : inch = -1
            Case "#KP" : inch = 0 : Halt()
            Case "#KR", "#KL", "#KE"
            Case "#KS" : Start()
            Case "#AC"                         ' 1 force zero, 2 displacement zero, else clear results
                Select Case CInt(Val(a))
                    Case 1 : fz += F()
                    Case 2 : dz = pos
                    Case Else : ReDim pk(3, 1)
                End Select
            Case "#SM1000"
                If a <> "?" Then Return "NO"
                Dim sb As New StringBuilder("#SM1000 ?,")
                For Each n In DUMP.Split(" "c)
                    sb.Append("#SM" & n & " " & st("#SM" & n) & ",")
                Next
                Return sb.ToString()
            Case Else
                Dim k = Key(w)
                If Not w.StartsWith("#") Or Not st.ContainsKey(k) Then Return "NO"
                If a = "?" Then Return w & " " & st(k)
                If a = "" Or w = "#VR" Or w = "#DI" Then Return "NO"
                If w = "#SN" Then              ' #SN <pwd>NAME or #SN <pwd> NAME
                    If Not a.StartsWith(pwd) Then Return "NO"
                    a = a.Substring(pwd.Length).Trim()
                ElseIf a.Contains(" ") Then    ' #SMnnnn <pwd> value
                    If a.Split(" "c)(0) <> pwd Then Return "NO"
                    a = a.Substring(pwd.Length).Trim()
                End If
                st(k) = a
                If k = "#RS" And V("#RS") = 0 Then Halt()
        End Select
        Return "OK"
    End Function

    Function Pw(a As String) As String        ' password read "?" or set "dddddd"
        If a = "?" Then Return pwd
        If a.Length = 6 And IsNumeric(a) Then pwd = a : Return "OK"
        Return "NO"
    End Function

    ' ---- test run ------------------------------------------------------------------------------
    Sub Start()
        If running Then Exit Sub
        inch = 0
        running = True : phase = 0 : idx = 0 : runs = 0 : trig = False
        p0 = pos : spec = True
        Dim f0 = F(), d0 = D()
        For i = 0 To 3
            pk(i, 0) = f0 : pk(i, 1) = d0
        Next
    End Sub

    Sub Halt()                                ' end of a run: the specimen is taken off
        running = False : spec = False
    End Sub

    Sub Pump()                                ' writes the stream in batches of 16 samples
        Do
            Dim busy As Boolean
            SyncLock lk
                busy = running
                If busy Then
                    Dim sb As New StringBuilder
                    For j = 1 To 16
                        Sample(sb)
                        If Not running Then Exit For
                    Next
                    If sb.Length > 0 Then Send(sb.ToString())
                End If
            End SyncLock
            Thread.Sleep(If(busy, 20, 10))
        Loop
    End Sub

    Sub Sample(sb As StringBuilder)
        Dim dt = OutRate()
        idx += 1
        If phase = 0 Then
            pos += V("#SM2100") / 60 * dt
        Else
            pos -= V(New String() {"#SM2100", "#SM2200", "#SM2300"}(Math.Max(0, Math.Min(2, CInt(V("#SM2400")))))) / 60 * dt
        End If
        Dim fv = F() + FS() * 0.0004 * Math.Sin(idx * 1.3), dv = D()
        If fv > pk(0, 0) Then pk(0, 0) = fv : pk(0, 1) = dv
        If fv < pk(1, 0) Then pk(1, 0) = fv : pk(1, 1) = dv
        If Not trig Then
            Select Case CInt(V("#SM7110"))
                Case 1 : trig = Math.Abs(fv) >= Math.Abs(V("#SM7111"))
                Case 2 : trig = dv >= Math.Abs(V("#SM7112"))
                Case Else : trig = True
            End Select
            If trig Then pk(2, 0) = fv : pk(2, 1) = dv
        End If
        If hmode = 2 Or (hmode = 3 And trig) Then sb.Append(Enc(fv, dv) & vbCr)

        If phase = 1 Then
            If pos <= p0 Then pos = p0 : EndCycle(sb, False)
            Exit Sub
        End If
        Dim ev = "", act = 0, trav = pos - p0
        Dim fb = If(V("#SM4100") <> 0, Math.Abs(V("#SM4100")), FS()) * 0.8
        If V("#SM1100") = 1 And Math.Abs(Ld()) >= fb Then
            ev = "BRAKEON" : act = If(V("#SM7150") = 1, 2, 1) : spec = False
        ElseIf V("#SM4300") <> 0 And V("#SM4100") <> 0 And Math.Abs(fv) >= Math.Abs(V("#SM4100")) Then
            ev = "YTTPON" : act = CInt(V("#SM4300"))
        ElseIf V("#SM4400") <> 0 And V("#SM4200") <> 0 And trav >= Math.Abs(V("#SM4200")) Then
            ev = "XTTPON" : act = CInt(V("#SM4400"))
        ElseIf trav >= If(V("#SM7252") > 0, V("#SM7252"), 100) Then
            ev = "LM1ON" : act = CInt(V("#SM7120")) + 1
        End If
        If act = 0 Then Exit Sub
        pk(3, 0) = fv : pk(3, 1) = dv
        Rs(sb, ev)
        If act = 2 And V("#SM3200") = 0 Then
            phase = 1                          ' round trip: come back to the start, then TESTSTOP
        Else
            If act = 2 Then pos = p0           ' one way: the stand returns without data
            EndCycle(sb, act <> 2)
        End If
    End Sub

    Sub EndCycle(sb As StringBuilder, final As Boolean)
        runs += 1
        Rs(sb, "TESTSTOP")
        Console.Error.WriteLine("   cycle " & runs & ": " & idx & " samples, peak " & Xv("2"))
        If final Or runs >= Math.Max(1, CInt(V("#SM5100"))) Then
            Halt()
        Else
            phase = 0 : spec = True : p0 = pos
        End If
    End Sub

    Sub Rs(sb As StringBuilder, ev As String)
        If V("#RS") <> 1 Then Exit Sub
        sb.Append("<RS " & ev & vbCr)
        Console.Error.WriteLine("   <RS " & ev)
    End Sub

    ' FFFF = 16-bit AD count from the selected cell's Zero/PlusFS/MinusFS and FS;
    ' DDDDDD = encoder count, 24-bit two's complement.
    Function Enc(fv As Double, dv As Double) As String
        Dim c = Ch(), z = Hx(c & "1")
        Dim raw = z + Math.Abs(fv) / FS() * (Hx(c & If(fv >= 0, "2", "3")) - z)
        Dim n = Math.Round(dv * V("#SM8141") / Pitch())
        Return CInt(Math.Max(0, Math.Min(65535, Math.Round(raw)))).ToString("X4") &
            (CInt(Math.Max(-&H800000, Math.Min(&H7FFFFF, n))) And &HFFFFFF).ToString("X6")
    End Function
End Module
