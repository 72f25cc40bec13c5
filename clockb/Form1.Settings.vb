Imports Microsoft.VisualBasic
Imports System
Imports System.Threading


Partial Public Class Form1

    'コンボックスの選択が変わったとき
    Private Sub DomainUpDown3_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown3.SelectedItemChanged

        ' no is a shared field rather than a local, and every index handler in this file writes
        ' into it. Each handler reads it back at once, before any other handler can run, so the
        ' value never crosses handlers.
        no = DomainUpDown3.SelectedIndex

        ' SelectedIndex is -1 when nothing is selected. The held date is then left as it is.
        If no = -1 Then
            Exit Sub
        End If

        ' Index 1 means a calendar date. Any other index hides the picker and stores the marker
        ' "0" in place of a date.
        If no = 1 Then
            'カレンダーから日付を選択した場合
            DateTimePicker3.Visible = True

            ' strdate3 holds either the marker "0" or a date text made by CStr, and only the date
            ' text is passed to CDate. When tblinit selects index 1 for a stored date, this branch
            ' loads that date into the picker.
            If strdate3 <> "0" Then
                ' Setting Value raises ValueChanged when the date differs, which writes strdate3
                ' back through CStr. The CDate and CStr round trip follows the current culture.
                DateTimePicker3.Value = CDate(strdate3)
            Else
                ' With no date held yet, the picker's current value is taken, so a date is saved
                ' even if the calendar is never touched.
                strdate3 = CStr(DateTimePicker3.Value)
            End If
        Else
            ' Hiding the picker leaves its Value as it was. Switching to 毎日 and back to 日付指定
            ' therefore restores the last picked date: strdate3 is "0" at that point, so the Else
            ' branch takes the picker's unchanged Value.
            DateTimePicker3.Visible = False
            strdate3 = "0"
        End If

    End Sub

    'カレンダーから日付選択した時の処理（カレンダーを使うため）
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged

        ' The picker's Value carries a time of day, and CStr adds the time when it is not
        ' midnight. clocka's tblrdonry keeps only the first ten characters of the stored text
        ' before CDate.
        strdate3 = CStr(DateTimePicker3.Value)

    End Sub

    'コンボックスの選択が変わったとき
    Private Sub DomainUpDown4_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown4.SelectedItemChanged

        no = DomainUpDown4.SelectedIndex

        If no = -1 Then
            Exit Sub
        End If

        ' Same rule as for DomainUpDown3, applied to strdate4.
        If no = 1 Then
            'カレンダーから日付を選択した場合
            DateTimePicker4.Visible = True

            ' tblinit selects index 1 only when [date4] is not "0", so on load this branch shows
            ' the stored date in the picker.
            If strdate4 <> "0" Then
                DateTimePicker4.Value = CDate(strdate4)
            Else
                strdate4 = CStr(DateTimePicker4.Value)
            End If
        Else
            DateTimePicker4.Visible = False
            strdate4 = "0"
        End If

    End Sub

    'カレンダーから日付選択した時の処理（カレンダーを使うため）
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged

        ' This also runs when DomainUpDown4's handler sets Value. After a stored date is loaded,
        ' strdate4 is rewritten in CStr form only if the picker's Value actually changed.
        strdate4 = CStr(DateTimePicker4.Value)

    End Sub

    ''' <summary>
    ''' fontsize holds the text of the chosen size, which matches the items Form1_Load adds to
    ''' ComboBox2. That lets tblinit find a stored size with Items.IndexOf.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        no = ComboBox2.SelectedIndex

        ' Indexes 0 to 7 map to sizes 4 to 38. Any other index leaves fontsize unchanged.
        If no = 0 Then
            fontsize = "4"
        End If
        If no = 1 Then
            fontsize = "8"
        End If
        If no = 2 Then
            fontsize = "12"
        End If
        If no = 3 Then
            fontsize = "16"
        End If
        If no = 4 Then
            fontsize = "20"
        End If
        If no = 5 Then
            fontsize = "22"
        End If
        If no = 6 Then
            fontsize = "24"
        End If
        If no = 7 Then
            fontsize = "38"
        End If
    End Sub

    ''' <summary>
    ''' Items 0 to 23 are the hours and item 24 is 毎時, so the index is the hour itself. Picking 毎時
    ''' stores "24".
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        no = ComboBox3.SelectedIndex

        ' Pads to two characters, so index 7 becomes "07". Index -1 gives "-1".
        hh = CStr(no).PadLeft(2, "0"c)

    End Sub
    ''' <summary>
    ''' ComboBox11 feeds h2, ComboBox14 feeds h3 and this box feeds h4, so the box numbers do not
    ''' follow the chime order.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged

        no = ComboBox8.SelectedIndex

        h4 = CStr(no).PadLeft(2, "0"c)

    End Sub
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged

        no = ComboBox11.SelectedIndex

        h2 = CStr(no).PadLeft(2, "0"c)

    End Sub
    Private Sub ComboBox14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox14.SelectedIndexChanged

        no = ComboBox14.SelectedIndex

        h3 = CStr(no).PadLeft(2, "0"c)

    End Sub

    ''' <summary>
    ''' ComboBox4 lists 0 to 5, the tens digit of the first chime's minute, so the index equals the
    ''' digit.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

        ' One digit of the minute, joined with mm00 in endsub.
        mm10 = CStr(ComboBox4.SelectedIndex)

    End Sub

    ''' <summary>
    ''' ComboBox5 lists 0 to 9, so its index is the ones digit of the same minute.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged

        mm00 = CStr(ComboBox5.SelectedIndex)

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

        no = ComboBox6.SelectedIndex

        ' An index outside 0 to 4 matches no Case and leaves color as it was.
        Select Case no
            Case 0
                ' The stored value is the colour word itself, so this order must match the item
                ' order in ComboBox6.
                color = "赤"
            Case 1
                color = "青"
            Case 2
                color = "黒"
            Case 3
                color = "白"
            Case 4
                color = "緑"
        End Select

    End Sub
    ''' <summary>
    ''' These words must match the ones clocka's fontini compares [bcolor] against. There 透明 turns
    ''' the window's purple fill into a see-through key.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

        no = ComboBox7.SelectedIndex

        Select Case no
            Case 0
                bcolor = "赤"
            Case 1
                bcolor = "青"
            Case 2
                bcolor = "黒"
            Case 3
                bcolor = "白"
            Case 4
                bcolor = "緑"
            ' Index 5 exists only for the background colour.
            Case 5
                bcolor = "透明"
        End Select

    End Sub

    ''' <summary>
    ''' Checked is not read, so this handler runs on both checking and unchecking, and it sets "on"
    ''' either way.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

        taskbar = "on"

    End Sub

    Private Sub RadioButton4_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

        taskbar = "off"

    End Sub

    ''' <summary>
    ''' clocka's startini turns this text into the form's Opacity with CType to Double, so "0.1"
    ''' gives a window at one tenth opacity.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

        ' Stored as text and written to the table as it is.
        toumei = "0.1"

    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged

        toumei = "0.3"

    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged

        toumei = "0.7"

    End Sub
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged

        ' At "1.0" clocka turns AllowTransparency off, unless the background is 透明.
        toumei = "1.0"

    End Sub
    ''' <summary>
    ''' endsub writes loot to [loot] only when it differs from the value read in tblinit.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged

        loot = "1"

    End Sub
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged

        loot = "2"

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' Plays the file path held right now, so a path not yet saved can be previewed.
        SoundInst.PlaySoundFile(wav15file)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        SoundInst.PlaySoundFile(wav30file)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        SoundInst.PlaySoundFile(wav45file)

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        SoundInst.PlaySoundFile(wav60file)

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        SoundInst.PlaySoundFile(wavsitei01file)

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' End stops the process at once, so form closing events do not run. endsub saves the
        ' changes first.
        endsub()

        End

    End Sub
    ''' <summary>
    ''' Ends without endsub, so changes made in this window are not saved.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        End

    End Sub

    ''' <summary>
    ''' The preview buttons for the four date chimes are Button10, Button16, Button18 and Button14,
    ''' in chime order.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        SoundInst.PlaySoundFile(wavsitei04file)

    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        SoundInst.PlaySoundFile(wavsitei02file)

    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        SoundInst.PlaySoundFile(wavsitei03file)

    End Sub

    ''' <summary>
    ''' ComboBox12 and ComboBox13 hold the second chime's minute, ComboBox15 and ComboBox16 the
    ''' third, and ComboBox9 and ComboBox10 the fourth. In the field names, the tens digit ends in
    ''' 10 and the ones digit in 00.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged

        m210 = CStr(ComboBox12.SelectedIndex)

    End Sub

    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged

        m310 = CStr(ComboBox15.SelectedIndex)

    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged

        m410 = CStr(ComboBox9.SelectedIndex)

    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged

        m200 = CStr(ComboBox13.SelectedIndex)

    End Sub

    Private Sub ComboBox16_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox16.SelectedIndexChanged

        m300 = CStr(ComboBox16.SelectedIndex)

    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged

        m400 = CStr(ComboBox10.SelectedIndex)

    End Sub

    Private Sub ComboBox17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged
        ' Stored one higher than the index. Example: index 2 gives "3".
        wavcnt = CStr(ComboBox17.SelectedIndex + 1)
    End Sub

    '
    'ファイル出力
    '
    Sub endsub()

        ' Becomes 1 when font size, wide, colour, background colour, toumei, taskbar or temae has
        ' changed. Only then is clocka restarted.
        Dim strfontflg As Integer

        strfontflg = 0

        Try

            'フォントサイズ変更
            If savefontsize <> fontsize Or wide <> savewide Then
                'フォントサイズ設定
                strfontflg = 1

                ' fontcnv is called before the four size keys below are written. Those keys are
                ' written with whatever texth, textw, formh and formw hold at that point, and they
                ' are not compared with saved copies.
                fontcnv()

                ' A failed font write ends the program at once, so nothing after it is saved and
                ' clocka is not restarted.
                If filefcp.TBLWT(pathname, "[font]", fontsize) = False Then
                    End
                Else
                    strfontflg = 1
                    ' Failures of these four writes are ignored, unlike the write of [font].
                    If filefcp.TBLWT(pathname, "[texth]", texth) = False Then
                    End If

                    If filefcp.TBLWT(pathname, "[textw]", textw) = False Then
                    End If

                    If filefcp.TBLWT(pathname, "[formh]", formh) = False Then
                    End If

                    If filefcp.TBLWT(pathname, "[formw]", formw) = False Then
                    End If
                End If
            End If

            '日付選択出力
            If savestrdate1 <> strdate1 Then
                ' Each key is written only when its value differs from the saved one. A failed
                ' write is ignored here and below, and the remaining keys are still written.
                If filefcp.TBLWT(pathname, "[date1]", strdate1) = False Then
                End If
            End If

            If savestrdate2 <> strdate2 Then
                If filefcp.TBLWT(pathname, "[date2]", strdate2) = False Then
                End If
            End If

            If savestrdate3 <> strdate3 Then
                If filefcp.TBLWT(pathname, "[date3]", strdate3) = False Then
                End If
            End If

            If savestrdate4 <> strdate4 Then
                If filefcp.TBLWT(pathname, "[date4]", strdate4) = False Then
                End If
            End If

            ' savetextbox1text holds the [60] path as it was loaded. wav60file is the path that
            ' Button1's file dialog last chose.
            If savetextbox1text <> wav60file Then
                If filefcp.TBLWT(pathname, "[60]", wav60file) = False Then
                End If
            End If

            If savetextbox5text <> wav45file Then
                If filefcp.TBLWT(pathname, "[45]", wav45file) = False Then
                End If
            End If

            If savetextbox2text <> wav30file Then
                If filefcp.TBLWT(pathname, "[30]", wav30file) = False Then
                End If
            End If

            If savetextbox3text <> wav15file Then
                If filefcp.TBLWT(pathname, "[15]", wav15file) = False Then
                End If
            End If

            If savetextbox4text <> wavsitei01file Then
                If filefcp.TBLWT(pathname, "[ff]", wavsitei01file) = False Then
                End If
            End If

            If savetextbox7text <> wavsitei02file Then
                If filefcp.TBLWT(pathname, "[f2]", wavsitei02file) = False Then
                End If
            End If

            If savetextbox8text <> wavsitei03file Then
                If filefcp.TBLWT(pathname, "[f3]", wavsitei03file) = False Then
                End If
            End If

            If savetextbox6text <> wavsitei04file Then
                If filefcp.TBLWT(pathname, "[f4]", wavsitei04file) = False Then
                End If
            End If

            ' hh to h4 are already two-character text from their ComboBox handlers, so a choice
            ' such as "07" is written as it is, and clocka reads it back with CInt.
            If savehh <> hh Then
                If filefcp.TBLWT(pathname, "[hh]", hh) = False Then
                End If
            End If

            If saveh2 <> h2 Then
                If filefcp.TBLWT(pathname, "[h2]", h2) = False Then
                End If
            End If

            If saveh3 <> h3 Then
                If filefcp.TBLWT(pathname, "[h3]", h3) = False Then
                End If
            End If

            If saveh4 <> h4 Then
                If filefcp.TBLWT(pathname, "[h4]", h4) = False Then
                End If
            End If

            ' mm is reused for all four minute pairs, tens digit first. Example: mm10 "3" and mm00
            ' "5" give "35".
            mm = mm10 & mm00
            If savemm <> mm Then
                If filefcp.TBLWT(pathname, "[mm]", mm) = False Then
                End If
            End If

            ' The same mm field is overwritten for each pair. After this block it holds the fourth
            ' chime's minute, not the first.
            mm = m210 & m200
            If savem2 <> mm Then
                If filefcp.TBLWT(pathname, "[m2]", mm) = False Then
                End If
            End If

            mm = m310 & m300
            If savem3 <> mm Then
                If filefcp.TBLWT(pathname, "[m3]", mm) = False Then
                End If
            End If

            ' Example: m410 "0" and m400 "5" give "05", which is compared with the [m4] text read
            ' in tblinit.
            mm = m410 & m400
            If savem4 <> mm Then
                If filefcp.TBLWT(pathname, "[m4]", mm) = False Then
                End If
            End If

            ' wide was already compared in the font block, but [wide] itself is written only here.
            If savewide <> wide Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[wide]", wide) = False Then
                End If
            End If

            If savecolor <> color Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[color]", color) = False Then
                End If
            End If

            If savebcolor <> bcolor Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[bcolor]", bcolor) = False Then
                End If
            End If

            If savetoumei <> toumei Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[toumei]", toumei) = False Then
                End If
            End If

            If savetaskbar <> taskbar Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[taskbar]", taskbar) = False Then
                End If
            End If

            ' setchekbox edits wavgaid in place, so this comparison sees every box that ended in a
            ' different state from the loaded flags.
            If savewavgaid <> wavgaid Then
                If filefcp.TBLWT(pathname, "[wavgaid]", wavgaid) = False Then
                End If
            End If

            ' denbun runs before the write, so the stored text has no line breaks. The global
            ' itself is changed too, so it may no longer match the text in its box.
            If savegd15 <> gd15 Then
                '電文を生成する
                denbun(gd15)

                If filefcp.TBLWT(pathname, "[gd15]", gd15) = False Then
                End If
            End If

            If savegd30 <> gd30 Then
                denbun(gd30)

                If filefcp.TBLWT(pathname, "[gd30]", gd30) = False Then
                End If
            End If

            If savegd45 <> gd45 Then
                denbun(gd45)

                If filefcp.TBLWT(pathname, "[gd45]", gd45) = False Then
                End If
            End If

            If savegd60 <> gd60 Then
                denbun(gd60)

                If filefcp.TBLWT(pathname, "[gd60]", gd60) = False Then
                End If
            End If

            If savegds1 <> gds1 Then
                denbun(gds1)

                If filefcp.TBLWT(pathname, "[gds1]", gds1) = False Then
                End If
            End If

            If savegds2 <> gds2 Then
                denbun(gds2)

                If filefcp.TBLWT(pathname, "[gds2]", gds2) = False Then
                End If
            End If

            If savegds3 <> gds3 Then
                denbun(gds3)

                If filefcp.TBLWT(pathname, "[gds3]", gds3) = False Then
                End If
            End If

            If savegds4 <> gds4 Then
                denbun(gds4)

                If filefcp.TBLWT(pathname, "[gds4]", gds4) = False Then
                End If
            End If

            ' temae is the text "1" or "0" set by CheckBox17. clocka's startini reads it with CInt
            ' and sets TopMost only for 1.
            If savetemae <> temae Then
                strfontflg = 1
                If filefcp.TBLWT(pathname, "[temae]", temae) = False Then
                End If
            End If

            ' pipeet is the ComboBox1 choice, from 3 to 60.
            If savepipeet <> pipeet Then
                If filefcp.TBLWT(pathname, "[pipeet]", pipeet) = False Then
                End If
            End If

            ' clocka plays the chosen wave this many times, and this form offers only 1 to 10.
            If savewavcnt <> wavcnt Then
                If filefcp.TBLWT(pathname, "[wavcnt]", wavcnt) = False Then
                End If
            End If

            ' loot is "1" or "2", set by RadioButton9 or RadioButton10.
            If saveloot <> loot Then
                If filefcp.TBLWT(pathname, "[loot]", loot) = False Then
                End If
            End If

            ' douwn is rebuilt from the hour and the two minute digits held at this point, so
            ' clocka can read it back as HHMM.
            douwn = douwn1 + douwn2 + douwn3

            ' douwn and douwnflg are written together whenever either one changed, so the two stay
            ' in step. The return values are not checked.
            If savedouwn <> douwn Or savedouwnflg <> douwnflg Then
                filefcp.TBLWT(pathname, "[douwn]", douwn)
                filefcp.TBLWT(pathname, "[douwnflg]", douwnflg)
            End If

            ' timeadd is the text read from [timeadd] in tblinit, and it is shown through
            ' NumericUpDown1.
            If savetimeadd <> timeadd Then
                If filefcp.TBLWT(pathname, "[timeadd]", timeadd) = False Then
                End If
            End If

            'フォントの変更があった場合
            If strfontflg = 1 Then

                '処理中なら終了させる
                myProcesses = Diagnostics.Process.GetProcessesByName("clocka")

                ' Every running clocka is stopped and a new one started, so the display picks up
                ' the new look.
                For Each myProcess In myProcesses
                    ' Kill ends clocka at once, so clocka's zahyosave does not run. The new clocka
                    ' then starts at the [xpoint] and [ypoint] last written.
                    myProcess.Kill()
                Next myProcess

                ' The relative path resolves against the current working directory, not this
                ' program's folder.
                Diagnostics.Process.Start(".\clocka.exe")
            End If

            'ヘルプ処理中なら終了させる
            myProcesses = Diagnostics.Process.GetProcessesByName("hh")

            ' This runs on every save, whether or not anything changed.
            For Each myProcess In myProcesses
                ' hh is the process name of the Windows HTML Help viewer, which MenuItem2 can open
                ' for the .chm file.
                myProcess.Kill()
            Next myProcess

        Catch ex As Exception
            ' Any exception skips all remaining writes and the restart. Keys written before it
            ' stay written.
            MsgBox("clockb [tblwt err]", MsgBoxStyle.Critical)
        End Try
    End Sub

    '
    '系列セット処理
    '
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' The sixteen boxes use positions 1 to 4, 6 to 9, 11 to 14 and 16 to 19. Positions 5, 10
        ' and 15 are never set by this form.
        setchekbox(wavgaid, 1, CheckBox1.Checked)

    End Sub

    ''' <summary>
    ''' The boxes alternate. Odd-numbered boxes set the wave flags at positions 1 to 4 and 11 to 14,
    ''' and even-numbered boxes set the clockf flags at 6 to 9 and 16 to 19, the positions clocka's
    ''' playsub reads.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        setchekbox(wavgaid, 6, CheckBox2.Checked)

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        setchekbox(wavgaid, 2, CheckBox3.Checked)

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        setchekbox(wavgaid, 7, CheckBox4.Checked)

    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        setchekbox(wavgaid, 3, CheckBox5.Checked)

    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged

        setchekbox(wavgaid, 8, CheckBox6.Checked)

    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged

        setchekbox(wavgaid, 4, CheckBox7.Checked)

    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged

        setchekbox(wavgaid, 9, CheckBox8.Checked)

    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

        setchekbox(wavgaid, 11, CheckBox9.Checked)

    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged

        setchekbox(wavgaid, 16, CheckBox10.Checked)

    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged

        setchekbox(wavgaid, 12, CheckBox11.Checked)

    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged

        setchekbox(wavgaid, 17, CheckBox12.Checked)

    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged

        setchekbox(wavgaid, 13, CheckBox13.Checked)

    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged

        setchekbox(wavgaid, 18, CheckBox14.Checked)

    End Sub
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged

        setchekbox(wavgaid, 14, CheckBox15.Checked)

    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged

        setchekbox(wavgaid, 19, CheckBox16.Checked)

    End Sub

    ''' <summary>
    ''' RichTextBox1 holds gd15, RichTextBox6 to RichTextBox8 hold gd30 to gd60, and RichTextBox2 to
    ''' RichTextBox5 hold the four date messages gds1 to gds4.
    ''' </summary>
    Private Sub RichTextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox6.TextChanged

        setcolor(gd30, RichTextBox6.Text, RichTextBox6.BackColor)

    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged

        setcolor(gd15, RichTextBox1.Text, RichTextBox1.BackColor)

    End Sub

    Private Sub RichTextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox7.TextChanged

        setcolor(gd45, RichTextBox7.Text, RichTextBox7.BackColor)

    End Sub

    Private Sub RichTextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox8.TextChanged

        setcolor(gd60, RichTextBox8.Text, RichTextBox8.BackColor)

    End Sub
    Private Sub RichTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox2.TextChanged

        setcolor(gds1, RichTextBox2.Text, RichTextBox2.BackColor)

    End Sub
    Private Sub RichTextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox3.TextChanged

        setcolor(gds2, RichTextBox3.Text, RichTextBox3.BackColor)

    End Sub
    Private Sub RichTextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox4.TextChanged

        setcolor(gds3, RichTextBox4.Text, RichTextBox4.BackColor)

    End Sub
    Private Sub RichTextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox5.TextChanged

        setcolor(gds4, RichTextBox5.Text, RichTextBox5.BackColor)

    End Sub

    '
    'チェクボックスの設定
    '
    Sub setchekbox(ByRef data As String, ByVal inno As Integer, ByVal obj As Object)

        ' Mid as a statement overwrites one character in place and never changes the length, so
        ' wavgaid must already be long enough to have a position inno. Writing "0" first means an
        ' unchecked box always leaves "0".
        Mid(data, inno, 1) = "0"

        ' obj is an Object compared with True, so the check box's Boolean is converted at run
        ' time.
        If obj = True Then
            Mid(data, inno, 1) = "1"
        End If

    End Sub

    '
    'ラインの色設定
    '
    Sub setcolor(ByRef data As String, ByVal text As String, ByRef outcolor As System.Drawing.Color)

        ' outcolor is bound ByRef to the box's BackColor property, so VB copies the grey back into
        ' the control after the call. The box turns grey the first time its text differs from the
        ' held value and is never set back here. After that, data follows every edit.
        If data <> text Then
            outcolor = System.Drawing.Color.LightGray
        End If

        data = text

    End Sub

    ''' <summary>
    ''' The save is followed by a reload, so the save* copies match what was just written, and a
    ''' second save writes nothing new unless something changed again.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        endsub()

        ' Blocks the UI thread for 500 ms after saving, before tblinit runs.
        Thread.Sleep(500)

        'テーブルデータの初期設定
        tblinit()

    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged

        ' Stored as "1" or "0", and any change makes endsub restart clocka.
        If CheckBox17.Checked Then
            temae = "1"
        Else
            temae = "0"
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Stored three higher than the index. Example: index 0 gives "3".
        pipeet = CStr(ComboBox1.SelectedIndex + 3)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        'clockhelpの実行
        Try
            ' Process.Start opens the .chm with its associated viewer. A missing file raises an
            ' exception, which the Catch turns into the message below.
            Diagnostics.Process.Start(".\clockahelp.chm")
        Catch ex As Exception
            MsgBox("clockb ファイルなし[clockahelp.chm]", MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites idata in place with line breaks removed. Example: "ab" &amp; vbCrLf &amp; "c"
    ''' becomes "abc".
    ''' </summary>
    Sub denbun(ByRef idata As String)

        Dim ocnt As Integer
        Dim outdata As String
        Dim indata As String


        ' outdata starts empty, so a message made only of line breaks is stored as an empty
        ' string.
        outdata = ""
        '電文を生成する
        For ocnt = 1 To 500

            ' Mid returns an empty string once ocnt passes the end of idata, which ends the loop.
            ' Only the first 500 characters are ever examined.
            indata = Microsoft.VisualBasic.Strings.Mid(idata, ocnt, 1)
            ' A character is kept only if it sorts after vbCrLf. Under binary comparison this
            ' drops CR, LF and every other character with a code of 13 or less, and all other
            ' characters pass through unchanged.
            If indata > vbCrLf Then
                outdata = outdata & indata
            ElseIf indata = "" Then
                ' An empty character fails the > test above, so this branch is reached once ocnt
                ' passes the end of idata.
                Exit For
            End If

        Next
        ' Text longer than 500 characters keeps only what passed the filter from its first 500.
        ' Example: a 600-character message with no breaks is saved as its first 500 characters.
        idata = outdata

    End Sub

    '
    '画面の初期設定
    '
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        ' The handlers read their choice back by SelectedIndex, so each list keeps their order.
        ComboBox2.Items.AddRange(New Object() {"4", "8", "12", "16", "20", "22", "24", "38"})
        ' ComboBox6 and ComboBox7 list the colour words themselves, so tblinit finds a stored
        ' [color] or [bcolor] with IndexOf.
        ComboBox6.Items.AddRange(New Object() {"赤", "青", "黒", "白", "緑"})
        ComboBox7.Items.AddRange(New Object() {"赤", "青", "黒", "白", "緑", "透明"})
        ' ComboBox18 also gets the hours 0 to 23, for the power schedule, but it receives no 毎時
        ' item below.
        For i = 0 To 23
            ComboBox3.Items.Add(CStr(i))
            ComboBox8.Items.Add(CStr(i))
            ComboBox11.Items.Add(CStr(i))
            ComboBox14.Items.Add(CStr(i))
            ComboBox18.Items.Add(CStr(i))
        Next
        ' Index 24 is stored as hour 24, which clocka reads as every hour.
        ComboBox3.Items.Add("毎時")
        ComboBox8.Items.Add("毎時")
        ComboBox11.Items.Add("毎時")
        ComboBox14.Items.Add("毎時")
        ' These boxes give the tens digit of a minute. ComboBox19 is the power schedule's tens
        ' digit.
        For i = 0 To 5
            ComboBox4.Items.Add(CStr(i))
            ComboBox9.Items.Add(CStr(i))
            ComboBox12.Items.Add(CStr(i))
            ComboBox15.Items.Add(CStr(i))
            ComboBox19.Items.Add(CStr(i))
        Next
        ' These boxes give the ones digit of a minute. ComboBox20 is the power schedule's ones
        ' digit.
        For i = 0 To 9
            ComboBox5.Items.Add(CStr(i))
            ComboBox10.Items.Add(CStr(i))
            ComboBox13.Items.Add(CStr(i))
            ComboBox16.Items.Add(CStr(i))
            ComboBox20.Items.Add(CStr(i))
        Next
        ' Item i sits at index i - 3, which tblinit and ComboBox1's handler both rely on.
        For i = 3 To 60
            ComboBox1.Items.Add(CStr(i))
        Next
        ' The item for count n sits at index n - 1, matching ComboBox17's handler and tblinit.
        For i = 1 To 10
            ComboBox17.Items.Add(CStr(i))
        Next
        ' Index 0 stores "0", every day; index 1 a date from the calendar.
        DomainUpDown1.Items.AddRange(New Object() {"毎日", "日付指定"})
        DomainUpDown2.Items.AddRange(New Object() {"毎日", "日付指定"})
        DomainUpDown3.Items.AddRange(New Object() {"毎日", "日付指定"})
        DomainUpDown4.Items.AddRange(New Object() {"毎日", "日付指定"})

        'テーブルデータの初期設定
        tblinit()

    End Sub

    '
    'テーブルデータの読み込み
    '
    Sub tblinit()

        ' Each key is read into its field and shown in its control, whose handler may set the
        ' field again in its own form; the save* twin then takes the field, so endsub writes only
        ' what is changed after this.
        Try
            ' fontsize must be one of ComboBox2's item texts. Otherwise IndexOf gives -1 and the
            ' box stays unselected, while fontsize and savefontsize keep the text that was read.
            filefcp.TBLRD(pathname, "[font]", fontsize)
            ComboBox2.SelectedIndex = ComboBox2.Items.IndexOf(fontsize)
            savefontsize = fontsize
            ' If checking a button fires its handler, wide is rewritten to "on" or "off" before
            ' savewide copies it. The two then match, and endsub writes nothing for wide.
            filefcp.TBLRD(pathname, "[wide]", wide)
            If wide = "off" Then
                RadioButton2.Checked = True
            Else
                RadioButton1.Checked = True
            End If
            savewide = wide
            ' These four are read only so endsub can write them back after a font change.
            filefcp.TBLRD(pathname, "[texth]", texth)
            filefcp.TBLRD(pathname, "[textw]", textw)
            filefcp.TBLRD(pathname, "[formh]", formh)
            filefcp.TBLRD(pathname, "[formw]", formw)

            filefcp.TBLRD(pathname, "[date1]", strdate1)
            ' IIf picks index 0 for "0" and index 1 for any other text.
            DomainUpDown1.SelectedIndex = IIf(strdate1 = "0", 0, 1)
            ' savestrdate1 is copied after the DomainUpDown1 and picker handlers have run, so a
            ' date rewritten in CStr form counts as unchanged.
            savestrdate1 = strdate1
            filefcp.TBLRD(pathname, "[date2]", strdate2)
            DomainUpDown2.SelectedIndex = IIf(strdate2 = "0", 0, 1)
            savestrdate2 = strdate2
            filefcp.TBLRD(pathname, "[date3]", strdate3)
            DomainUpDown3.SelectedIndex = IIf(strdate3 = "0", 0, 1)
            savestrdate3 = strdate3
            filefcp.TBLRD(pathname, "[date4]", strdate4)
            DomainUpDown4.SelectedIndex = IIf(strdate4 = "0", 0, 1)
            savestrdate4 = strdate4

            ' TextBox3 shows [15], TextBox2 [30], TextBox5 [45] and TextBox1 [60]. The save copies
            ' are named after the boxes, not the keys.
            filefcp.TBLRD(pathname, "[15]", wav15file)
            TextBox3.Text = wav15file
            savetextbox3text = wav15file
            filefcp.TBLRD(pathname, "[30]", wav30file)
            TextBox2.Text = wav30file
            savetextbox2text = wav30file
            filefcp.TBLRD(pathname, "[45]", wav45file)
            TextBox5.Text = wav45file
            savetextbox5text = wav45file
            filefcp.TBLRD(pathname, "[60]", wav60file)
            TextBox1.Text = wav60file
            savetextbox1text = wav60file
            filefcp.TBLRD(pathname, "[ff]", wavsitei01file)
            TextBox4.Text = wavsitei01file
            savetextbox4text = wavsitei01file
            filefcp.TBLRD(pathname, "[f2]", wavsitei02file)
            TextBox7.Text = wavsitei02file
            savetextbox7text = wavsitei02file
            filefcp.TBLRD(pathname, "[f3]", wavsitei03file)
            TextBox8.Text = wavsitei03file
            savetextbox8text = wavsitei03file
            filefcp.TBLRD(pathname, "[f4]", wavsitei04file)
            TextBox6.Text = wavsitei04file
            savetextbox6text = wavsitei04file

            ' CInt of the stored hour selects the item directly: "07" gives index 7, and 24
            ' selects 毎時.
            filefcp.TBLRD(pathname, "[hh]", hh)
            ComboBox3.SelectedIndex = CInt(hh)
            ' savehh is copied after ComboBox3's handler has padded hh. A stored "7" therefore
            ' becomes "07" in both, and endsub does not rewrite it.
            savehh = hh
            filefcp.TBLRD(pathname, "[h2]", h2)
            ComboBox11.SelectedIndex = CInt(h2)
            saveh2 = h2
            filefcp.TBLRD(pathname, "[h3]", h3)
            ComboBox14.SelectedIndex = CInt(h3)
            saveh3 = h3
            filefcp.TBLRD(pathname, "[h4]", h4)
            ComboBox8.SelectedIndex = CInt(h4)
            saveh4 = h4

            ' Minutes are kept as two digits, the tens and the ones in a box each.
            filefcp.TBLRD(pathname, "[mm]", savemm)
            ' The minute is read into savemm, not mm. Setting the two boxes fills mm10 and mm00,
            ' which endsub joins and compares with savemm.
            ComboBox4.SelectedIndex = CInt(Mid(savemm, 1, 1))
            ComboBox5.SelectedIndex = CInt(Mid(savemm, 2, 1))
            filefcp.TBLRD(pathname, "[m2]", savem2)
            ComboBox12.SelectedIndex = CInt(Mid(savem2, 1, 1))
            ComboBox13.SelectedIndex = CInt(Mid(savem2, 2, 1))
            filefcp.TBLRD(pathname, "[m3]", savem3)
            ComboBox15.SelectedIndex = CInt(Mid(savem3, 1, 1))
            ComboBox16.SelectedIndex = CInt(Mid(savem3, 2, 1))
            filefcp.TBLRD(pathname, "[m4]", savem4)
            ComboBox9.SelectedIndex = CInt(Mid(savem4, 1, 1))
            ComboBox10.SelectedIndex = CInt(Mid(savem4, 2, 1))

            ' savecolor is copied after ComboBox6's handler, which sets color again from the
            ' matched index.
            filefcp.TBLRD(pathname, "[color]", color)
            ComboBox6.SelectedIndex = ComboBox6.Items.IndexOf(color)
            savecolor = color
            filefcp.TBLRD(pathname, "[bcolor]", bcolor)
            ComboBox7.SelectedIndex = ComboBox7.Items.IndexOf(bcolor)
            savebcolor = bcolor

            ' A value other than the four texts checks no button, and toumei keeps the text that
            ' was read.
            filefcp.TBLRD(pathname, "[toumei]", toumei)
            Select Case toumei
                Case "0.1"
                    RadioButton5.Checked = True
                Case "0.3"
                    RadioButton6.Checked = True
                Case "0.7"
                    RadioButton7.Checked = True
                Case "1.0"
                    RadioButton8.Checked = True
            End Select
            savetoumei = toumei

            ' Any stored value other than "on" checks RadioButton4, whose handler sets "off".
            filefcp.TBLRD(pathname, "[taskbar]", taskbar)
            If taskbar = "on" Then
                RadioButton3.Checked = True
            Else
                RadioButton4.Checked = True
            End If
            savetaskbar = taskbar

            ' The box beside each message sets the flag at the same position as its handler.
            filefcp.TBLRD(pathname, "[wavgaid]", wavgaid)
            CheckBox1.Checked = (Mid(wavgaid, 1, 1) = "1")
            CheckBox3.Checked = (Mid(wavgaid, 2, 1) = "1")
            CheckBox5.Checked = (Mid(wavgaid, 3, 1) = "1")
            CheckBox7.Checked = (Mid(wavgaid, 4, 1) = "1")
            CheckBox2.Checked = (Mid(wavgaid, 6, 1) = "1")
            CheckBox4.Checked = (Mid(wavgaid, 7, 1) = "1")
            CheckBox6.Checked = (Mid(wavgaid, 8, 1) = "1")
            CheckBox8.Checked = (Mid(wavgaid, 9, 1) = "1")
            CheckBox9.Checked = (Mid(wavgaid, 11, 1) = "1")
            CheckBox11.Checked = (Mid(wavgaid, 12, 1) = "1")
            CheckBox13.Checked = (Mid(wavgaid, 13, 1) = "1")
            CheckBox15.Checked = (Mid(wavgaid, 14, 1) = "1")
            CheckBox10.Checked = (Mid(wavgaid, 16, 1) = "1")
            CheckBox12.Checked = (Mid(wavgaid, 17, 1) = "1")
            CheckBox14.Checked = (Mid(wavgaid, 18, 1) = "1")
            CheckBox16.Checked = (Mid(wavgaid, 19, 1) = "1")
            ' savewavgaid is copied after the check boxes have run setchekbox, which rewrites each
            ' used position to "0" or "1".
            savewavgaid = wavgaid

            filefcp.TBLRD(pathname, "[gd15]", gd15)
            RichTextBox1.Text = gd15
            ' savegd15 is copied after the box's handler may have set gd15 to the box's own Text.
            savegd15 = gd15
            filefcp.TBLRD(pathname, "[gd30]", gd30)
            RichTextBox6.Text = gd30
            savegd30 = gd30
            filefcp.TBLRD(pathname, "[gd45]", gd45)
            RichTextBox7.Text = gd45
            savegd45 = gd45
            filefcp.TBLRD(pathname, "[gd60]", gd60)
            RichTextBox8.Text = gd60
            savegd60 = gd60
            filefcp.TBLRD(pathname, "[gds1]", gds1)
            RichTextBox2.Text = gds1
            savegds1 = gds1
            filefcp.TBLRD(pathname, "[gds2]", gds2)
            RichTextBox3.Text = gds2
            savegds2 = gds2
            filefcp.TBLRD(pathname, "[gds3]", gds3)
            RichTextBox4.Text = gds3
            savegds3 = gds3
            filefcp.TBLRD(pathname, "[gds4]", gds4)
            RichTextBox5.Text = gds4
            savegds4 = gds4
            ' The boxes turn grey on an edit, and the designer's text counts as one.
            For Each box As System.Windows.Forms.RichTextBox In New System.Windows.Forms.RichTextBox() _
                    {RichTextBox1, RichTextBox2, RichTextBox3, RichTextBox4, RichTextBox5, RichTextBox6, RichTextBox7, RichTextBox8}
                ' SystemColors.Window is the usual edit-box background, and setting it undoes any
                ' grey that setcolor set during loading.
                box.BackColor = System.Drawing.SystemColors.Window
            Next

            ' Only "1" checks CheckBox17, and its handler then stores "1" or "0".
            filefcp.TBLRD(pathname, "[temae]", temae)
            CheckBox17.Checked = (temae = "1")
            savetemae = temae
            filefcp.TBLRD(pathname, "[pipeet]", pipeet)
            ' pipeet must be a number from 3 to 60 to select an item.
            ComboBox1.SelectedIndex = CInt(pipeet) - 3
            savepipeet = pipeet
            filefcp.TBLRD(pathname, "[wavcnt]", wavcnt)
            ' wavcnt must be a number from 1 to 10 to select an item.
            ComboBox17.SelectedIndex = CInt(wavcnt) - 1
            savewavcnt = wavcnt
            filefcp.TBLRD(pathname, "[loot]", loot)
            ' Only "2" checks RadioButton10, and any other text shows RadioButton9.
            If loot = "2" Then
                RadioButton10.Checked = True
            Else
                RadioButton9.Checked = True
            End If
            saveloot = loot

            ' [douwn] is HHMM; the minute boxes go first, so the hour's label shows them.
            filefcp.TBLRD(pathname, "[douwn]", douwn)
            filefcp.TBLRD(pathname, "[douwnflg]", douwnflg)
            savedouwn = douwn
            savedouwnflg = douwnflg
            ' Example: "2330" splits into "23", "3" and "0".
            douwn1 = Mid(douwn, 1, 2)
            douwn2 = Mid(douwn, 3, 1)
            douwn3 = Mid(douwn, 4, 1)
            ' An empty [douwn] leaves the three power schedule boxes unselected.
            If douwn <> "" Then
                ComboBox19.SelectedIndex = CInt(douwn2)
                ComboBox20.SelectedIndex = CInt(douwn3)
                ComboBox18.SelectedIndex = CInt(douwn1)
            End If
            ' Each flag checks its own box, and any other value checks none.
            Select Case douwnflg
                Case "1"
                    CheckBox18.Checked = True
                Case "2"
                    CheckBox19.Checked = True
                Case "3"
                    CheckBox20.Checked = True
            End Select
            If douwn = "" Then
                ' With no stored time, Button20's click handler is called directly, as if the user
                ' had pressed it.
                Button20_Click(Button20, EventArgs.Empty)
            End If

            filefcp.TBLRD(pathname, "[timeadd]", timeadd)
            ' CDec turns the stored text into the Decimal that NumericUpDown1 needs. A value
            ' outside the control's range raises an exception, which is caught below.
            NumericUpDown1.Value = CDec(timeadd)
            savetimeadd = timeadd

        Catch ex As Exception
            ' A read error stops loading at that key. Fields and save copies after it keep their
            ' earlier values.
            MsgBox("clockb [tblrd err]", MsgBoxStyle.Critical)
        End Try

    End Sub

    '
    'wavファイルの選択
    '
    Sub wavfilesel(ByRef data As String, ByVal box As System.Windows.Forms.TextBox)

        ' RestoreDirectory keeps the current directory, where .\clock.ini is read and written.
        OpenFileDialog1.RestoreDirectory = True
        ' Cancel leaves both the field and the box unchanged.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' data is ByRef, so the wav field passed in by the button handler receives the chosen
            ' path.
            data = OpenFileDialog1.FileName
            box.Text = data
        End If

    End Sub

    ''' <summary>
    ''' Button3 picks [15], Button2 [30], Button5 [45] and Button1 [60]. Button4, Button15, Button17
    ''' and Button13 pick the four date chimes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        wavfilesel(wav15file, TextBox3)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        wavfilesel(wav30file, TextBox2)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        wavfilesel(wav45file, TextBox5)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        wavfilesel(wav60file, TextBox1)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        wavfilesel(wavsitei01file, TextBox4)

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        wavfilesel(wavsitei02file, TextBox7)

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        wavfilesel(wavsitei03file, TextBox8)

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        wavfilesel(wavsitei04file, TextBox6)

    End Sub

    'コンボックスの選択が変わったとき
    Private Sub DomainUpDown1_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown1.SelectedItemChanged

        no = DomainUpDown1.SelectedIndex

        If no = -1 Then
            Exit Sub
        End If

        ' Same rule as for DomainUpDown3, applied to strdate1.
        If no = 1 Then
            'カレンダーから日付を選択した場合
            DateTimePicker1.Visible = True

            If strdate1 <> "0" Then
                DateTimePicker1.Value = CDate(strdate1)
            Else
                strdate1 = CStr(DateTimePicker1.Value)
            End If
        Else
            DateTimePicker1.Visible = False
            strdate1 = "0"
        End If

    End Sub

    'カレンダーから日付選択した時の処理（カレンダーを使うため）
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

        strdate1 = CStr(DateTimePicker1.Value)

    End Sub

    'コンボックスの選択が変わったとき
    Private Sub DomainUpDown2_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown2.SelectedItemChanged

        no = DomainUpDown2.SelectedIndex

        If no = -1 Then
            Exit Sub
        End If

        ' Same rule as for DomainUpDown3, applied to strdate2.
        If no = 1 Then
            'カレンダーから日付を選択した場合
            DateTimePicker2.Visible = True

            If strdate2 <> "0" Then
                DateTimePicker2.Value = CDate(strdate2)
            Else
                strdate2 = CStr(DateTimePicker2.Value)
            End If
        Else
            DateTimePicker2.Visible = False
            strdate2 = "0"
        End If

    End Sub

    'カレンダーから日付選択した時の処理（カレンダーを使うため）
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged

        strdate2 = CStr(DateTimePicker2.Value)

    End Sub

    ''' <summary>
    ''' Any value but "off" shows seconds in clocka, and a change makes endsub restart clocka.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        wide = "on"

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        ' clocka shows hours and minutes only for "off".
        wide = "off"

    End Sub

    ''' <summary>
    ''' clockb2 is shown modally, so this form waits until it closes.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        'バージョン表示
        Dim frm As New clockb2
        frm.ShowDialog()

    End Sub

End Class
