' Stand-in for the thrust stand and its mcHID USB HID driver (a device, not here).
' The stand keeps its state as plain files in the folder named by the environment variable
' GARVEVEL_STAND: settings.txt, loadcell.txt and the memory banks MEM1.txt..MEM3.txt.
' The stand is plugged while that folder exists.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports System.Runtime.CompilerServices

Namespace mcHID
    Public Module HidDriver
        Public Const NOTIFY_PLUGGED As Integer = 1, NOTIFY_UNPLUGGED As Integer = 2
        Public Const NOTIFY_CHANGED As Integer = 3, NOTIFY_READ As Integer = 4
        Private Const VID As Integer = &H1781, PID As Integer = &H7ED, STAND As Integer = 1
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly Lock As New Object()
        Private ReadOnly Pending As New Queue(Of Byte())() ' reports waiting for hidRead
        Private ReadOnly Wake As New AutoResetEvent(False)
        Private notify As Action(Of Integer, Integer)
        Private watcher As Timer, pump As Thread
        Private plugged, readNotify, streaming, downloading, running As Boolean
        Private unannounced As Integer          ' queued reports not yet announced by READ
        Private sample As Integer               ' streamed data lines since command 5
        Private lastStream As DateTime
        Private dlLines As String(), dlIndex As Integer
        Private weightScale As Integer          ' 0, or grams per unit of the next report's byte
        Private tare, gross As Double

        Private Function Folder() As String
            Return Environment.GetEnvironmentVariable("GARVEVEL_STAND")
        End Function
        Private Function StandFile(name As String) As String
            Return Path.Combine(Folder(), name)
        End Function

        ' The non-empty lines of a stand file; none when it is missing.
        Private Function ReadLines(name As String) As String()
            Dim p = StandFile(name)
            If Not File.Exists(p) Then Return New String() {}
            Return File.ReadAllLines(p).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
        End Function

        ''' <summary>
        ''' Takes a callback where the mcHID driver takes a host window handle. Events and the
        ''' handle come as the callback's two arguments, not as window messages. The callback is
        ''' called from a thread-pool timer and from the pump thread, not through the window's
        ''' message queue, so the host's handler runs off its UI thread.
        ''' </summary>
        Public Function hidConnect(ByVal notify As Action(Of Integer, Integer)) As Boolean
            hidDisconnect()
            SyncLock Lock
                HidDriver.notify = notify : running = True
            End SyncLock
            pump = New Thread(AddressOf PumpLoop) With {.IsBackground = True, .Name = "mcHID stand"}
            pump.Start()
            watcher = New Timer(AddressOf Watch, Nothing, 0, 500)
            Return True
        End Function

        Public Sub hidDisconnect()
            If watcher IsNot Nothing Then watcher.Dispose() : watcher = Nothing
            SyncLock Lock
                StopActivity() : running = False : notify = Nothing : plugged = False
            End SyncLock
            Wake.Set()
            If pump IsNot Nothing AndAlso pump IsNot Thread.CurrentThread Then pump.Join(1000)
            pump = Nothing
        End Sub

        Public Function hidGetHandle(ByVal vendorID As Integer, ByVal productID As Integer) As Integer
            Return If(plugged AndAlso vendorID = VID AndAlso productID = PID, STAND, 0)
        End Function
        Public Function hidGetVendorID(ByVal handle As Integer) As Integer
            Return If(handle = STAND, VID, 0)
        End Function
        Public Function hidGetProductID(ByVal handle As Integer) As Integer
            Return If(handle = STAND, PID, 0)
        End Function

        Public Sub hidSetReadNotify(ByVal handle As Integer, ByVal state As Boolean)
            If handle = STAND Then readNotify = state
        End Sub

        Public Function hidRead(ByVal handle As Integer, ByRef buffer As Byte) As Boolean
            Dim report As Byte()
            SyncLock Lock
                If handle <> STAND OrElse Pending.Count = 0 Then Return False
                report = Pending.Dequeue()
            End SyncLock
            For i = 0 To 64
                Unsafe.Add(buffer, i) = report(i)
            Next
            Return True
        End Function

        ''' <summary>
        ''' Only byte 1 of the buffer is read here, and it is taken either as a command code or as
        ''' the weight that commands 9 and 99 announce. The mcHID driver passes the whole report on
        ''' to the device.
        ''' </summary>
        Public Function hidWriteEx(ByVal vendorID As Integer, ByVal productID As Integer, ByRef buffer As Byte) As Boolean
            Dim value As Byte = Unsafe.Add(buffer, 1)
            SyncLock Lock
                If Not plugged OrElse vendorID <> VID OrElse productID <> PID Then Return False
                If weightScale <> 0 Then        ' this report carries the NET weight, not a command
                    SetCoefA(value * weightScale) : weightScale = 0
                Else
                    Command(value)
                End If
            End SyncLock
            Wake.Set()
            Return True
        End Function

        ' Runs under Lock.
        Private Sub Command(code As Byte)
            Select Case code
                Case 1 : For Each bank In {"MEM1.txt", "MEM2.txt", "MEM3.txt"} : File.WriteAllText(StandFile(bank), "") : Next
                Case 2, 3, 4
                    StopActivity()
                    dlLines = ReadLines("MEM" & (code - 1) & ".txt").TakeWhile(Function(l) Not l.StartsWith("'")).ToArray()
                    dlIndex = 0 : downloading = True
                    NextDownloadLine()
                Case 5
                    StopActivity()
                    For Each l In ReadLines("settings.txt").Take(2) : Send(l) : Next
                    sample = 0 : lastStream = DateTime.MinValue : streaming = True
                Case 7 : tare = FirstRawA()
                Case 8 : gross = FirstRawA()
                Case 9 : weightScale = 1000
                Case 99 : weightScale = 1
                Case 254 : StopActivity()
                Case 255 : If downloading Then NextDownloadLine()
            End Select
        End Sub

        Private Sub NextDownloadLine()
            If dlIndex < dlLines.Length Then
                Send(dlLines(dlIndex)) : dlIndex += 1
            Else
                Send("'END OF DATA") : downloading = False
            End If
        End Sub

        ' Stops streaming and download and drops what the host has not read yet.
        Private Sub StopActivity()
            streaming = False : downloading = False : weightScale = 0
            Pending.Clear() : unannounced = 0
        End Sub

        ' Queues one line as a 65-byte report; announced by the pump thread.
        Private Sub Send(line As String)
            Dim report(64) As Byte
            Dim ascii = System.Text.Encoding.ASCII.GetBytes(line)
            Array.Copy(ascii, 0, report, 1, Math.Min(64, ascii.Length))
            Pending.Enqueue(report) : unannounced += 1
        End Sub

        Private Function RawFields(line As String) As String()
            Dim f = line.Split(";"c).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
            While f.Count < 4 : f.Add("0") : End While
            Return f.Take(4).ToArray()
        End Function

        Private Function FirstRawA() As Double
            Dim lines = ReadLines("loadcell.txt")
            Dim v As Double
            If lines.Length > 0 Then Double.TryParse(RawFields(lines(0))(0), NumberStyles.Float, Inv, v)
            Return v
        End Function

        ' NET: coefficient A = grams / (gross - tare), written into settings.txt's coefficient line.
        Private Sub SetCoefA(grams As Double)
            If gross = tare Then Return
            Dim lines = File.ReadAllLines(StandFile("settings.txt"))
            If lines.Length = 0 Then Return
            Dim f = lines(0).Split(";"c)
            If f.Length < 2 Then Return
            f(1) = (grams / (gross - tare)).ToString("R", Inv)
            lines(0) = String.Join(";", f)
            File.WriteAllLines(StandFile("settings.txt"), lines)
        End Sub

        ' Timer tick: the stand is plugged while its folder exists.
        Private Sub Watch(state As Object)
            Dim dir = Folder()
            Dim now = Not String.IsNullOrEmpty(dir) AndAlso Directory.Exists(dir)
            Dim cb As Action(Of Integer, Integer)
            SyncLock Lock
                If now = plugged OrElse Not running Then Return
                plugged = now
                If Not now Then StopActivity()
                cb = notify
            End SyncLock
            If cb Is Nothing Then Return
            cb(If(now, NOTIFY_PLUGGED, NOTIFY_UNPLUGGED), STAND)
            cb(NOTIFY_CHANGED, STAND)
        End Sub

        ' Background thread: streams data lines at a pace the host keeps up with, and raises one
        ' READ per queued report.
        Private Sub PumpLoop()
            Do
                Wake.WaitOne(15)
                Dim n As Integer, cb As Action(Of Integer, Integer)
                SyncLock Lock
                    If Not running Then Return
                    If streaming AndAlso Pending.Count = 0 AndAlso (DateTime.UtcNow - lastStream).TotalMilliseconds >= 12 Then
                        Dim cells = ReadLines("loadcell.txt")
                        Dim raw = RawFields(If(cells.Length = 0, "", cells(sample Mod cells.Length)))
                        Send((sample * 0.002).ToString("0.000", Inv) & ";" & String.Join(";", raw) & ";")
                        sample += 1 : lastStream = DateTime.UtcNow
                    End If
                    n = If(readNotify, unannounced, 0) : unannounced = 0
                    cb = notify
                End SyncLock
                If cb IsNot Nothing Then
                    For i = 1 To n : cb(NOTIFY_READ, STAND) : Next
                End If
            Loop
        End Sub
    End Module
End Namespace
