''' <summary>
''' Tests clockb, the options window that reads every setting from clock.ini into its tabs and
''' writes them back in endsub. Most tests build Form1 in process, set controls, call endsub and
''' compare clock.ini with what was there before. The others start clockb.exe and click controls at
''' points found by Spots, which lays out an in-process copy of the same form. Started shows whether
''' clocka is run again after a save.
''' </summary>
Public Class ClockbTests

    Function Options() As clockb.Form1
        Dim f As New clockb.Form1()
        ' Showing the form runs its load code, which fills the controls from clock.ini.
        f.Show()
        Return f
    End Function

    <Fact>
    Sub OpensShowingClockIniInEveryTab()
        NewFolder()
        SetIni("clock.ini", "[font]", "16", "[wide]", "off", "[color]", "赤", "[bcolor]", "透明", "[toumei]", "0.3",
               "[taskbar]", "on", "[temae]", "0", "[15]", "a.wav", "[f4]", "d.wav", "[gd30]", "三十分", "[gds4]", "予定4",
               "[wavgaid]", "0000001000000000001", "[hh]", "24", "[h3]", "07", "[m3]", "45", "[date2]", "2026/12/24",
               "[pipeet]", "20", "[wavcnt]", "3", "[loot]", "2", "[douwn]", "2330", "[douwnflg]", "2", "[timeadd]", "6")
        ' The raw bytes are kept so the test can show that a save with no changes leaves the file
        ' byte for byte the same.
        Dim before() As Byte = File.ReadAllBytes("clock.ini")
        Dim f As clockb.Form1 = Options()
        Try
            Assert.Equal("16", f.ComboBox2.Text)
            Assert.True(f.RadioButton2.Checked)
            Assert.Equal("赤", f.ComboBox6.Text)
            Assert.Equal("透明", f.ComboBox7.Text)
            Assert.True(f.RadioButton6.Checked)
            Assert.True(f.RadioButton3.Checked)
            Assert.False(f.CheckBox17.Checked)
            Assert.Equal("a.wav", f.TextBox3.Text)
            Assert.Equal("d.wav", f.TextBox6.Text)
            Assert.Equal("三十分", f.RichTextBox6.Text)
            Assert.Equal("予定4", f.RichTextBox5.Text)
            Assert.False(f.CheckBox1.Checked)
            Assert.True(f.CheckBox4.Checked)
            Assert.True(f.CheckBox16.Checked)
            Assert.Equal("毎時", f.ComboBox3.Text)
            ' [h3] "07" appears as "7", and [m3] "45" is split into tens "4" and ones "5".
            Assert.Equal("7", f.ComboBox14.Text)
            Assert.Equal("4", f.ComboBox15.Text)
            Assert.Equal("5", f.ComboBox16.Text)
            Assert.Equal(0, f.DomainUpDown1.SelectedIndex)
            Assert.Equal(1, f.DomainUpDown2.SelectedIndex)
            Assert.Equal(#12/24/2026#, f.DateTimePicker2.Value.Date)
            Assert.Equal("20", f.ComboBox1.Text)
            Assert.Equal("3", f.ComboBox17.Text)
            Assert.True(f.RadioButton10.Checked)
            ' [douwnflg] 2 checks the second of CheckBox18 to CheckBox20. Below, CheckBox20
            ' checked stores "3", so the three boxes act as one choice.
            Assert.True(f.CheckBox19.Checked)
            ' The label is built from [douwn] 2330 as hour 23 and minute 30.
            Assert.Equal("23時30分電電断実行予定", f.Label17.Text)
            Assert.Equal(6D, f.NumericUpDown1.Value)
            ' Nothing is changed yet, so saving writes nothing.
            f.endsub()
            Assert.Equal(before, File.ReadAllBytes("clock.ini"))
            ' Checking another action leaves it alone checked, and it is the one saved.
            f.CheckBox20.Checked = True
            Assert.Equal(New Boolean() {False, False, True}, New Boolean() {f.CheckBox18.Checked, f.CheckBox19.Checked, f.CheckBox20.Checked})
            Assert.Equal("3", f.douwnflg)
        Finally
            Close(f)
        End Try
    End Sub

    ''' <summary>
    ''' OK saves through endsub: only the changed message's line is rewritten, without its line
    ''' break, and clocka is not started again for a message.
    ''' </summary>
    <Fact>
    Sub OkWritesTheChangedKeyAndLeavesTheOthers()
        NewFolder()
        Recorder("clocka.exe")
        Dim expected As List(Of String) = Lines("clock.ini")
        ' An empty message is stored as its key followed by a space. After the change, the two
        ' lines are joined into one with no line break between them.
        expected(expected.IndexOf("[gd15] ")) = "[gd15] 一行目二行目"
        Dim f As clockb.Form1 = Options()
        f.RichTextBox1.Text = "一行目" & vbLf & "二行目"
        f.endsub()
        Close(f)
        Assert.Equal(expected, Lines("clock.ini"))
        ' Changing a message alone must not restart clocka, so nothing is launched.
        Assert.Equal("", Started())
    End Sub

    ''' <summary>
    ''' A new font size or 秒/分表示 sizes the clock for it and starts clocka again.
    ''' </summary>
    <Theory>
    <InlineData("38", "on", "38", "204", "60", "204")>
    <InlineData("12", "off", "28", "44", "19", "46")>
    Sub OkWithANewLookSizesTheClockAndStartsItAgain(ByVal font As String, ByVal wide As String, ByVal texth As String,
                                                  ByVal textw As String, ByVal formh As String, ByVal formw As String)
        NewFolder()
        Recorder("clocka.exe")
        Dim f As clockb.Form1 = Options()
        ' The font is selected by its index in the list, so the box's change handling runs as it
        ' would for a user's pick.
        f.ComboBox2.SelectedIndex = f.ComboBox2.Items.IndexOf(font)
        f.RadioButton2.Checked = (wide = "off")
        f.endsub()
        Close(f)
        ' The saved sizes come from fontcnv's table. Font 38 with seconds gives 38, 204, 60 and
        ' 204; font 12 without seconds gives 28, 44, 19 and 46.
        Assert.Equal(New String() {font, wide, texth, textw, formh, formw},
                     New String() {Ini("[font]"), Ini("[wide]"), Ini("[texth]"), Ini("[textw]"), Ini("[formh]"), Ini("[formw]")})
        Assert.Equal("clocka.exe" & vbLf, Started())
    End Sub

    <Fact>
    Sub EndsubRules()
        Dim f As New clockb.Form1()
        Dim message As String = "ab" & vbCrLf & "c" & vbLf & "d"
        ' denbun changes its argument in place and removes both CR and LF, so "ab", "c" and "d"
        ' join into "abcd".
        f.denbun(message)
        Assert.Equal("abcd", message)
        Dim flags As String = "0000"
        ' setchekbox sets the flag at a 1-based position to "1" when true and "0" when false.
        f.setchekbox(flags, 2, True)
        Assert.Equal("0100", flags)
        f.setchekbox(flags, 2, False)
        Assert.Equal("0000", flags)
        ' A size the table does not hold leaves the clock's sizes as they were.
        f.fontsize = "10"
        f.texth = "28"
        f.fontcnv()
        Assert.Equal("28", f.texth)
        Close(f)
    End Sub

    ''' <summary>
    ''' Where the named controls' middles stand in the options window, as one such form lays
    ''' them out.
    ''' </summary>
    Function Spots(ByVal ParamArray names() As String) As String()
        Dim f As clockb.Form1 = Options()
        Dim at(names.Length - 1) As String
        For i As Integer = 0 To names.Length - 1
            Dim c As Control = f.Controls.Find(names(i), True)(0)
            ' Left and Top are measured inside the control's container, such as a tab page or
            ' group box. The middle point is therefore turned into screen coordinates and then
            ' into the form's client coordinates, which is what a mouse move relative to the
            ' window uses.
            Dim p As Point = f.PointToClient(c.Parent.PointToScreen(New Point(c.Left + c.Width \ 2, c.Top + c.Height \ 2)))
            at(i) = p.X & " " & p.Y
        Next
        ' Only the measured points are needed, so the copy is closed before the real program
        ' starts.
        Close(f)
        Return at
    End Function

    Function Click(ByVal window As String, ByVal spot As String) As String
        Return Xdo("mousemove --window " & window & " " & spot & " click 1")
    End Function

    <Fact>
    Sub CancelQuitsAndLeavesClockIniAsItWas()
        NewFolder()
        Dim before() As Byte = File.ReadAllBytes("clock.ini")
        ' CheckBox1 is clicked to make an unsaved change, and Button12 must then quit without
        ' writing it.
        Dim at() As String = Spots("CheckBox1", "Button12")
        Dim p As Process = Nothing
        Dim w As String = RunWindow("clockb.exe", "^clocka ", p)
        Click(w, at(0))
        Click(w, at(1))
        Assert.True(Quits(p))
        Assert.Equal(before, File.ReadAllBytes("clock.ini"))
    End Sub

    ''' <summary>
    ''' "..." beside the :15 wave picks a file, テスト plays it and OK saves it.
    ''' </summary>
    <Fact>
    Sub WaveButtonPicksAFileTestPlaysItAndOkSavesIt()
        NewFolder()
        ' An empty file is enough, because the test checks only which path was played and saved.
        File.WriteAllText("chime.wav", "")
        Dim wave As String = Path.GetFullPath("chime.wav")
        Dim at() As String = Spots("Button3", "Button6", "Button11")
        Dim p As Process = Nothing
        Dim w As String = RunWindow("clockb.exe", "^clocka ", p)
        ' The Open windows already on screen are listed first, so that NewWindow can pick out the
        ' dialog the button opens.
        Dim dialogs() As String = Shown("^Open$")
        Click(w, at(0))
        Dim dialog As String = NewWindow("^Open$", dialogs)
        Assert.NotEqual("", dialog)
        ' The pointer is moved over the dialog so that the typed path and the Return reach it.
        Xdo("mousemove --window " & dialog & " 200 200")
        Xdo("type --delay 20 " & wave)
        Xdo("key Return")
        ' The pause gives the dialog time to close and hand the path back before テスト is clicked.
        Threading.Thread.Sleep(1000)
        Click(w, at(1))
        Click(w, at(2))
        Assert.True(Quits(p))
        Assert.Equal(wave & vbLf, File.ReadAllText("sound.log"))
        Assert.Equal(wave, Ini("[15]"))
    End Sub

    ''' <summary>
    ''' The window's menu バージョン shows the About window, and its OK closes it.
    ''' </summary>
    <Fact>
    Sub VersionShowsTheAboutWindowAndOkClosesIt()
        NewFolder()
        ' The Y of GroupBox8's middle gives a spot with no control on it, where a right click
        ' opens the window's own menu.
        Dim blank As String = Spots("GroupBox8")(0).Split(" "c)(1)
        Dim p As Process = Nothing
        Dim w As String = RunWindow("clockb.exe", "^clocka ", p)
        Dim windows() As String = Shown("^clocka ")
        Xdo("mousemove --window " & w & " 20 " & blank & " click 3")
        Threading.Thread.Sleep(500)
        ' Moving 20,8 from the right-click point reaches the menu's first item, which is バージョン.
        Xdo("mousemove_relative 20 8 click 1")
        Dim about As String = NewWindow("^clocka ", windows)
        Assert.NotEqual("", about)
        Xdo("key --window " & about & " Return")
        Threading.Thread.Sleep(1000)
        ' The About window's id must no longer be listed among the windows on screen.
        Assert.DoesNotContain(about, Shown("^clocka "))
        ' The options window is still open, so the process is killed to end it.
        p.Kill()
    End Sub

End Class
