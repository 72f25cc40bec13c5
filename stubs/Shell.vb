' Stand-in for Microsoft.VisualBasic.Interaction.Shell, compiled into the programs that call it.
' Mono's Shell throws FileNotFoundException for every relative path (".\clockb.exe"), so this
' module's Shell, found before the imported one, starts the program with Process.Start instead.
' Style is not applied: the started program shows its own windows as it sets them.
Module monoshell

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, _
            Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Dim program As String = PathName.Trim()
        Dim args As String = ""
        Dim cut As Integer
        ' The program is what stands before the first space, or inside the first pair of quotes.
        If program.StartsWith("""") Then
            cut = program.IndexOf(""""c, 1)
            args = program.Substring(cut + 1).Trim()
            program = program.Substring(1, cut - 1)
        Else
            cut = program.IndexOf(" "c)
            If cut > 0 Then
                args = program.Substring(cut + 1).Trim()
                program = program.Substring(0, cut)
            End If
        End If
        ' MONO_IOMAP maps a drive path such as c:\WINDOWS\x into the working folder for files, but
        ' Process.Start does not: the same folder is named here.
        If program Like "[A-Za-z]:*" Then
            program = ".\" & program
        End If
        Dim p As Process = Process.Start(program, args)
        If Wait Then
            p.WaitForExit(Timeout)
        End If
        Return p.Id
    End Function

End Module
