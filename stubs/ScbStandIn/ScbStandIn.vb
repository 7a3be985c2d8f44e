' SCB stand-in: replaces the SCB, the rudder-indicator control box that the calibration tool
' talks to over a serial port. It opens a pseudo-terminal, keeps its slave end open and answers
' the tool's commands from its own state. Every write changes the live state, every read answers
' from it; "%" stores the live state in <folder>/state, which is loaded when it starts again
' (the factory state when there is none). "?0>" answers the rudder sensor's present value, read
' from <folder>/sensor at each request (32768 when that file is missing).
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Public Module Program
    Sub Main(ByVal args() As String)
        Dim box As New Scb(If(args.Length > 0, args(0), "."))
        Console.WriteLine("SCB stand-in on " & box.Start())
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module

Public Class Scb
    Declare Function posix_openpt Lib "libc.so.6" (ByVal flags As Integer) As Integer
    Declare Function grantpt Lib "libc.so.6" (ByVal fd As Integer) As Integer
    Declare Function unlockpt Lib "libc.so.6" (ByVal fd As Integer) As Integer
    Declare Function ptsname Lib "libc.so.6" (ByVal fd As Integer) As IntPtr
    Declare Function libc_open Lib "libc.so.6" Alias "open" (ByVal path As String, ByVal flags As Integer) As Integer
    Declare Function libc_read Lib "libc.so.6" Alias "read" (ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function libc_write Lib "libc.so.6" Alias "write" (ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    Declare Function libc_close Lib "libc.so.6" Alias "close" (ByVal fd As Integer) As Integer
    Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100, O_NONBLOCK As Integer = &H800

    ' The wire and the state file are ISO-8859-1: one byte a character, "ÿ" padding included.
    Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Shared ReadOnly Commands() As String = {"^&#", "^&>", "^&<([^!]*)!", "^~>", "^~<((?:[^,]*,){28})",
        "^\^(\d+)>", "^\^(\d+)<([^!]*)!", "^\?(\d+)\^(\d+),", "^\?(\d+)<(\d+),(\d+),!", "^\?0>", "^%", "^@"}

    Public Input(17) As Integer                 ' Plaar(0..8) then Corar(0..8)
    Public Info As New List(Of String)          ' the 30 fields of the "~>" reply, in its order
    Public Outputs(9)() As Integer              ' each output curve; its length is the point count
    Public Positions(9) As Integer              ' the point each output is driven to
    Private ReadOnly folder As String
    Private master As Integer = -1
    Private slave As Integer = -1

    Public Sub New(ByVal stateFolder As String)
        folder = stateFolder
        If File.Exists(Path.Combine(folder, "state")) Then
            Dim lines() As String = File.ReadAllLines(Path.Combine(folder, "state"), Latin1)
            SetInput(lines(0))
            Info.AddRange(lines(1).Split(","c).Take(30))
            For channel As Integer = 0 To 9
                SetOutput(channel, lines(channel + 2))
            Next
        Else
            ' The program's own defaults: Main.InputReset on the Plaar of Main's constructor,
            ' Main.ResetOutput on seven points, and the names and flags of the Settings designer.
            Dim plaar() As Integer = {35, 33, 20, 10, 0, 10, 20, 33, 35}
            For point As Integer = 0 To 8
                Input(point) = plaar(point)
                Input(point + 9) = If(point < 5, 32767.5 - 28398.5 / plaar(1) * plaar(point), 28398.5 / plaar(7) * plaar(point) + 32767.5)
            Next
            Input(9) = 0
            Input(17) = 65535
            For channel As Integer = 0 To 9
                Outputs(channel) = Enumerable.Range(0, 7).Select(Function(point) CInt(56797 / 6 * point + 4369)).ToArray()
            Next
            Info.AddRange({"0", "0", "0"})
            Info.AddRange(Enumerable.Range(1, 10).Select(Function(number) "Indicator " & number))
            Info.AddRange(Enumerable.Repeat("1", 10))
            Info.AddRange({"", "", "", "", "", "1", "0"})
        End If
    End Sub

    ''' <summary>Opens the pseudo-terminal, starts answering on it and returns its slave's path.</summary>
    Public Function Start() As String
        master = posix_openpt(O_RDWR Or O_NOCTTY Or O_NONBLOCK)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then Throw New IOException("no pseudo-terminal")
        Dim slavePath As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(master))
        ' Held open so that the program's closing the port does not hang the terminal up.
        slave = libc_open(slavePath, O_RDWR Or O_NOCTTY)
        Dim reader As New Thread(AddressOf Serve) With {.IsBackground = True}
        reader.Start()
        Return slavePath
    End Function

    Public Sub [Stop]()
        Dim fd As Integer = master
        master = -1
        Thread.Sleep(50)
        libc_close(fd)
        libc_close(slave)
    End Sub

    Private Sub Serve()
        Dim received As String = ""
        Dim chunk(255) As Byte
        While master >= 0
            Dim count As Integer = libc_read(master, chunk, New IntPtr(chunk.Length)).ToInt32()
            If count <= 0 Then
                Thread.Sleep(5)
                Continue While
            End If
            received &= Latin1.GetString(chunk, 0, count)
            Do While received.Length > 0
                Dim found As Match = Nothing
                Dim command As Integer = Array.FindIndex(Commands, Function(pattern)
                                                                       found = Regex.Match(received, pattern)
                                                                       Return found.Success
                                                                   End Function)
                If command >= 0 Then
                    received = received.Substring(found.Length)
                    Execute(command, found.Groups)
                ElseIf "&~^?%@".IndexOf(received(0)) < 0 Then
                    received = received.Substring(1)
                Else
                    Exit Do
                End If
            Loop
        End While
    End Sub

    Private Sub Execute(ByVal command As Integer, ByVal field As GroupCollection)
        Select Case command
            Case 0
                Reply("!$", "probe")
            Case 1
                Reply(String.Concat(Input.Select(Function(value) value.ToString("D5"))), "read input curve")
            Case 2
                SetInput(field(1).Value)
                Console.WriteLine("write input curve: " & field(1).Value)
            Case 3
                Reply(String.Concat(Info.Select(Function(text) text & ",")), "read system info")
            Case 4
                Info.RemoveRange(0, 28)
                Info.InsertRange(0, field(1).Value.Split(","c).Take(28))
                Console.WriteLine("write system info: " & field(1).Value.Replace("ÿ", ""))
            Case 5
                Dim curve() As Integer = Outputs(field(1).Value)
                Reply(curve.Length.ToString("D5") & String.Concat(curve.Select(Function(value) value.ToString("D5"))), "read output curve " & field(1).Value)
            Case 6
                SetOutput(field(1).Value, field(2).Value)
                Console.WriteLine("write output curve " & field(1).Value & ": " & field(2).Value)
            Case 7
                Positions(field(1).Value) = field(2).Value
                Console.WriteLine("output " & field(1).Value & " to point " & field(2).Value)
            Case 8
                Outputs(field(1).Value)(field(2).Value) = field(3).Value
                Console.WriteLine("output " & field(1).Value & " point " & field(2).Value & " set to " & field(3).Value)
            Case 9
                Dim sensor As String = Path.Combine(folder, "sensor")
                Reply(If(File.Exists(sensor), File.ReadAllText(sensor).Trim(), "32768"), "read sensor")
            Case 10
                Save()
            Case 11
                Console.WriteLine("disconnect")
        End Select
    End Sub

    ''' <summary>Stores the live state, as the bodies of the write commands, one a line.</summary>
    Public Sub Save()
        Dim lines As New List(Of String) From {String.Join(",", Input) & ",", String.Concat(Info.Select(Function(text) text & ","))}
        lines.AddRange(Outputs.Select(Function(curve) curve.Length & "," & String.Concat(curve.Select(Function(value) value & ","))))
        File.WriteAllLines(Path.Combine(folder, "state"), lines, Latin1)
        Console.WriteLine("save in " & Path.Combine(folder, "state"))
    End Sub

    Private Sub Reply(ByVal text As String, ByVal what As String)
        Dim bytes() As Byte = Latin1.GetBytes(text)
        libc_write(master, bytes, New IntPtr(bytes.Length))
        Console.WriteLine(what & ": " & text.Replace("ÿ", ""))
    End Sub

    Private Sub SetInput(ByVal values As String)
        Input = values.Split(","c).Take(18).Select(Function(value) CInt(value)).ToArray()
    End Sub

    ' The count first, then that many values, as "^ch<" sends them.
    Private Sub SetOutput(ByVal channel As Integer, ByVal values As String)
        Dim fields() As Integer = values.Split(","c).Where(Function(value) value <> "").Select(Function(value) CInt(value)).ToArray()
        Outputs(channel) = fields.Skip(1).Take(fields(0)).ToArray()
    End Sub
End Class
