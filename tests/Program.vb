Imports System.Diagnostics

' One user's machine for a test: a new HOME holding the player's data folder (~/.config/lecteur
' média) and a Desktop; Run starts a program there through tests.exe with a scenario.
Public Class Machine
    Implements IDisposable

    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "lm-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub New()
        Directory.CreateDirectory(Desktop)
    End Sub

    Public ReadOnly Property Config As String
        Get
            Return Path.Combine(Home, ".config")
        End Get
    End Property

    Public ReadOnly Property Data As String
        Get
            Return Path.Combine(Config, "lecteur média")
        End Get
    End Property

    Public ReadOnly Property Desktop As String
        Get
            Return Path.Combine(Home, "Desktop")
        End Get
    End Property

    ' Writes a file (its folders too) under HOME, one line per value.
    Public Function Put(relative As String, ParamArray lines As String()) As String
        Dim file = Path.Combine(Home, relative)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf)
        Return file
    End Function

    ' The programs as installed on this machine: a copy of bin (the player keeps its data beside
    ' it, in "lecteur média", since it is built portable).
    Public ReadOnly Property Programs As String
        Get
            Dim folder = Path.Combine(Home, "programme")
            If Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
                For Each file In Directory.GetFiles(Bin).Where(Function(f) Not f.EndsWith(".pdb"))
                    IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
                Next
            End If
            Return folder
        End Get
    End Property

    Public ReadOnly Property PlayerData As String
        Get
            Return Path.Combine(Programs, "lecteur média")
        End Get
    End Property

    ' Runs program (a path, or a name in Programs) with the scenario "Class.Method" through the
    ' driver beside it; returns its log, failing when the scenario failed or the program did
    ' not end.
    Public Function Run(program As String, scenario As String, Optional args As String = "", Optional seconds As Integer = 90) As String
        program = Path.Combine(Programs, program)
        Dim log = Path.Combine(Home, "test.log")
        IO.File.WriteAllText(log, "")
        ' The driver beside the program, under a name of its own: the player refuses to start
        ' beside a process that runs a program of its name, and xunit runs tests.exe.
        Dim driver = Path.Combine(Path.GetDirectoryName(program), "driver.exe")
        IO.File.Copy(Path.Combine(Bin, "tests.exe"), driver, True)
        Dim info = Mono($"""{driver}"" {scenario} ""{program}"" {args}", Path.GetDirectoryName(program))
        info.EnvironmentVariables("TEST_LOG") = log
        Using p = Process.Start(info)
            If Not p.WaitForExit(seconds * 1000) Then
                p.Kill()
                Assert.Fail("timed out: " & IO.File.ReadAllText(log))
            End If
        End Using
        Dim text = IO.File.ReadAllText(log)
        If text.Contains("FAIL:") Then Assert.Fail(text)
        Return text
    End Function

    ' Starts a program of Programs outside the driver, as ./run does.
    Public Function Start(program As String) As Process
        Return Process.Start(Mono($"""{Path.Combine(Programs, program)}""", Programs))
    End Function

    ' mono with these arguments, run on this machine from that folder (a user starts a program
    ' from its folder, ./run does so too).
    Private Function Mono(args As String, folder As String) As ProcessStartInfo
        Dim info As New ProcessStartInfo("mono", args) With {.UseShellExecute = False, .WorkingDirectory = folder}
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("LD_PRELOAD") = Path.Combine(Bin, "iomap.so")
        info.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        info.EnvironmentVariables.Remove("XDG_DATA_HOME")
        Return info
    End Function

    ' Copies programs of bin into a folder of this machine, so that they start from there.
    Public Function Install(folder As String, ParamArray files As String()) As String
        Dim target = Path.Combine(Home, folder)
        Directory.CreateDirectory(target)
        For Each name In files
            IO.File.Copy(Path.Combine(Bin, name), Path.Combine(target, name), True)
        Next
        Return target
    End Function

    ' The command lines of the processes still running on this machine (those with its HOME).
    Public Function Started() As String
        Dim found As New List(Of String)
        For Each proc In Directory.GetDirectories("/proc")
            Try
                If IO.File.ReadAllText(proc & "/environ").Split(ChrW(0)).Contains("HOME=" & Home) Then
                    found.Add(proc.Substring(6) & " " & IO.File.ReadAllText(proc & "/cmdline").Replace(ChrW(0), " "c))
                End If
            Catch ex As Exception
            End Try
        Next
        Return String.Join(vbLf, found)
    End Function

    ' Waits until a program that the one under test started outside the driver (the player
    ' restarted through rememarage, the utilities) shows a window of that title on the display:
    ' "lecteur média" is the player's main window (Form1 or Form136), "profil" its first start.
    ' Returns the first such window that is not among those given.
    Public Function WaitForWindow(title As String, Optional seconds As Integer = 90, Optional besides As String() = Nothing) As String
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Dim found = Shown(title).Except(If(besides, {})).FirstOrDefault()
            If found IsNot Nothing Then Return found
            If Date.Now > until Then Assert.Fail($"no window ""{title}""; running: {Started()}")
            Threading.Thread.Sleep(500)
        Loop
    End Function

    ' The windows of that title shown on the display (xwininfo, from x11-utils).
    Public Shared Function Shown(title As String) As String()
        Return Xwininfo("-root -children").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) line.Trim().Split(""""c)).
            Where(Function(parts) parts.Length > 2 AndAlso parts(1) = title AndAlso Xwininfo("-id " & parts(0).Trim()).Contains("IsViewable")).Select(Function(parts) parts(0).Trim()).ToArray()
    End Function

    ' Presses a key in that window (xdotool), as a user does.
    Public Shared Sub Press(window As String, key As String)
        Process.Start(New ProcessStartInfo("xdotool", $"key --window {window} {key}") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Private Shared Function Xwininfo(args As String) As String
        Dim info As New ProcessStartInfo("xwininfo", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(info)
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    ' Ends the processes still running on this machine.
    Public Sub Kill()
        For Each line In Started().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Try
                Process.GetProcessById(CInt(line.Split(" "c)(0))).Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Kill()
        Try
            Directory.Delete(Home, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
