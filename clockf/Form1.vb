' Shows one message line in the form's text box and slides the whole form across the primary
' monitor, one step per timer tick, then ends the process. Form1_Load reads settings from
' clock.ini through filefcp.TBLRD, picks the message, starts clockc.exe, works out the step size
' and starts the timer. OnTimedEvent then moves the form using the shared fields x, setpoint and
' pipeetcounter, and ends the program after a fixed number of ticks. The filefcp module reads and
' rewrites "[key] value" lines in the ini file, and any exception in Form1_Load ends the program
' at once.
Imports System.Threading
Imports System.Timers

Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    '---------------------------------------------------------------------------
    '   変数定数定義領域
    '---------------------------------------------------------------------------

    '[動作用定数]
    Public pathname As String = ".\clock.ini"
    ''' <summary>
    ''' First holds the raw [pipeet] text, then the message to show; if no message was read it stays
    ''' empty and the program ends.
    ''' </summary>
    Public textdata As String
    ''' <summary>
    ''' "1" scrolls left to right from x = 0; "2" starts at the right edge and moves left; any other
    ''' value also moves left, but starting from x = 0.
    ''' </summary>
    Public loot As String
    ''' <summary>
    ''' Read as "0"/"1" flags by character position: positions 6 to 9 and 16 to 19 enable the
    ''' messages that gaideno selects.
    ''' </summary>
    Public wavgaid As String
    ''' <summary>
    ''' Message width in pixels (17 per character); the right-to-left mode uses it to tell when the
    ''' form has fully left the screen.
    ''' </summary>
    Public xxmax As Integer
    Public xmax As Integer                       'MAX BOUND for ClientArea
    Public x As Integer                          'x  Form left start position 
    Public ymax As Integer                       'ymax MAX ybound for ClientArea
    Public y As Integer                          'y  Form top Start position 
    Public setpoint As Integer                   'message scroll interval
    Public loopcnt As Integer                    'timer start from system call
    Public timeint As Integer                    'setup timer interval
    Public errno As Integer                      'for display error message 
    Public gaideno As String                     'for change clild program c4x-> c[4][x]
    Public desktopsize As System.Drawing.Size    'for max return size of screen
    Public debugmsg As String

    '[条件判定用定数]
    Public counter As Integer = 0
    ''' <summary>
    ''' Serves twice: as the number of steps that span the screen width, and as the tick limit after
    ''' which the program ends.
    ''' </summary>
    Public pipeet As Integer
    ''' <summary>
    ''' Counts every tick, including ticks where the form no longer moves.
    ''' </summary>
    Public pipeetcounter As Integer = 0
    Public endflg As Integer = 0

    '---------------------------------------------------------------------------
    '                   起動イベント
    '---------------------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '---------------------------------------------------------------------------
            '   定数初期化
            '---------------------------------------------------------------------------
            timeint = 1000
            errno = 0
            x = 0
            y = 0

            '---------------------------------------------------------------------------
            '   テーブルの読み込み
            '---------------------------------------------------------------------------
            filefcp.TBLRD(pathname, "[gaideno]", gaideno)
            filefcp.TBLRD(pathname, "[wavgaid]", wavgaid)
            filefcp.TBLRD(pathname, "[pipeet]", textdata)
            ' A missing, empty or non-numeric [pipeet] value makes CInt throw, so the Catch below
            ' ends the program.
            pipeet = CInt(textdata)
            textdata = ""
            '***************************************************************************
            '   メッセージ表示
            '***************************************************************************

            Select Case gaideno
                ' Each case pairs a gaideno value with one flag position in wavgaid and one
                ' message key. Mid past the end of the string returns "", so a short wavgaid
                ' disables that message. An unset flag, or a gaideno that matches no case, leaves
                ' textdata empty.
                Case "15"
                    If Mid(wavgaid, 6, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gd15]", textdata)
                    End If
                Case "30"
                    If Mid(wavgaid, 7, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gd30]", textdata)
                    End If
                Case "45"
                    If Mid(wavgaid, 8, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gd45]", textdata)
                    End If
                Case "60"
                    If Mid(wavgaid, 9, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gd60]", textdata)
                    End If
                Case "01"
                    If Mid(wavgaid, 16, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gds1]", textdata)
                    End If
                Case "02"
                    If Mid(wavgaid, 17, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gds2]", textdata)
                    End If
                Case "03"
                    If Mid(wavgaid, 18, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gds3]", textdata)
                    End If
                Case "04"
                    If Mid(wavgaid, 19, 1) = "1" Then
                        filefcp.TBLRD(pathname, "[gds4]", textdata)
                    End If
            End Select

            ' End stops the whole process at once, so no form is shown when there is no message.
            If textdata = "" Then
                End
            End If

            '---------------------------------------------------------------------------
            '   データのロード
            '---------------------------------------------------------------------------
            Shell(".\clockc.exe", AppWinStyle.NormalFocus) 'midit child
            filefcp.TBLRD(pathname, "[loot]", loot)
            '---------------------------------------------------------------------------
            '   clock Size and scroll interval set
            '---------------------------------------------------------------------------
            desktopsize = System.Windows.Forms.SystemInformation.PrimaryMonitorSize 'for xmax value setup
            ' "/" gives a Double, e.g. width 1920 and pipeet 20: 96.0 + 1 = 97 px per tick, and 20
            ' steps cover 1940 px. With pipeet 0 the result is Infinity, CInt throws, and the
            ' Catch ends the program. CInt also rounds: 1366 / 20 + 1 = 69.3 becomes 69.
            setpoint = CInt(desktopsize.Width / pipeet + 1)  'settup scroll interval
            xmax = desktopsize.Width                    'for weight check
            ' 17 px per character is a fixed estimate, and every later SetDesktopBounds uses the
            ' same width with a height of 24.
            Me.TextBox1.Width = Len(textdata) * 17      'for textbox font size
            Me.TextBox1.Text = textdata

            '---------------------------------------------------------------------------
            '   Textbox and form newline position check and set 
            '---------------------------------------------------------------------------

            If loot = "2" Then               '  Right to Left Display Mode
                x = xmax
                ' Starting at x = xmax puts the form just past the right edge of the primary
                ' monitor.
                Me.SetDesktopBounds(xmax, y, Len(textdata) * 17, 24)
            End If
            '----------------------------------------------------------------------------
            xxmax = Len(textdata) * 17
            ' timeint is 1000 ms, so the form moves one step per second.
            Dim t As New Timers.Timer(timeint)
            ' The form is moved on its own thread.
            t.SynchronizingObject = Me

            '---------------------------------------------------------------------------
            '   イベントに関数ポンタをセットしてスタート
            '---------------------------------------------------------------------------
            AddHandler t.Elapsed, AddressOf OnTimedEvent
            ' AutoReset keeps Elapsed firing until the process ends. Because SynchronizingObject
            ' is the form, the handler runs on the form's thread and can call SetDesktopBounds
            ' directly.
            t.AutoReset = True
            t.Enabled = True

        Catch
            End
        End Try

    End Sub

    '---------------------------------------------------------------------------
    '   画面表示定数関数
    '---------------------------------------------------------------------------
    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As ElapsedEventArgs)

        ' The counter starts at 0 and is raised after each tick, so ticks 1 to pipeet+1 run and
        ' tick pipeet+2 ends the process. For example, pipeet 20 gives 21 moving ticks and ends on
        ' the 22nd, about 22 seconds.
        If pipeetcounter > pipeet Then
            End
        End If
        Try
            If loot = "1" Then                          '      Left to Right Display Mode
                ' The limit adds the character count, not pixels, to xmax. Once x passes it the
                ' form stays where it is until the tick limit ends the program.
                If x < xmax + Len(textdata) Then
                    Me.SetDesktopBounds(x, y, Len(textdata) * 17, 24)                   'set position

                    x = x + setpoint                                           'move by scroll interval
                End If

            Else                                ' right to left Display Mode
                ' Keeps moving while the right edge plus a 10 px margin is still right of 0; with
                ' xxmax 170 the last move happens at x = -179.
                If x + xxmax + 10 > 0 Then
                    Me.SetDesktopBounds(x, y, Len(textdata) * 17, 24)
                    x = x - setpoint                                   ' move back by scroll interval
                End If
            End If
        Catch
            ' A failed move is counted and skipped, not retried, and the tick still counts toward
            ' pipeetcounter.
            errno = errno + 1
        End Try
        pipeetcounter = pipeetcounter + 1
    End Sub



End Class

Module filefcp
    ''' <summary>
    ''' Returns the text "True" when a line starting with tblname was found and its value copied
    ''' into outarea. It returns "False" when no line matches or the file cannot be opened or read,
    ''' and outarea is left unchanged when nothing matches. The Boolean values are converted to
    ''' String.
    ''' </summary>
    Public Function TBLRD(ByVal pathname As String, ByVal tblname As String, _
                            ByRef outarea As String) As String

        '---------------------------------------------------------------------------
        '   変数等定義部（テーブル
        '---------------------------------------------------------------------------
        Dim Buffer As String
        Dim m As Integer = -1

        '---------------------------------------------------------------------------
        '   主処理（読み込み
        '---------------------------------------------------------------------------
        Try
            ' Uses the fixed file number 1; if that number is already open, FileOpen throws and
            ' the Catch returns "False".
            FileOpen(1, pathname, OpenMode.Binary)
            Do Until EOF(1)
                Buffer = LineInput(1)
                FLRDsub(Buffer, tblname, outarea, m)
                ' FLRDsub resets m to -1 for each line, so only the current line decides, and the
                ' first matching line wins.
                If m = 0 Then
                    Exit Do
                End If
            Loop
            FileClose(1)
        Catch
            TBLRD = False
            Exit Function
        End Try
        If m = 0 Then
            TBLRD = True               ' found key retrun "TRUE"
        Else
            TBLRD = False              ' not found key retrun "FALSe"
        End If
        '---------------------------------------------------------------------------
    End Function
    '---------------------------------------------------------------------------
    '   サブルーチン　読みこみ
    '---------------------------------------------------------------------------
    Public Sub FLRDsub(ByVal Buffer As String, ByVal tblname As String, _
                            ByRef outarea As String, ByRef m As Integer)


        Dim i As Integer
        Dim tbllen As Integer
        Dim str As String
        Dim buf As String = ""
        m = -1
        ' The key is matched against the start of the line. Exactly one character after the key is
        ' skipped, and up to 240 characters are copied. Example: "[pipeet] 20" with key "[pipeet]"
        ' (8 characters) reads from position 10 and yields "20".
        tbllen = Len(tblname)
        str = Mid(Buffer, 1, tbllen)
        ' This is a prefix test, so a line whose key merely begins with tblname also matches.
        If str = tblname Then
            m = 0
            For i = 1 To 240
                ' Mid past the end of the line returns "", which stops the copy at the end of the
                ' line.
                If Mid(Buffer, tbllen + 1 + i, 1) = "" Then      ' 文字列の終わりまで読み込み(最大240ケタ)する
                    Exit For
                End If
                buf = buf + Mid(Buffer, tbllen + 1 + i, 1)        'データ部分を文字として書き込み
            Next i
            outarea = buf
        End If
        '---------------------------------------------------------------------------
    End Sub
    '---------------------------------------------------------------------------
    ' tblrd end
    '---------------------------------------------------------------------------

    ' テーブル書き込み　*************************************************************************

    Public Function TBLWT(ByVal pathname As String, ByVal tblname As String, _
                            ByVal writearea As String) As String
        '---------------------------------------------------------------------------
        '   変数定義部（テーブル書き込み
        '---------------------------------------------------------------------------
        Dim Buffer As String                         ' テーブル読み込みワーク用
        Dim matchcnt As Integer
        Dim writebuffer As String
        Dim tmppath As String = ".\tmp.txt"
        ' Builds the line in the same "[key] value" form that FLRDsub reads, with a single space
        ' as separator.
        writebuffer = tblname + " " + writearea + vbCrLf   ' 書き込む行を作成
        '---------------------------------------------------------------------------
        '   主処理（テーブル書き込み
        '---------------------------------------------------------------------------
        Try

            ' The original is copied to tmp.txt and deleted, so file #2 is written from empty
            ' while #1 reads the old content; tmp.txt stays on disk afterwards.
            System.IO.File.Copy(pathname, tmppath, True)
            System.IO.File.Delete(pathname)
            FileOpen(1, tmppath, OpenMode.Binary)
            FileOpen(2, pathname, OpenMode.Binary)

        Catch
            TBLWT = False
            Exit Function
        End Try

        Try
            matchcnt = 0
            Do Until EOF(1)             ' 総てのデータを読み込み終わるまでループ
                Buffer = LineInput(1) + vbCrLf
                '---------------------------------------------------------------------------
                '   見つかった場合（新しい文字列に置き換える
                '---------------------------------------------------------------------------
                If Mid(Buffer, 1, Len(tblname)) = tblname Then

                    ' Every line that matches the key is replaced, so duplicate keys each become a
                    ' copy of the new line.
                    FilePut(2, writebuffer)      ' 新しい文字列を書き込む
                    matchcnt = matchcnt + 1

                    '---------------------------------------------------------------------------
                    '   文字列以外の場合ファイルへ文字列書き込み
                    '---------------------------------------------------------------------------
                Else
                    If Mid(Buffer, 1, 1) <> vbCrLf Then

                        ' Only lines starting with "[" are carried over; blank lines and any other
                        ' text are dropped from the rewritten file.
                        If Mid(Buffer, 1, 1) = "[" Then
                            FilePut(2, Buffer)
                        End If
                    End If
                End If
            Loop
        Catch
            TBLWT = False
            Exit Function
        End Try
        Try
            ' A key that was not found is added as a new line at the end.
            If matchcnt = 0 Then
                FilePut(2, writebuffer)                           ' テーブル追加の時使用
            End If
            FileClose(1)
            FileClose(2)
        Catch
            TBLWT = False
            Exit Function
        End Try
        ' Returns the text "True" only after both files have closed without an exception.
        TBLWT = True

        '---------------------------------------------------------------------------

    End Function
    '---------------------------------------------------------------------------
    'fileerror
    '---------------------------------------------------------------------------

    Public Function fileerror(ByVal inname As String, ByVal locno As Integer)

        ' Appends to clockerror.log using the default encoding. Each line is the name directly
        ' followed by the number, a space, and the current local date and time, e.g. ("load", 3)
        ' gives "load3" plus the time.
        Dim sw As New System.IO.StreamWriter(".\clockerror.log", True, System.Text.Encoding.Default)

        sw.BaseStream.Seek(0, IO.SeekOrigin.End)

        sw.WriteLine(inname + CStr(locno) & " " & CStr(Now))
        sw.Close()

    End Function
End Module

'--------------------------------------------END----------------------------------------------------
