' The tests share the process's current directory, where the programs read .\clock.ini.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out a fresh working folder as run.sh lays out run/, reads and sets clock.ini there, and
''' starts a program of bin/ in it.
''' </summary>
Module Fixture

    Public ReadOnly Sjis As Encoding = Encoding.GetEncoding(932)
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' A new current directory holding the shipped clock.ini and an empty trial table.
    ''' </summary>
    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "clocktest" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "C:/WINDOWS/system32"))
        File.Copy(Path.Combine(Bin, "clock.ini"), Path.Combine(dir, "clock.ini"))
        File.WriteAllText(Path.Combine(dir, "C:/WINDOWS/system32/sgnl.tbl"), "")
        Sh("ln -s C: c:", dir)
        Environment.CurrentDirectory = dir
        If Not watching Then
            AddHandler Application.ThreadException, AddressOf Thrown
            watching = True
        End If
        Return dir
    End Function

    Private watching As Boolean

    ''' <summary>
    ''' Mono may still hand a form that a test has closed a paint message, and answers it with
    ''' ObjectDisposedException: that one is let go, and any other is shown.
    ''' </summary>
    Sub Thrown(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        If Not TypeOf e.Exception Is ObjectDisposedException Then
            Console.WriteLine(e.Exception)
        End If
    End Sub

    Sub Sh(ByVal command As String, ByVal dir As String)
        Dim psi As New ProcessStartInfo("/bin/sh", "-c '" & command & "'")
        psi.UseShellExecute = False
        psi.WorkingDirectory = dir
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
        End Using
    End Sub

    Function Lines(ByVal file As String) As List(Of String)
        Return New List(Of String)(System.IO.File.ReadAllLines(file, Sjis))
    End Function

    ''' <summary>
    ''' The value of a "[key] value" line, or Nothing when there is none.
    ''' </summary>
    Function Ini(ByVal key As String, Optional ByVal file As String = "clock.ini") As String
        For Each line As String In Lines(file)
            If line.StartsWith(key & " ") OrElse line = key Then
                Return Mid(line, Len(key) + 2)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets "[key] value" lines; a value of Nothing drops the key.
    ''' </summary>
    Sub SetIni(ByVal file As String, ByVal ParamArray pairs() As String)
        Dim text As List(Of String) = Lines(file)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Dim key As String = pairs(i)
            text.RemoveAll(Function(l) l.StartsWith(key & " ") OrElse l = key)
            If pairs(i + 1) IsNot Nothing Then
                text.Add(key & " " & pairs(i + 1))
            End If
        Next
        System.IO.File.WriteAllText(file, String.Join(vbCrLf, text) & vbCrLf, Sjis)
    End Sub

    ''' <summary>
    ''' Puts a recorder in place of a program: each start adds its name and arguments to
    ''' started.log in the working folder.
    ''' </summary>
    Sub Recorder(ByVal name As String)
        File.WriteAllText(name, "#!/bin/sh" & vbLf & "echo ""$(basename ""$0"")"" $* >> started.log" & vbLf)
        Sh("chmod +x " & name, Environment.CurrentDirectory)
    End Sub

    ''' <summary>
    ''' What the recorders logged, after a moment for them to run.
    ''' </summary>
    Function Started() As String
        Threading.Thread.Sleep(500)
        If File.Exists("started.log") Then
            Return File.ReadAllText("started.log")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Starts a program of bin/ in the working folder, as run.sh starts it.
    ''' </summary>
    Function Run(ByVal exe As String) As Process
        Dim psi As New ProcessStartInfo("mono", Path.Combine(Bin, exe))
        psi.UseShellExecute = False
        psi.WorkingDirectory = Environment.CurrentDirectory
        Return Process.Start(psi)
    End Function

    ''' <summary>
    ''' Runs xdotool on the Xvfb display, for at most 20 seconds, and returns what it printed.
    ''' </summary>
    Function Xdo(ByVal args As String) As String
        Dim psi As New ProcessStartInfo("timeout", "20 xdotool " & args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim out As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out.Trim()
        End Using
    End Function

    ''' <summary>
    ''' The visible windows whose name fits the pattern.
    ''' </summary>
    Function Shown(ByVal name As String) As String()
        Return Xdo("search --onlyvisible --name """ & name & """").Split(CChar(vbLf))
    End Function

    ''' <summary>
    ''' A window whose name fits the pattern and that is not among those shown before, a moment
    ''' after it is shown, or "" when none comes within 20 seconds.
    ''' </summary>
    Function NewWindow(ByVal name As String, ByVal before() As String) As String
        For i As Integer = 1 To 40
            Threading.Thread.Sleep(500)
            For Each w As String In Shown(name)
                If w <> "" AndAlso Array.IndexOf(before, w) < 0 Then
                    Threading.Thread.Sleep(1000)
                    Return w
                End If
            Next
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Starts a program of bin/ and returns its window whose name fits the pattern.
    ''' </summary>
    Function RunWindow(ByVal exe As String, ByVal name As String, ByRef p As Process) As String
        Dim before() As String = Shown(name)
        p = Run(exe)
        Return NewWindow(name, before)
    End Function

    ''' <summary>
    ''' Lets this thread's windows take their messages for a while, as the program's loop does.
    ''' </summary>
    Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Closes a form a test made, and lets Mono take down its windows.
    ''' </summary>
    Sub Close(ByVal f As Form)
        f.Dispose()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Whether the program quits within 10 seconds; one that does not is stopped.
    ''' </summary>
    Function Quits(ByVal p As Process) As Boolean
        If p.WaitForExit(10000) Then
            Return True
        End If
        p.Kill()
        Return False
    End Function

End Module
