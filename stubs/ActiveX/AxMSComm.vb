' Stand-in for the MSComm serial-port ActiveX control (AxMSCommLib.AxMSComm and its MSCommLib constants).
' It does real serial I/O: CommPort N is the device path in the environment variable COMPORT<N>, else
' /dev/ttyS<N-1>. The device is opened as a file (Mono's SerialPort cannot open a pseudo-terminal) and
' set up with stty; a background thread fills the input buffer (bytes as Latin-1 chars).

Namespace MSCommLib
    Public Enum OnCommConstants
        comEvSend = 1
        comEvReceive = 2
    End Enum
End Namespace

Namespace AxMSCommLib

    Public Class AxMSComm
        Inherits Control
        Implements ISupportInitialize

        Public Event OnComm As EventHandler

        Private mPort As Short = 1
        Private mSettings As String = "9600,N,8,1"
        Private mIn As New Text.StringBuilder
        Private mRd, mWr As FileStream
        Private mThread As Thread
        Private mOpen, mPending As Boolean
        Private mEvent As Short

        ''' <summary>
        ''' OcxState is only stored here. AxHost would load the control's saved designer properties
        ''' from it, so values saved on a form never reach this stub.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property RThreshold As Short
        ''' <summary>
        ''' SThreshold is stored but never used, and this stub never raises comEvSend. MSComm raises
        ''' OnComm with comEvSend once the transmit buffer falls below SThreshold characters.
        ''' </summary>
        Public Property SThreshold As Short
        Public Property Handshaking As Short
        ''' <summary>
        ''' InBufferSize and OutBufferSize are stored but limit nothing here: the input buffer grows
        ''' without bound and output goes straight to the device. MSComm sizes its buffers by these
        ''' values.
        ''' </summary>
        Public Property InBufferSize As Short = 1024
        Public Property OutBufferSize As Short = 512
        Public Property InputLen As Short
        Public Property InputMode As Short
        ''' <summary>
        ''' RTSEnable is only stored and never changes the RTS line. MSComm raises or drops that
        ''' line when the property is set.
        ''' </summary>
        Public Property RTSEnable As Boolean

        Public Sub New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub Fail(n As Integer, msg As String)
            Err.Raise(n, "MSComm", msg)
        End Sub

        Private Sub NeedOpen()
            If Not mOpen Then Fail(8018, "Operation valid only when the port is open")
        End Sub

        ''' <summary>
        ''' CommEvent starts at 0, and this stub only ever sets it to comEvReceive. MSComm also
        ''' reports send, line-state and error events through it.
        ''' </summary>
        Public ReadOnly Property CommEvent As Short
            Get
                Return mEvent
            End Get
        End Property

        Public Property CommPort As Short
            Get
                Return mPort
            End Get
            Set(value As Short)
                If mOpen Then Fail(8005, "Port already open")
                If value < 1 Then Fail(8002, "Invalid port number")
                mPort = value
            End Set
        End Property

        ' The device path for the current CommPort.
        Public ReadOnly Property DevicePath As String
            Get
                Dim p As String = Environ("COMPORT" & mPort)
                If p = "" Then p = "/dev/ttyS" & (mPort - 1)
                Return p
            End Get
        End Property

        ' "baud,parity,data,stop", e.g. "115200,N,8,1"; anything else raises error 380.
        Public Property Settings As String
            Get
                Return mSettings
            End Get
            Set(value As String)
                Dim f() As String = Split(value, ",")
                Dim ok As Boolean = f.Length = 4
                If ok Then
                    ok = IsNumeric(f(0)) AndAlso Array.IndexOf(Split("110 300 600 1200 2400 4800 9600 14400 19200 28800 38400 56000 57600 115200 128000 256000"), Trim(f(0))) >= 0 _
                        AndAlso InStr("NEOMS", UCase(Trim(f(1)))) > 0 AndAlso Len(Trim(f(1))) = 1 _
                        AndAlso Array.IndexOf(Split("4 5 6 7 8"), Trim(f(2))) >= 0 _
                        AndAlso Array.IndexOf(Split("1 1.5 2"), Trim(f(3))) >= 0
                End If
                If Not ok Then Fail(380, "Invalid property value")
                mSettings = value
                If mOpen Then Stty()
            End Set
        End Property

        ' Applies Settings and Handshaking to the device with stty; a device stty cannot set is used as it is.
        Private Sub Stty()
            Dim f() As String = Split(mSettings, ",")
            Dim a As String = "-F " & DevicePath & " raw -echo clocal " & Trim(f(0)) & " cs" & Trim(f(2)) & _
                If(Trim(f(3)) = "1", " -cstopb", " cstopb")
            Select Case UCase(Trim(f(1)))
                Case "N" : a &= " -parenb"
                Case "E" : a &= " parenb -parodd"
                Case Else : a &= " parenb parodd"
            End Select
            a &= If((Handshaking And 2) <> 0, " crtscts", " -crtscts") & If((Handshaking And 1) <> 0, " ixon ixoff", " -ixon -ixoff")
            Try
                Dim si As New ProcessStartInfo("stty", a)
                si.UseShellExecute = False
                si.RedirectStandardError = True
                Using p As Process = Process.Start(si)
                    p.WaitForExit(3000)
                End Using
            Catch
            End Try
        End Sub

        Public Property PortOpen As Boolean
            Get
                Return mOpen
            End Get
            Set(value As Boolean)
                If value = mOpen Then
                    If value Then Fail(8005, "Port already open")
                    Exit Property
                End If
                If value Then
                    Dim path As String = DevicePath
                    Stty() ' first, so that opening a modem line does not wait for carrier
                    Try
                        mRd = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                        mWr = New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                    Catch ex As Exception
                        If mRd IsNot Nothing Then mRd.Close()
                        mRd = Nothing
                        Fail(8002, "Invalid port number (" & path & ": " & ex.Message & ")")
                    End Try
                    SyncLock mIn
                        mIn.Length = 0
                    End SyncLock
                    If Not IsHandleCreated Then CreateHandle()
                    mOpen = True
                    mThread = New Thread(AddressOf ReadLoop)
                    mThread.IsBackground = True
                    mThread.Start(mRd)
                Else
                    mOpen = False
                    mThread.Join(1000)
                    mRd.Close()
                    mWr.Close()
                    mRd = Nothing
                    mWr = Nothing
                End If
            End Set
        End Property

        <StructLayout(LayoutKind.Sequential)>
        Private Structure PollFd
            Public fd As Integer
            Public events, revents As Short
        End Structure

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function poll(ByRef fds As PollFd, n As UInteger, timeout As Integer) As Integer
        End Function

        ' Waits for data with poll() so that closing the port ends the thread; without poll it blocks in Read.
        Private Sub ReadLoop(o As Object)
            Dim fs As FileStream = DirectCast(o, FileStream)
            Dim b(4095) As Byte
            Dim usePoll As Boolean = True
            Dim pf As PollFd
            pf.fd = fs.SafeFileHandle.DangerousGetHandle().ToInt32()
            pf.events = 1
            Do While mOpen AndAlso fs Is mRd
                Try
                    If usePoll Then
                        pf.revents = 0
                        Dim r As Integer = poll(pf, 1, 100)
                        If r < 0 OrElse (pf.revents And 32) <> 0 Then
                            usePoll = False
                        ElseIf r = 0 Then
                            Continue Do
                        ElseIf (pf.revents And 1) = 0 Then
                            Thread.Sleep(100) ' hang-up or error: the other end is gone
                            Continue Do
                        End If
                    End If
                    Dim n As Integer = fs.Read(b, 0, b.Length)
                    If n <= 0 Then
                        Thread.Sleep(100)
                        Continue Do
                    End If
                    Dim c(n - 1) As Char
                    For i As Integer = 0 To n - 1
                        c(i) = ChrW(b(i))
                    Next
                    Dim raise As Boolean
                    SyncLock mIn
                        mIn.Append(c)
                        raise = RThreshold > 0 AndAlso mIn.Length >= RThreshold AndAlso Not mPending
                        If raise Then mPending = True
                    End SyncLock
                    If raise Then BeginInvoke(New MethodInvoker(AddressOf RaiseReceive))
                Catch ex As Exception When TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is DllNotFoundException
                    usePoll = False
                Catch
                    Thread.Sleep(100)
                End Try
            Loop
        End Sub

        Private Sub RaiseReceive()
            Dim go As Boolean
            SyncLock mIn
                mPending = False
                go = mOpen AndAlso RThreshold > 0 AndAlso mIn.Length >= RThreshold
            End SyncLock
            If go Then
                mEvent = MSCommLib.OnCommConstants.comEvReceive
                RaiseEvent OnComm(Me, EventArgs.Empty)
            End If
        End Sub

        ' Returns and removes what has arrived: all of it when InputLen is 0, else at most InputLen chars.
        ' InputMode 1 (binary) gives a Byte array.
        Public ReadOnly Property Input As Object
            Get
                NeedOpen()
                Dim s As String
                SyncLock mIn
                    Dim n As Integer = mIn.Length
                    If InputLen > 0 AndAlso InputLen < n Then n = InputLen
                    s = mIn.ToString(0, n)
                    mIn.Remove(0, n)
                End SyncLock
                If InputMode <> 1 Then Return s
                Dim b(s.Length - 1) As Byte
                For i As Integer = 0 To s.Length - 1
                    b(i) = CByte(AscW(s(i)) And 255)
                Next
                Return b
            End Get
        End Property

        ' Writes a String (chars as bytes) or a Byte array to the device at once.
        Public WriteOnly Property Output As Object
            Set(value As Object)
                NeedOpen()
                Dim b() As Byte
                If TypeOf value Is Byte() Then
                    b = DirectCast(value, Byte())
                Else
                    Dim s As String = CStr(value)
                    ReDim b(s.Length - 1)
                    For i As Integer = 0 To s.Length - 1
                        b(i) = CByte(AscW(s(i)) And 255)
                    Next
                End If
                mWr.Write(b, 0, b.Length)
                mWr.Flush()
            End Set
        End Property

        ' Bytes waiting in the input buffer; setting it (to 0) empties the buffer.
        Public Property InBufferCount As Short
            Get
                NeedOpen()
                SyncLock mIn
                    Return CShort(Math.Min(mIn.Length, Short.MaxValue))
                End SyncLock
            End Get
            Set(value As Short)
                NeedOpen()
                SyncLock mIn
                    mIn.Length = 0
                End SyncLock
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If mOpen Then PortOpen = False
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
