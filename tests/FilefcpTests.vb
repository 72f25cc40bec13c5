''' <summary>
''' The settings table's rules, in each copy of filefcp: clockb's, clockc's (built into clocka
''' too) and clockf's.
''' </summary>
Public Class FilefcpTests

    ''' <summary>
    ''' Sends the read to one copy's TBLRD by part name, and any name other than clockb or clockc
    ''' goes to clockf. The copy's answer comes back as the strings "True" or "False".
    ''' </summary>
    Function Rd(ByVal part As String, ByVal file As String, ByVal key As String, ByRef out As String) As String
        Select Case part
            Case "clockb"
                Return clockb.filefcp.TBLRD(file, key, out)
            Case "clockc"
                Return clockc.filefcp.TBLRD(file, key, out)
            Case Else
                Return clockf.filefcp.TBLRD(file, key, out)
        End Select
    End Function

    ''' <summary>
    ''' Sends the write to the chosen copy's TBLWT, routed the same way as Rd.
    ''' </summary>
    Function Wt(ByVal part As String, ByVal file As String, ByVal key As String, ByVal value As String) As String
        Select Case part
            Case "clockb"
                Return clockb.filefcp.TBLWT(file, key, value)
            Case "clockc"
                Return clockc.filefcp.TBLWT(file, key, value)
            Case Else
                Return clockf.filefcp.TBLWT(file, key, value)
        End Select
    End Function

    <Theory>
    <InlineData("clockb")>
    <InlineData("clockc")>
    <InlineData("clockf")>
    Sub ReadFindsAWholeKeyAndLeavesTheOutputWhenThereIsNone(ByVal part As String)
        NewFolder()
        ' The "[douwnflg]" line comes before "[douwn]", so a copy that matched on a prefix would
        ' give "2" instead of "2330".
        File.WriteAllText("t.ini", "[douwnflg] 2" & vbCrLf & "[douwn] 2330" & vbCrLf, Sjis)
        Dim out As String = "kept"
        Assert.Equal("True", Rd(part, "t.ini", "[douwn]", out))
        Assert.Equal("2330", out)
        ' Out is reset so the next two checks show that a missing key or a missing file leaves it
        ' untouched.
        out = "kept"
        Assert.Equal("False", Rd(part, "t.ini", "[date]", out))
        Assert.Equal("kept", out)
        Assert.Equal("False", Rd(part, "none.ini", "[douwn]", out))
        Assert.Equal("kept", out)
    End Sub

    <Theory>
    <InlineData("clockb")>
    <InlineData("clockc")>
    <InlineData("clockf")>
    Sub WriteReplacesInPlaceOrAppendsAndKeepsOnlyKeyLines(ByVal part As String)
        NewFolder()
        ' The "note" line is not in "[key] value" form, and the expected text shows that a write
        ' drops it.
        File.WriteAllText("t.ini", "[a] 1" & vbCrLf & "note" & vbCrLf & "[b] 2" & vbCrLf, Sjis)
        Assert.Equal("True", Wt(part, "t.ini", "[a]", "10"))
        Assert.Equal("True", Wt(part, "t.ini", "[c]", "3"))
        ' "[a]" keeps its place with its new value, and the new key "[c]" is added after the last
        ' line.
        Assert.Equal("[a] 10" & vbCrLf & "[b] 2" & vbCrLf & "[c] 3" & vbCrLf, File.ReadAllText("t.ini", Sjis))
        Assert.Equal("False", Wt(part, "none.ini", "[a]", "1"))
        ' A write to an absent file fails without creating the file.
        Assert.False(File.Exists("none.ini"))
    End Sub

    <Theory>
    <InlineData("clockb")>
    <InlineData("clockc")>
    <InlineData("clockf")>
    Sub JapaneseValuesRoundTripInShiftJis(ByVal part As String)
        NewFolder()
        ' Ini reads the file as code page 932, so it only matches if the copy wrote the value in
        ' Shift-JIS.
        Wt(part, "clock.ini", "[gd15]", "お茶の時間です")
        Assert.Equal("お茶の時間です", Ini("[gd15]"))
        Dim out As String = ""
        Rd(part, "clock.ini", "[gd15]", out)
        Assert.Equal("お茶の時間です", out)
    End Sub

End Class
