Public Class ClockcfTests

    Sub Message(ByVal flags As String)
        NewFolder()
        Recorder("clockc.exe")
        SetIni("clock.ini", "[gaideno]", "15", "[wavgaid]", flags, "[gd15]", "お茶の時間", "[pipeet]", "10")
    End Sub

    <Fact>
    Sub ClockcShowsTheMessageInTheTray()
        Message("0000010000000000000")
        Dim f As New clockc.Form1()
        f.aTimer.Enabled = False
        Dim icon As NotifyIcon = CType(f.GetType().GetProperty("NotifyIcon", Reflection.BindingFlags.NonPublic Or
                                       Reflection.BindingFlags.Instance).GetValue(f), NotifyIcon)
        Try
            Assert.True(icon.Visible)
            Assert.StartsWith("clocka ", icon.Text)
            Assert.EndsWith(vbCrLf & "お茶の時間", icon.Text)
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

    Function Left(ByVal window As String) As Integer
        Return CInt(Xdo("getwindowgeometry --shell " & window).Split(CChar(vbLf))(1).Substring(2))
    End Function

End Class
