' Handles sound playback, font-size layout, the automatic power-down schedule and the NTP poll
' interval for Form1, sharing form-level fields with its other parts. PlaySound from winmm plays a
' wave file by name. fontcnv turns fontsize and wide into four layout sizes. The power-down
' controls keep the hour, the minute digits and the action in douwn1, douwn2, douwn3, douwnflg and
' wkn, and rebuild Label17 after each change. NumericUpDown1 writes the Windows Time poll interval
' to the registry.
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps winmm's PlaySound; the VBByRefStr marshaling passes the name as a ByRef String.
    ''' </summary>
    Public Class SoundClass
        <DllImport("winmm.dll", _
            CharSet:=CharSet.Auto, SetLastError:=True)> _
        Public Shared Function PlaySound( _
            <MarshalAs(UnmanagedType.VBByRefStr)> _
        ByRef name As String, _
            ByVal hmod As Int32, _
            ByVal flags As Integer) As Integer
        End Function
        Public Const SND_SYNC As Integer = 0
        Public Const SND_ASYNC As Integer = 1
        Public Const SND_FILENAME As Integer = &H20000
        Public Const SND_RESOURCE As Integer = &H40004
        ''' <summary>
        ''' SND_SYNC is 0, so passing only SND_FILENAME plays synchronously and returns when the
        ''' sound ends; the result is ignored.
        ''' </summary>
        Public Sub PlaySoundFile(ByVal filename As String)
            PlaySound(filename, 0, SND_FILENAME)
        End Sub
    End Class

    ''' <summary>
    ''' Sets texth, textw, formh and formw for the current fontsize; when wide is "off", a per-size
    ''' amount is taken off both widths. For example, size 12 with wide "off" gives wkwide 24, so
    ''' textw = 68 - 24 = 44 and formw = 70 - 24 = 46. An unlisted size, or a CInt failure caught
    ''' below, leaves all four values unchanged.
    ''' </summary>
    Public Function fontcnv()                       ' フォント大きさ毎の横幅,高さ設定
        Try
            Dim wkwide As Integer
            wkwide = 0
            Select Case CInt(fontsize)
                Case 4

                    If wide = "off" Then wkwide = 4
                    texth = 8
                    textw = 24 - wkwide

                    formh = 8
                    formw = 27 - wkwide
                Case 8

                    If wide = "off" Then wkwide = 14
                    texth = 24
                    textw = 42 - wkwide

                    formh = 14
                    formw = 44 - wkwide
                Case 12

                    If wide = "off" Then wkwide = 24
                    texth = 28
                    textw = 68 - wkwide

                    formh = 19
                    formw = 70 - wkwide
                Case 16

                    If wide = "off" Then wkwide = 30
                    texth = 31
                    textw = 90 - wkwide

                    formh = 25
                    formw = 92 - wkwide
                Case 20

                    If wide = "off" Then wkwide = 38
                    texth = 31
                    textw = 116 - wkwide

                    formh = 31
                    formw = 116 - wkwide
                Case 22

                    If wide = "off" Then wkwide = 42
                    texth = 31
                    textw = 120 - wkwide

                    formh = 34
                    formw = 120 - wkwide
                Case 24

                    If wide = "off" Then wkwide = 46
                    texth = 31
                    textw = 130 - wkwide

                    formh = 37
                    formw = 130 - wkwide
                Case 38

                    If wide = "off" Then wkwide = 54
                    texth = 38
                    textw = 204 - wkwide

                    formh = 60
                    formw = 204 - wkwide

            End Select
        Catch

        End Try
    End Function

#Region "自動電源断設定区画"
    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox18.SelectedIndexChanged
        ' Index 5 is stored as "05". The minutes are the first two characters of douwn2 followed
        ' by the first of douwn3, so douwn2 = 3 and douwn3 = 0 read as "30".
        douwn1 = ComboBox18.SelectedIndex.ToString.PadLeft(2, "0")
        If douwn1 = "" Then
            Label17.Text = "自動電源断設定なし"
        Else
            Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分 自動電源断実行予定"

        End If
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        ' The label appends wkn, the action word set by the check boxes, and shows the no-setting
        ' text while douwn1 is empty.
        douwn2 = ComboBox19.SelectedIndex
        If douwn1 = "" Then
            Label17.Text = "自動電源断設定なし"
        Else
            Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分" & wkn & "実行予定"

        End If
    End Sub
    Private Sub ComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox20.SelectedIndexChanged
        douwn3 = ComboBox20.SelectedIndex
        If douwn1 = "" Then
            Label17.Text = "自動電源断設定なし"
        Else
            Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分" & wkn & "実行予定"

        End If
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' With douwn1 cleared, the combo box handlers show the no-setting text until an hour is
        ' chosen again; douwnflg and wkn are kept.
        douwn1 = ""
        douwn2 = ""
        douwn3 = ""
        ComboBox18.Text = ""
        ComboBox19.Text = ""
        ComboBox20.Text = ""
        Label17.Text = "自動電源断等設定なし"
    End Sub
    ''' <summary>
    ''' The three boxes choose the action: douwnflg "1" is hibernate, "2" is shutdown and "3" is
    ''' restart. Each box clears the other two so only one stays checked. A box acts only when it
    ''' becomes checked: unchecking one, which the other two do too, leaves the chosen action as it is.
    ''' </summary>
    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        If Not CheckBox18.Checked Then Exit Sub
        wkn = "休止"
        douwnflg = "1"
        CheckBox19.Checked = False
        CheckBox20.Checked = False
        Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分" & wkn & "実行予定"
    End Sub
    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        If Not CheckBox19.Checked Then Exit Sub
        wkn = "電電断"
        douwnflg = "2"
        CheckBox18.Checked = False
        CheckBox20.Checked = False
        Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分" & wkn & "実行予定"
    End Sub
    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If Not CheckBox20.Checked Then Exit Sub
        wkn = "再起動"
        douwnflg = "3"
        CheckBox18.Checked = False
        CheckBox19.Checked = False
        Label17.Text = ComboBox18.Text & "時" & Mid(douwn2, 1, 2) & Mid(douwn3, 1, 1) & "分" & wkn & "実行予定"
    End Sub
#End Region
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged

        Try
            ' timeadd holds the last value written, so the registry is touched only on a real
            ' change; it is set before writing, so a failed write is not retried for that value.
            If timeadd <> CStr(NumericUpDown1.Value) Then         ' ntpの時間調整 
                timeadd = NumericUpDown1.Value
                Dim td As Integer
                ' Hours become seconds, so 6 gives 21600; zero or less falls back to one week,
                ' 604800 seconds.
                If CInt(timeadd) > 0 Then
                    td = CInt(timeadd) * 3600
                Else
                    td = 7 * 24 * 3600
                End If
                Dim regkey As Microsoft.Win32.RegistryKey
                regkey = Microsoft.Win32.Registry.LocalMachine
                ' CreateSubKey opens the key for writing and creates it if absent; writing under
                ' LocalMachine fails without sufficient rights, and that exception is swallowed
                ' below.
                regkey = regkey.CreateSubKey("System\CurrentControlSet\Services\W32Time\TimeProviders\NtpClient")
                ' An Integer is stored as a DWORD.
                regkey.SetValue("SpecialPollInterval", td)
                regkey.Close()
            End If

        Catch
        End Try
    End Sub

End Class
