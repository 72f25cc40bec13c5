' Shows the current time in TextBox1, runs chimes, dated alarms and a scheduled standby, shutdown
' or restart, with every setting read from and saved to clock.ini through filefcp.TBLRD and TBLWT.
' On load it refuses a second running copy and runs the INIT and expiry check. It then applies
' position, schedule and appearance, and starts a one-second timer whose handler drives everything
' else. Public fields such as tbx, intval, x and passwdinf are reused as scratch storage by
' several methods, so any call can overwrite values another method just read. Menu items save the
' window position and exit, launch clockb.exe, or hide the clock to the tray.
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'wav再生
    Public Class SoundClass
        ''' <summary>
        ''' Declared Auto, so the string is marshalled as ANSI or Unicode to suit the platform; the
        ''' return value is ignored by every caller here.
        ''' </summary>
        Public Declare Auto Function PlaySound Lib "winmm.dll" Alias _
            "PlaySound" (ByVal name As String, ByVal hmod As Int32, _
            ByVal flags As Int32) As Int32

        Public Const SND_SYNC As Int32 = &H0
        Public Const SND_ASYNC As Int32 = &H1
        Public Const SND_FILENAME As Int32 = &H20000
        Public Const SND_RESOURCE As Int32 = &H40004

        Public Sub New()
        End Sub

        Public Sub PlaySoundFile(ByVal filename As String)
            ' With SND_FILENAME and no SND_ASYNC the sound plays synchronously, so this call
            ' blocks the form's thread until the file finishes; playsub repeats it [wavcnt] times.
            Call PlaySound(filename, 0, SND_FILENAME)
        End Sub
    End Class
    'wav再生
    Public SoundInst As New SoundClass()
    'INIパス
    Public pathname As String = ".\clock.ini"
    'INIパス
    '日付
    Public date1 As Date
    Public date2 As Date
    Public date3 As Date
    Public date4 As Date
    '日付
    '処理保存
    Public intval As String
    ''' <summary>
    ''' Holds the [font] size first and is then overwritten with the [color] name inside fontini.
    ''' </summary>
    Public tbcolor As String
    Public wide As String
    Public tbx As String
    ''' <summary>
    ''' Flag string read from [wavgaid] in which character positions act as switches for playsub:
    ''' 1-4 pick a sound for :15, :30, :45 and :00, 6-9 launch clockf.exe for those times, 11-14
    ''' pick a sound for alarms 1-4, and 16-19 launch clockf.exe for them.
    ''' </summary>
    Public wavgaid As String
    ''' <summary>
    ''' Tells playsub which event fired: "15", "30", "45" and "60" for chimes, "01" to "04" for the
    ''' dated alarms.
    ''' </summary>
    Public gaideno As String
    '処理保存
    Public intfont As Integer
    ''' <summary>
    ''' Field initializers run in declaration order, so this must be set before aTimer is built from
    ''' it below.
    ''' </summary>
    Public timeint As Integer = 1000
    ''' <summary>
    ''' Number of characters of the time string shown; widesub sets it each tick.
    ''' </summary>
    Public lng As Integer = 8
    '座標
    Public Form_X As Integer
    Public Form_Y As Integer
    '座標
    Public hh As Integer
    ''' <summary>
    ''' An alarm hour of 24 makes that alarm match every hour of its day.
    ''' </summary>
    Public h2 As Integer
    Public h3 As Integer
    Public h4 As Integer
    Public mm As Integer
    Public m2 As Integer
    Public m3 As Integer
    Public m4 As Integer
    Public zflg As Integer
    '画面サイズ
    Public ymax As Integer
    Public xmax As Integer
    '画面サイズ
    Public passwdinf As Integer
    '有効期限用変数
    Public temae As Integer
    '有効期限用変数
    '座標用変数
    Public x As Integer
    Public y As Integer
    '座標用変数
    '再起動・スタンバイ保存用変数
    ' No hour is -1, so with no [douwn] read yet the power schedule never runs.
    Public douwn1 As Integer = -1
    Public douwn2 As Integer
    Public douwn3 As Integer
    ''' <summary>
    ''' 1 means standby, 2 power off and 3 restart, both for the text shown and for powertwounsub.
    ''' </summary>
    Public ssflg As Integer
    '再起動・スタンバイ保存用変数
    Public aTimer As New System.Timers.Timer(timeint)
    ''' <summary>
    ''' Second of the current tick; the power schedule and the dated alarms only fire while it is 0.
    ''' </summary>
    Public secondsaveint As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Dragging TextBox1 drags the form: e.X is relative to the box, so pressing at X=10 and moving
    ''' to X=25 shifts the form 15 pixels right, which puts the grab point back under the cursor.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + e.X - Form_X
            Me.Top = Me.Top + e.Y - Form_Y
        End If
    End Sub

    ''' <summary>
    ''' Grab point inside TextBox1, used as the reference for each drag step.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        Form_X = e.X
        Form_Y = e.Y
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '重複起動チェック
        Try
            ' The array includes this process, so an upper bound above 0 means at least two
            ' processes share this name; End then terminates at once.
            If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                MsgBox("clocka [二重起動です]", MsgBoxStyle.Critical, "ERROR clock")
                End
            End If
            '有効期限チェック
            passwdchk()
            ' 1 means the trial has run out and passwdchk already launched clocke.exe, so no
            ' message is shown; the empty Catch lets startup continue if the check throws.
            If passwdinf = 1 Then
                End
            End If
            If passwdinf = -1 Then
                MsgBox("clocka [clock.ini ファイルなし]", 16)
                End
            End If
            If passwdinf = -2 Then
                MsgBox("clocka [パスワード不一致]", 16)
                End
            End If
        Catch
        End Try

        '前時点の座標設定
        startini()
        '休止年月日
        tblrdonry()
        '色
        fontini()
        '色
        AddHandler aTimer.Elapsed, AddressOf OnTimedEvent
        ' Each tick runs on the form's thread, which owns the controls it changes, and ticks
        ' never overlap.
        aTimer.SynchronizingObject = Me
        aTimer.AutoReset = True
        ' AutoReset keeps the timer firing every timeint milliseconds until the process ends.
        aTimer.Enabled = True
        ' Sets lng from the [wide] value startini just read, before the first tick draws the time.
        widesub()

    End Sub
    ''' <summary>
    ''' Each tick refreshes the text, then checks in turn the power schedule, the chimes, the dated
    ''' alarms, the second-58 reload and the tray text.
    ''' </summary>
    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        widesub()

        ' Once the power-off message is shown the time is no longer drawn over it; the standby and
        ' restart messages are replaced on the next tick.
        If TextBox1.Text = "電断中！" Then
        Else
            ' Reads the time from position 12 of Now's text, after a ten-character date and a
            ' space; lng 8 gives hours, minutes and seconds, while 4 or 5 gives hours and minutes
            ' only.
            TextBox1.Text = Mid(Now(), 12, lng)

        End If
        secondsaveint = Second(Now())

        Try
            '再起動・スタンバイ
            If Hour(Now()) = douwn1 And Minute(Now()) = douwn2 And secondsaveint = 0 Then
                If ssflg = 1 Then
                    TextBox1.Text = "休止中！"
                ElseIf ssflg = 2 Then
                    TextBox1.Text = "電断中！"
                ElseIf ssflg = 3 Then
                    TextBox1.Text = "再起動！"
                End If
                powertwounsub()
                '再起動・スタンバイ
            End If
            '報時来込み 
            If Minute(Now()) = 15 And Second(Now()) = 0 Then
                ' Set before playsub, which chooses its flags and sound key from this value.
                gaideno = "15"
                playsub()
                ' Forcing 0 again lets a dated alarm for this same minute still fire below,
                ' although playsub has taken a second or more.
                secondsaveint = 0
            ElseIf Minute(Now()) = 30 And Second(Now()) = 0 Then
                gaideno = "30"
                playsub()
                secondsaveint = 0
            ElseIf Minute(Now()) = 45 And Second(Now()) = 0 Then
                gaideno = "45"
                playsub()
                secondsaveint = 0
            ElseIf Minute(Now()) = 0 And Second(Now()) = 0 Then
                gaideno = "60"
                playsub()
                secondsaveint = 0
            End If
            '報時来込み 

            'ファイル再生変更
            If date1 = Today And Hour(Now()) = hh And Minute(Now()) = mm And secondsaveint = 0 Or date1 = Today And hh = 24 And Minute(Now()) = mm And secondsaveint = 0 Then
                ' And binds tighter than Or, so an alarm fires when its date is today, the minute
                ' matches, the tick is at second 0 and either the hour matches or the stored hour
                ' is 24; with hh=24 and mm=30, alarm 1 sounds at every :30 on date1. The ElseIf
                ' chain lets only the first match fire per tick.
                secondsaveint = 1
                gaideno = "01"
                playsub()
            ElseIf date2 = Today And Hour(Now()) = h2 And Minute(Now()) = m2 And secondsaveint = 0 Or date2 = Today And h2 = 24 And Minute(Now()) = m2 And secondsaveint = 0 Then
                secondsaveint = 1
                gaideno = "02"
                playsub()
            ElseIf date3 = Today And Hour(Now()) = h3 And Minute(Now()) = m3 And secondsaveint = 0 Or date3 = Today And h3 = 24 And Minute(Now()) = m3 And secondsaveint = 0 Then
                secondsaveint = 1
                gaideno = "03"
                playsub()
            ElseIf date4 = Today And Hour(Now()) = h4 And Minute(Now()) = m4 And secondsaveint = 0 Or date4 = Today And h4 = 24 And Minute(Now()) = m4 And secondsaveint = 0 Then
                secondsaveint = 1
                gaideno = "04"
                playsub()
            End If
            'ファイル再生変更
            'ini batch change 
            If Second(Now()) = 58 Then
                ' Reloading at second 58 makes ini edits take effect before the next minute's
                ' second-0 checks.
                tblrdonry()
            End If
            '通知アイコン 
            If Second(Now()) = 3 Then
                ' Chr(13) and Chr(10) split the tooltip into two lines; it is refreshed once a
                ' minute.
                NotifyIcon1.Text = "clocka " + Chr(13) + Chr(10) + Mid(Now(), 12, 5)
            End If

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Saves the position, closes any clockb processes when [clockbzflg] is "on", then exits; the
    ''' Catch also exits, so a failed save still closes the program.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        '閉じる
        Try
            zahyosave()
            '位置

            filefcp.TBLRD(pathname, "[clockbzflg]", tbx)
            If tbx = "on" Then
                Dim p As Process
                For Each p In Process.GetProcessesByName("clockb")
                    ' CloseMainWindow asks each clockb window to close rather than killing its
                    ' process.
                    p.CloseMainWindow()
                Next
            End If
            End
        Catch
            End
        End Try
        '閉じる
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Try
            zahyosave()
            ' With Wait set to False the ten-minute timeout is ignored and Shell returns the new
            ' process ID at once, which lands in passwdinf.
            passwdinf = Shell(".\clockb.exe", AppWinStyle.NormalFocus, False, 600000)

        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Leaves its result in passwdinf: 0 to continue, 1 expired, -1 when [INIT] cannot be read, -2
    ''' when [INIT] is neither "loc" nor "on".
    ''' </summary>
    Public Sub passwdchk()
        Try
            passwdinf = 0
            ' CBool turns the read result into the success test; a failed read marks the ini file
            ' as missing.
            If Not CBool(filefcp.TBLRD(pathname, "[INIT]", intval)) Then
                passwdinf = -1
                Exit Sub
            End If

            Select Case intval
                Case "loc"
                    ' On "loc", a [date] already present in the system-folder table just switches
                    ' [INIT] to "on"; otherwise today and a [passwd] value are written there
                    ' first.
                    If (filefcp.TBLRD("C:\WINDOWS\system32\sgnl.tbl", "[date]", intval)) Then
                        intval = "on"
                        filefcp.TBLWT(pathname, "[INIT]", intval)
                    Else
                        intval = Today()
                        filefcp.TBLWT("C:\WINDOWS\system32\sgnl.tbl", "[date]", intval)
                        intval = "ps2925d"
                        filefcp.TBLWT("c:\WINDOWS\system32\sgnl.tbl", "[passwd]", intval)
                        intval = "on"
                        filefcp.TBLWT(pathname, "[INIT]", intval)

                    End If
                Case "on"
                    ' Preset as the start day in case the [date] read does not replace it.
                    intval = "2007/01/01"
                    filefcp.TBLRD("c:\WINDOWS\system32\sgnl.tbl", "[date]", intval)
                    filefcp.TBLRD("c:\WINDOWS\system32\sgnl.tbl", "[passwd]", tbx)
                    ' A [passwd] equal to this fixed value skips the expiry count entirely.
                    If tbx = "))))" Then
                        Exit Sub
                    Else
                        ' DateDiff counts calendar-day boundaries since the stored day, so 14 days
                        ' still runs and 15 launches clocke.exe and marks the trial expired.
                        x = CType(DateDiff(DateInterval.Day, CDate(intval), Today()), Integer)
                        If x > 14 Then
                            Shell(".\clocke.exe", AppWinStyle.NormalNoFocus, False)
                            passwdinf = 1
                        End If
                    End If

                Case Else
                    passwdinf = -2

            End Select
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Applies only when [INIT] is "on". Any failed read or conversion reaches the Catch, which
    ''' shows the error and ends the program.
    ''' </summary>
    Public Sub startini()
        Try
            If filefcp.TBLRD(pathname, "[INIT]", intval) Then
                If intval = "on" Then
                    filefcp.TBLRD(pathname, "[temae]", tbx)
                    temae = CInt(tbx)

                    filefcp.TBLRD(pathname, "[wide]", wide)

                    filefcp.TBLRD(pathname, "[taskbar]", tbx)
                    If tbx = "on" Then
                        ShowInTaskbar = True
                    Else
                        ShowInTaskbar = False
                    End If
                    filefcp.TBLRD(pathname, "[toumei]", tbx)
                    Opacity = CType(tbx, Double)
                    filefcp.TBLRD(pathname, "[xpoint]", tbx)
                    x = CInt(tbx)

                    filefcp.TBLRD(pathname, "[ypoint]", tbx)
                    y = CInt(tbx)

                    Dim s As System.Drawing.Size = System.Windows.Forms.SystemInformation.PrimaryMonitorSize()
                    ymax = s.Height
                    xmax = s.Width
                    ' Keeps the box on the primary monitor's right and bottom edges: with a
                    ' 1920-pixel width, a 100-pixel box and a saved x of 1900, x becomes 1820.
                    If x > (xmax - TextBox1.Width) Then
                        x = (xmax - TextBox1.Width)
                    End If
                    If y > (ymax - TextBox1.Height) Then
                        y = (ymax - TextBox1.Height)
                    End If
                    Me.SetDesktopLocation(x, y)
                    If temae = 1 Then
                        Me.TopMost = True
                    Else
                        Me.TopMost = False
                    End If
                End If

            End If
        Catch
            MsgBox("clocka [初期化失敗　再度起動してください startini+02]", 16)
            End
        End Try
    End Sub
    ''' <summary>
    ''' Reads size and colours; the background name must be the last thing read into tbx, because
    ''' the earlier size reads reuse that variable.
    ''' </summary>
    Public Sub fontini()
        Try

            filefcp.TBLRD(pathname, "[font]", tbcolor)
            intfont = CInt(tbcolor)
            filefcp.TBLRD(pathname, "[color]", tbcolor)
            filefcp.TBLRD(pathname, "[texth]", tbx)
            TextBox1.Height = CInt(tbx)
            filefcp.TBLRD(pathname, "[textw]", tbx)
            TextBox1.Width = CInt(tbx)
            filefcp.TBLRD(pathname, "[formh]", tbx)
            Me.Height = CInt(tbx)
            filefcp.TBLRD(pathname, "[formw]", tbx)
            Me.Width = CInt(tbx)
            filefcp.TBLRD(pathname, "[bcolor]", tbx)
            TextBox1.Font = New Font("Arial", intfont)
            ' A second Font is built from the first only to add Bold at the same size.
            TextBox1.Font = New Font(TextBox1.Font, System.Drawing.FontStyle.Bold)

            ' A name matching none of these tests leaves the designer's colour in place.
            If tbcolor = "赤" Then
                TextBox1.ForeColor = Color.Red
            End If
            If tbcolor = "黒" Then
                TextBox1.ForeColor = Color.Black
            End If
            If tbcolor = "青" Then
                TextBox1.ForeColor = Color.Blue
            End If
            If tbcolor = "白" Then
                TextBox1.ForeColor = Color.GhostWhite
            End If
            If tbcolor = "緑" Then
                TextBox1.ForeColor = Color.Green
            End If
            If tbx = "白" Then
                TextBox1.BackColor = Color.GhostWhite
                Me.BackColor = Color.GhostWhite
            End If
            If tbx = "青" Then
                TextBox1.BackColor = Color.Blue
                Me.BackColor = Color.Blue
            End If
            If tbx = "緑" Then
                TextBox1.BackColor = Color.Green
                Me.BackColor = Color.Green
            End If
            If tbx = "赤" Then
                TextBox1.BackColor = Color.Red
                Me.BackColor = Color.Red
            End If
            If tbx = "黒" Then
                TextBox1.BackColor = Color.Black
                Me.BackColor = Color.Black
            End If
            If tbx = "透明" Then
                ' With the key, the form's and box's backgrounds all purple, those areas become
                ' see-through and only the text stays visible.
                Me.TransparencyKey = Color.Purple
                TextBox1.BackColor = Color.Purple
                Me.BackColor = Color.Purple
            ElseIf Opacity = 1 Then
                ' Turning AllowTransparency off would also reset a [toumei] below 1.
                Me.AllowTransparency = False
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Called on load and every second 58; an exception skips the rest of the reads, so later
    ''' fields keep their previous values.
    ''' </summary>
    Public Sub tblrdonry()
        Try
            filefcp.TBLRD(pathname, "[date1]", tbx)
            ' "0" means today; otherwise only the first ten characters, the date part, are
            ' converted.
            If tbx <> "0" Then
                Me.date1 = CDate(Microsoft.VisualBasic.Left(tbx, 10))
            Else
                Me.date1 = Today
            End If
            filefcp.TBLRD(pathname, "[date2]", tbx)
            If tbx <> "0" Then
                Me.date2 = CDate(Microsoft.VisualBasic.Left(tbx, 10))
            Else
                Me.date2 = Today
            End If
            filefcp.TBLRD(pathname, "[date3]", tbx)
            If tbx <> "0" Then
                Me.date3 = CDate(Microsoft.VisualBasic.Left(tbx, 10))
            Else
                Me.date3 = Today
            End If
            filefcp.TBLRD(pathname, "[date4]", tbx)
            If tbx <> "0" Then
                Me.date4 = CDate(Microsoft.VisualBasic.Left(tbx, 10))
            Else
                Me.date4 = Today
            End If


            filefcp.TBLRD(pathname, "[hh]", tbx)
            hh = CInt(tbx)
            filefcp.TBLRD(pathname, "[mm]", tbx)
            mm = CInt(tbx)
            filefcp.TBLRD(pathname, "[h2]", tbx)
            h2 = CInt(tbx)
            filefcp.TBLRD(pathname, "[h3]", tbx)
            h3 = CInt(tbx)
            filefcp.TBLRD(pathname, "[h4]", tbx)
            h4 = CInt(tbx)
            filefcp.TBLRD(pathname, "[m2]", tbx)
            m2 = CInt(tbx)
            filefcp.TBLRD(pathname, "[m3]", tbx)
            m3 = CInt(tbx)
            filefcp.TBLRD(pathname, "[m4]", tbx)
            m4 = CInt(tbx)

            '報時来込み 
            filefcp.TBLRD(pathname, "[wavgaid]", wavgaid)

            '報時来込み 
            '再起動・スタンバイ
            tbx = ""
            filefcp.TBLRD(pathname, "[douwn]", tbx)
            ' [douwn] is read as HHMM, so "2330" gives hour 23 and minute 30. An empty or missing
            ' value keeps the earlier setting.
            If tbx <> "" Then
                douwn1 = CInt(Mid(tbx, 1, 2))
                douwn2 = CInt(Mid(tbx, 3, 2))
            End If
            filefcp.TBLRD(pathname, "[douwnflg]", tbx)
            ' Read even when [douwn] is empty, since the message and action choice depend on it.
            ssflg = CInt(tbx)

            '再起動・スタンバイ



        Catch
        End Try
    End Sub
    ''' <summary>
    ''' With [wide] "off", before 10 o'clock 4 characters show a one-digit hour such as "9:05", and
    ''' from 10 o'clock 5 show "10:05"; any other value shows 8 characters.
    ''' </summary>
    Public Sub widesub()
        If wide = "off" Then
            lng = 4
            If Hour(Now()) > 9 Then
                lng = 5

            End If

        Else
            lng = 8


        End If
    End Sub
    ''' <summary>
    ''' Writes the form's current top-left corner to [xpoint] and [ypoint], which startini reads
    ''' back on the next start.
    ''' </summary>
    Public Sub zahyosave()
        '位置
        Try
            '位置
            x = Me.Location.X
            y = Me.Location.Y
            tbx = CStr(x)
            filefcp.TBLWT(pathname, "[xpoint]", tbx)
            tbx = CStr(y)
            filefcp.TBLWT(pathname, "[ypoint]", tbx)
        Catch
        End Try

    End Sub
    Public Sub playsub()
        ' Shows the minute, such as "15分", until the next tick redraws the time.
        TextBox1.Text = CType(Minute(Now()), String) + "分"
        ' The tick runs on the form's thread, so the text is drawn now, before that thread sleeps.
        Application.DoEvents()
        System.Threading.Thread.Sleep(1000)
        '報時 
        zflg = 0
        ' Mid returns an empty string past the end of wavgaid, so a short flag string leaves that
        ' switch off.
        Select Case gaideno
            Case "15"
                If Mid(wavgaid, 6, 1) = "1" Then
                    zflg = 1
                End If
            Case "30"
                If Mid(wavgaid, 7, 1) = "1" Then
                    zflg = 1

                End If

            Case "45"
                If Mid(wavgaid, 8, 1) = "1" Then
                    zflg = 1

                End If

            Case "60"
                If Mid(wavgaid, 9, 1) = "1" Then
                    zflg = 1
                End If

            Case "01"
                If Mid(wavgaid, 16, 1) = "1" Then
                    zflg = 1
                End If

            Case "02"
                If Mid(wavgaid, 17, 1) = "1" Then
                    zflg = 1
                End If

            Case "03"
                If Mid(wavgaid, 18, 1) = "1" Then
                    zflg = 1
                End If

            Case "04"
                If Mid(wavgaid, 19, 1) = "1" Then
                    zflg = 1
                End If

        End Select
        '報時 
        Try
            If zflg = 1 Then
                ' The event code is written to the ini before clockf.exe starts.
                filefcp.TBLWT(pathname, "[gaideno]", gaideno)
                passwdinf = Shell(".\clockf.exe", AppWinStyle.NormalFocus, False)

            End If
        Catch
        End Try
        '報時

        tbx = ""
        ' tbx stays empty unless the sound flag is set, and an empty tbx skips playback below.
        Select Case gaideno
            Case "15"
                If Mid(wavgaid, 1, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[15]", tbx)
                End If
            Case "30"
                If Mid(wavgaid, 2, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[30]", tbx)
                End If

            Case "45"
                If Mid(wavgaid, 3, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[45]", tbx)
                End If

            Case "60"
                If Mid(wavgaid, 4, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[60]", tbx)
                End If

            Case "01"
                If Mid(wavgaid, 11, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[ff]", tbx)
                End If

            Case "02"
                If Mid(wavgaid, 12, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[f2]", tbx)
                End If

            Case "03"
                If Mid(wavgaid, 13, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[f3]", tbx)
                End If

            Case "04"
                If Mid(wavgaid, 14, 1) = "1" Then
                    filefcp.TBLRD(pathname, "[f4]", tbx)
                End If

        End Select
        'wav
        If tbx <> "" Then
            filefcp.TBLRD(pathname, "[wavcnt]", intval)
            ' Each play blocks until the file ends, so [wavcnt] repeats run back to back; 0 or
            ' less plays nothing.
            x = CInt(intval)
            Dim i As Integer
            For i = 1 To x
                SoundInst.PlaySoundFile(tbx)
            Next
        End If
    End Sub

    ''' <summary>
    ''' 3 forces a restart and 2 a power-off, both through shutdown.exe with /f; any other ssflg, 1
    ''' included, calls SetSuspendState through rundll32.
    ''' </summary>
    Public Sub powertwounsub()
        '再起動・スタンバイ
        If ssflg = 3 Then
            Shell("c:\WINDOWS\system32\shutdown.exe /r /f", AppWinStyle.Hide, False)
        ElseIf ssflg = 2 Then
            Shell("c:\WINDOWS\system32\shutdown.exe /s /f", AppWinStyle.Hide, False)
        Else
            Shell("c:\WINDOWS\system32\rundll32.exe PowrProf.dll,SetSuspendState", AppWinStyle.MaximizedFocus, False)
        End If
        '再起動・スタンバイ
    End Sub

    ''' <summary>
    ''' Hides the form and shows the tray icon using the form's icon and the current time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '通知アイコン 
        Me.Hide()
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Text = "clocka " + Chr(13) + Chr(10) + Mid(Now(), 12, 5)
        NotifyIcon1.Visible = True
    End Sub
    ''' <summary>
    ''' Any mouse button on the tray icon removes it and shows the form again.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As _
            System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        '通知アイコン 
        NotifyIcon1.Visible = False
        Me.Visible = True
    End Sub

End Class
