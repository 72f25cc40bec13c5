''' <summary>
''' Tests clocka's main window in two ways: in process, by building Form1 and calling its members or
''' pumping its message loop, and out of process, by starting the program and driving mouse and keys
''' through Xdo. Every test first calls NewFolder and writes the clock.ini keys it needs with
''' SetIni. It then checks results with Ini, with sound.log, or with Started, whose expected text
''' lists each program registered through Recorder that was launched, one per line. In-process forms
''' end in Done so their timers stop before closing.
''' </summary>
Public Class ClockaTests

    ''' <summary>
    ''' A clock started as the program starts it, with its timer stopped.
    ''' </summary>
    Function Clock() As clocka.Form1
        ' Show runs the form's load code before the timer is stopped, so the clock is set up as at
        ' a real start and ticks only when a test asks.
        Dim f As New clocka.Form1()
        f.Show()
        f.aTimer.Enabled = False
        Return f
    End Function

    ''' <summary>
    ''' Stops a clock's timers, the designer's too, and closes it.
    ''' </summary>
    Sub Done(ByVal f As clocka.Form1)
        f.aTimer.Enabled = False
        ' Timer1 also runs after load, so both timers are turned off here; otherwise a tick could
        ' fire on a form that is closing.
        f.Timer1.Enabled = False
        Close(f)
    End Sub

    ''' <summary>
    ''' The trial check keeps its [date] key in this drive-path file, apart from clock.ini.
    ''' </summary>
    Const Table As String = "C:/WINDOWS/system32/sgnl.tbl"

    <Fact>
    Sub FirstStartShowsTheTimeAsClockIniSays()
        NewFolder()
        SetIni("clock.ini", "[xpoint]", "5000", "[ypoint]", "30", "[font]", "16", "[color]", "赤",
               "[bcolor]", "黒", "[toumei]", "0.7", "[temae]", "0", "[taskbar]", "on")
        ' The clock's tick must change its controls from the window's own thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Dim f As New clocka.Form1()
        f.Show()
        Try
            ' Waiting past one second lets at least one tick fill the text box, and the second
            ' wait must change the seconds shown.
            Pump(1200)
            Dim first As String = f.TextBox1.Text
            Pump(1000)
            Assert.NotEqual(first, f.TextBox1.Text)
            ' Parsing the displayed text as a time and allowing at most one second of difference
            ' absorbs a tick that lands between the two reads.
            Assert.InRange(Math.Abs(DateDiff(DateInterval.Second, CDate(f.TextBox1.Text), CDate(Mid(Now(), 12, 8)))), 0, 1)
            ' The first start records the trial's start and turns [INIT] on, so the rest applies.
            Assert.Equal(CStr(Today()), Ini("[date]", Table))
            Assert.Equal("on", Ini("[INIT]"))
            ' [xpoint] 5000 lies beyond the screen, so the clock is expected to sit flush with the
            ' right edge, at the screen width minus the text box width.
            Assert.Equal(Screen.PrimaryScreen.Bounds.Width - f.TextBox1.Width, f.Location.X)
            Assert.Equal(30, f.Location.Y)
            Assert.Equal(16.0F, f.TextBox1.Font.Size)
            Assert.True(f.TextBox1.Font.Bold)
            Assert.Equal(Color.Red, f.TextBox1.ForeColor)
            Assert.Equal(Color.Black, f.BackColor)
            ' Opacity is compared to two decimals, which absorbs rounding of the stored value.
            Assert.Equal(0.7, f.Opacity, 2)
            Assert.False(f.TopMost)
            Assert.True(f.ShowInTaskbar)
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            Done(f)
        End Try
    End Sub

    <Fact>
    Sub WideOffShowsMinutesOnlyAndClearShowsThrough()
        NewFolder()
        SetIni("clock.ini", "[wide]", "off", "[bcolor]", "透明")
        Dim f As New clocka.Form1()
        f.Show()
        Try
            Pump(1200)
            ' With [wide] off the text is only hours and minutes, so it matches Format "H:mm"
            ' without a seconds part.
            Assert.Equal(Format(Now(), "H:mm"), f.TextBox1.Text)
            ' The transparent background is made from a purple key. The form and the text box both
            ' use purple, so that area shows through.
            Assert.Equal(Color.Purple, f.TransparencyKey)
            Assert.Equal(Color.Purple, f.TextBox1.BackColor)
        Finally
            Done(f)
        End Try
    End Sub

    <Fact>
    Sub DragMovesTheClockAndQuitSavesWhereItIs()
        NewFolder()
        SetIni("clock.ini", "[xpoint]", "300", "[ypoint]", "500")
        Dim p As Process = Nothing
        Dim w As String = RunWindow("clocka.exe", "Clocka\)", p)
        ' The button goes down at 10,8 inside the window and stays down through the moves below.
        Xdo("mousemove --window " & w & " 10 8 mousedown 1")
        For i As Integer = 1 To 5
            ' Five moves of -20,30 add up to -100,150, which takes the saved 300,500 to the
            ' 200,650 checked at the end.
            Xdo("mousemove_relative -- -20 30")
            Threading.Thread.Sleep(100)
        Next
        Xdo("mouseup 1")
        ' The click brings focus back to the clock so that ctrl+q quits it, and quitting is what
        ' writes the position.
        Xdo("click 1 key ctrl+q")
        Assert.True(Quits(p))
        Assert.Equal("200", Ini("[xpoint]"))
        Assert.Equal("650", Ini("[ypoint]"))
    End Sub

    <Fact>
    Sub TrayHidesTheClockUntilItsIconIsClicked()
        NewFolder()
        Dim f As clocka.Form1 = Clock()
        Try
            f.MenuItem1.PerformClick()
            Assert.False(f.Visible)
            Assert.True(f.NotifyIcon1.Visible)
            Assert.StartsWith("clocka", f.NotifyIcon1.Text)
            ' The tray icon's mouse handler is not public, so it is called through reflection with
            ' a single left click at 0,0.
            f.GetType().GetMethod("NotifyIcon1_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(f, New Object() {f.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            Assert.True(f.Visible)
            Assert.False(f.NotifyIcon1.Visible)
        Finally
            Done(f)
        End Try
    End Sub

    <Fact>
    Sub OptionsSavesThePositionAndStartsClockb()
        NewFolder()
        Recorder("clockb.exe")
        Dim f As clocka.Form1 = Clock()
        Try
            ' The location is set just before the menu item so that the saved [xpoint] and
            ' [ypoint] can only come from this point.
            f.Location = New Point(100, 200)
            f.MenuItem9.PerformClick()
            Assert.Equal("clockb.exe" & vbLf, Started())
            Assert.Equal("100", Ini("[xpoint]"))
            Assert.Equal("200", Ini("[ypoint]"))
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' A quarter-hour chime and a dated alarm: the wave plays [wavcnt] times where its flag is set,
    ''' and clockf starts, after [gaideno] is written, only where the message flag is set.
    ''' </summary>
    <Theory>
    <InlineData("15", 1, 6, "[15]", True)>
    <InlineData("02", 12, 17, "[f2]", False)>
    Sub ChimePlaysAndStartsClockfByItsFlags(ByVal gaideno As String, ByVal wavflag As Integer, ByVal msgflag As Integer,
                                           ByVal wavkey As String, ByVal message As Boolean)
        NewFolder()
        Recorder("clockf.exe")
        ' The flag string has 19 positions, all "0", and Mid numbers them from 1. The "15" case
        ' sets position 1 for the wave and 6 for the message; the "02" case sets 12 and leaves 17
        ' at "0".
        Dim flags As String = StrDup(19, "0"c)
        Mid(flags, wavflag, 1) = "1"
        Mid(flags, msgflag, 1) = If(message, "1", "0")
        SetIni("clock.ini", wavkey, "chime.wav", "[wavcnt]", "3", "[gaideno]", "00")
        Dim f As New clocka.Form1()
        f.wavgaid = flags
        f.gaideno = gaideno
        f.playsub()
        Done(f)
        ' [wavcnt] 3 means three plays, so sound.log holds the wave's name on three lines.
        Assert.Equal("chime.wav" & vbLf & "chime.wav" & vbLf & "chime.wav" & vbLf, File.ReadAllText("sound.log"))
        Assert.Equal(If(message, "clockf.exe" & vbLf, ""), Started())
        ' [gaideno] starts as "00" and changes to the current gaideno only when the message flag
        ' sends clockf.
        Assert.Equal(If(message, gaideno, "00"), Ini("[gaideno]"))
    End Sub

    <Theory>
    <InlineData("1", "rundll32.exe PowrProf.dll,SetSuspendState")>
    <InlineData("2", "shutdown.exe /s /f")>
    <InlineData("3", "shutdown.exe /r /f")>
    Sub PowerScheduleRunsTheCommandOfItsFlag(ByVal douwnflg As String, ByVal command As String)
        NewFolder()
        Recorder("C:/WINDOWS/system32/shutdown.exe")
        Recorder("C:/WINDOWS/system32/rundll32.exe")
        SetIni("clock.ini", "[douwn]", "2330", "[douwnflg]", douwnflg)
        Dim f As New clocka.Form1()
        f.tblrdonry()
        ' tblrdonry splits [douwn] "2330" into hour 23 and minute 30, and powertwounsub then picks
        ' its command by [douwnflg].
        Assert.Equal(23, f.douwn1)
        Assert.Equal(30, f.douwn2)
        f.powertwounsub()
        Done(f)
        Assert.Equal(command & vbLf, Started())
    End Sub

    ''' <summary>
    ''' The shipped clock.ini has an empty [douwn]; an older one may have none.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData(Nothing)>
    Sub WithoutAPowerTimeNoPowerScheduleRuns(ByVal douwn As String)
        NewFolder()
        SetIni("clock.ini", "[douwn]", douwn)
        Dim f As New clocka.Form1()
        f.tblrdonry()
        Done(f)
        ' An hour outside 0 to 23 can never match a clock hour, so no power action is scheduled.
        Assert.NotInRange(f.douwn1, 0, 23)
    End Sub

    <Fact>
    Sub FirstStartRecordsTheTrialStart()
        NewFolder()
        Dim f As New clocka.Form1()
        ' With no [INIT] and no table, passwdchk counts this as the first start: result 0, [INIT]
        ' turned on and today's date recorded.
        f.passwdchk()
        Done(f)
        Assert.Equal(0, f.passwdinf)
        Assert.Equal("on", Ini("[INIT]"))
        Assert.Equal(CStr(Today()), Ini("[date]", Table))
    End Sub

    ''' <summary>
    ''' -1 without [INIT], -2 for an unknown one; with [INIT] on, a trial begun 14 days ago runs
    ''' and one begun 15 days ago is over and starts clocke.
    ''' </summary>
    <Theory>
    <InlineData(Nothing, 0, -1)>
    <InlineData("xyz", 0, -2)>
    <InlineData("on", 14, 0)>
    <InlineData("on", 15, 1)>
    Sub TrialCheckOutcomes(ByVal init As String, ByVal daysago As Integer, ByVal outcome As Integer)
        NewFolder()
        Recorder("clocke.exe")
        SetIni("clock.ini", "[INIT]", init)
        ' The trial's start is moved back daysago days. At 14 days passwdinf stays 0; at 15 it
        ' becomes 1 and clocke is started.
        SetIni(Table, "[date]", CStr(Today().AddDays(-daysago)))
        Dim f As New clocka.Form1()
        f.passwdchk()
        Done(f)
        Assert.Equal(outcome, f.passwdinf)
        Assert.Equal(If(outcome = 1, "clocke.exe" & vbLf, ""), Started())
    End Sub

    <Fact>
    Sub ClockeTellsTheTrialIsOverAndQuits()
        NewFolder()
        Dim p As Process = Nothing
        ' A non-empty window id shows that clocke really opened its window before Return is sent
        ' to it.
        Dim w As String = RunWindow("clocke.exe", "^clocke$", p)
        Assert.NotEqual("", w)
        Xdo("key --window " & w & " Return")
        Assert.True(Quits(p))
    End Sub

End Class
