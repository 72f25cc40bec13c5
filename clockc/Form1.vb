' Runs a tray-only notifier. At startup display reads a code and a flag string from clock.ini,
' picks the matching message text and builds msg, which Initializenotifyicon then uses as the tray
' icon's tooltip. If no text applies, or reading fails, the process ends before the tray icon is
' set up. Otherwise the icon stays until a click, a double-click, the exit menu item or the timer
' ends the process.
Option Strict Off
Imports System
Imports System.Threading

Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.Hide()
        Initializenotifyicon()

    End Sub

    '**********************************************************************

    Public timeint As Integer = 50000
    ''' <summary>
    ''' A relative path, so clock.ini is looked up in the current working directory, not necessarily
    ''' next to the executable.
    ''' </summary>
    Public pathname As String = ".\clock.ini"
    Public gaideno As String
    Public wavgaid As String
    Public textdata As String

    ''' <summary>
    ''' Field initializers run in declaration order, so timeint is already 50000 here: the icon
    ''' removes itself and the process ends 50 seconds after start.
    ''' </summary>
    Public aTimer As New System.Timers.Timer(timeint)
    Public msg As String

    Private mMenuItems(0) As MenuItem

    Private Sub Initializenotifyicon()
        display()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon()
        Me.NotifyIcon.Icon = Me.Icon
        ' NotifyIcon.Text throws when given more than 63 characters, so a longer message is cut
        ' there.
        Me.NotifyIcon.Text = Mid(msg, 1, 63)
        Me.NotifyIcon.Visible = True
        mMenuItems(0) = New MenuItem("終了", New EventHandler(AddressOf ExitSelect))
        Dim mcontext As New ContextMenu(mMenuItems)
        Me.NotifyIcon.ContextMenu = mcontext

        'タイマの設定
        AddHandler aTimer.Elapsed, AddressOf OnTimedEvent
        aTimer.AutoReset = True
        aTimer.Enabled = True

    End Sub


    <STAThread()> _
    Shared Sub Main()
        Dim mainForm As New Form1()
        ' Run without a form keeps the message loop alive while the form stays hidden; every exit
        ' path calls Application.Exit and then End.
        System.Windows.Forms.Application.Run()
    End Sub

    ''' <summary>
    ''' System.Timers.Timer raises this on a thread-pool thread, not the UI thread; End terminates
    ''' the whole process regardless.
    ''' </summary>
    Private Sub OnTimedEvent(ByVal source As Object, _
                                  ByVal e As System.Timers.ElapsedEventArgs)
        Me.NotifyIcon.Visible = False ' アイコントレイから削除
        Application.Exit()
        End
    End Sub

    Private Sub ExitSelect(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.NotifyIcon.Visible = False ' アイコントレイから削除
        Application.Exit()
        End
    End Sub

    Private Sub NotifyIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        Me.NotifyIcon.Visible = False ' アイコントレイから削除
        Application.Exit()
        End
    End Sub

    Private Sub NotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
        Me.NotifyIcon.Visible = False ' アイコントレイから削除
        Application.Exit()
        End
    End Sub

    Private Sub NotifyIcon_end(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.NotifyIcon.Visible = False ' アイコントレイから削除
        Application.Exit()
        End
    End Sub
    Public Sub display()
        Try
            TBLRD(pathname, "[gaideno]", gaideno)
            TBLRD(pathname, "[wavgaid]", wavgaid)
            textdata = ""

            Select Case gaideno

                ' Each code checks one character of wavgaid: positions 6 to 9 for 15/30/45/60, and
                ' 16 to 19 for 01 to 04. Only a "1" there loads the text; e.g. gaideno "45" with
                ' "1" as the 8th character reads [gd45]. A shorter wavgaid makes Mid return "", so
                ' no text is loaded.
                Case "15"
                    '放送日の判定
                    If Mid(wavgaid, 6, 1) = "1" Then
                        TBLRD(pathname, "[gd15]", textdata)
                    End If

                Case "30"
                    '放送日の判定
                    If Mid(wavgaid, 7, 1) = "1" Then
                        TBLRD(pathname, "[gd30]", textdata)
                    End If

                Case "45"
                    '放送日の判定
                    If Mid(wavgaid, 8, 1) = "1" Then
                        TBLRD(pathname, "[gd45]", textdata)
                    End If

                Case "60"
                    '放送日の判定
                    If Mid(wavgaid, 9, 1) = "1" Then
                        TBLRD(pathname, "[gd60]", textdata)
                    End If

                Case "01"
                    '放送日の判定
                    If Mid(wavgaid, 16, 1) = "1" Then
                        TBLRD(pathname, "[gds1]", textdata)
                    End If

                Case "02"
                    '放送日の判定
                    If Mid(wavgaid, 17, 1) = "1" Then
                        TBLRD(pathname, "[gds2]", textdata)
                    End If

                Case "03"
                    '放送日の判定
                    If Mid(wavgaid, 18, 1) = "1" Then
                        TBLRD(pathname, "[gds3]", textdata)
                    End If

                Case "04"
                    '放送日の判定
                    If Mid(wavgaid, 19, 1) = "1" Then
                        TBLRD(pathname, "[gds4]", textdata)
                    End If

            End Select

            ' textdata was cleared before the Select, so an unknown code, a flag other than "1" or
            ' a missing key all end the program here.
            If textdata = "" Then
                Me.NotifyIcon.Visible = False ' アイコントレイから削除
                Application.Exit()
                End
            End If

        Catch
            Me.NotifyIcon.Visible = False ' アイコントレイから削除
            Application.Exit()
            End
        End Try

        ' Takes 12 characters from the 5th of Now converted to a string, so their content depends
        ' on the current culture's date format.
        msg = "clocka " & Mid(Now, 5, 12) & " message" & vbCrLf & textdata

    End Sub
End Class
