Public Class ClockcfTests

    Sub Message(ByVal flags As String, Optional ByVal text As String = "お茶の時間")
        NewFolder()
        Recorder("clockc.exe")
        SetIni("clock.ini", "[gaideno]", "15", "[wavgaid]", flags, "[gd15]", text, "[pipeet]", "10")
    End Sub

    ''' <summary>
    ''' A tray tip holds 63 characters, so a longer message is cut there.
    ''' </summary>
    <Theory>
    <InlineData("お茶の時間")>
    <InlineData("会議室へ移動してください。資料は三部印刷し、議事録の担当は前回と同じです。")>
    Sub ClockcShowsTheMessageInTheTray(ByVal text As String)
        Message("0000010000000000000", text)
        Dim f As New clockc.Form1()
        f.aTimer.Enabled = False
        Dim icon As NotifyIcon = CType(f.GetType().GetProperty("NotifyIcon", Reflection.BindingFlags.NonPublic Or
                                       Reflection.BindingFlags.Instance).GetValue(f), NotifyIcon)
        Try
            Assert.True(icon.Visible)
            Assert.StartsWith("clocka ", f.msg)
            Assert.EndsWith(vbCrLf & text, f.msg)
            Assert.Equal(Mid(f.msg, 1, 63), icon.Text)
        Finally
            icon.Visible = False
            Close(f)
        End Try
    End Sub

    <Fact>
    Sub WithoutItsFlagClockcAndClockfQuitAtOnce()
        Message("0000000000000000000")
        Assert.True(Quits(Run("clockc.exe")))
        Assert.True(Quits(Run("clockf.exe")))
        Assert.Equal("", Started())
    End Sub

    ''' <summary>
    ''' [loot] 1 scrolls the message from the left edge to the right, 2 from the right edge to the
    ''' left; clockf ends after about [pipeet] seconds.
    ''' </summary>
    <Theory>
    <InlineData("1")>
    <InlineData("2")>
    Sub ClockfScrollsTheMessageAndStartsClockc(ByVal loot As String)
        Message("0000010000000000000")
        SetIni("clock.ini", "[loot]", loot, "[pipeet]", "4")
        Dim p As Process = Nothing
        Dim bar As String = RunWindow("clockf.exe", "^$", p)
        Dim first As Integer = Left(bar)
        Threading.Thread.Sleep(1000)
        Dim second As Integer = Left(bar)
        Assert.True(If(loot = "1", second > first, second < first), first & " " & second)
        Assert.True(Quits(p))
        Assert.Equal("clockc.exe" & vbLf, Started())
    End Sub

    ''' <summary>
    ''' The scroll moves the window from the window's own thread.
    ''' </summary>
    <Fact>
    Sub ClockfScrollsFromItsWindowsThread()
        Message("0000010000000000000")
        SetIni("clock.ini", "[loot]", "2", "[pipeet]", "100000")
        Control.CheckForIllegalCrossThreadCalls = True
        Dim f As New clockf.Form1()
        Try
            f.Show()
            Dim first As Integer = f.Left
            Pump(3000)
            Assert.True(f.Left < first, first & " " & f.Left)
            Assert.Equal(0, f.errno)
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            ' The scroll's timer cannot be stopped and would end this process after [pipeet]
            ' ticks, so the form stays, hidden, for the ticks it still takes.
            f.Hide()
        End Try
    End Sub

    Function Left(ByVal window As String) As Integer
        Return CInt(Xdo("getwindowgeometry --shell " & window).Split(CChar(vbLf))(1).Substring(2))
    End Function

End Class
