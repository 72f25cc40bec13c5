' Reads and writes "name value" lines in a settings text file and appends error lines to a log.
' TBLRD scans the file until FLRDsub matches the start of a line to the name; TBLWT rebuilds the
' file through a temporary copy, replacing or appending that entry. Both use fixed VB file numbers
' 1 (and 2), and return "True" or "False" as strings.
Imports System.IO

Module filefcp

#Region "privatesub"
    Function TBLRD(ByVal pathname As String, ByVal tblname As String, ByRef outarea As String) As String

        Dim Buffer As String
        Dim n As Integer
        n = -1
        Try
            FileOpen(1, pathname, OpenMode.Binary)
            Do Until EOF(1) = True
                Buffer = LineInput(1)
                FLRDsub(Buffer, tblname, outarea, n)
                If n = 0 Then
                    Exit Do
                End If
            Loop
            FileClose(1)
        Catch
            Return False
        End Try
        If n = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ' 内部サブルーチン
    Sub FLRDsub(ByVal Buffer As String, ByVal tblname As String, ByRef outarea As String, ByRef m As Integer)
        ' The value starts two characters after the name, skipping one separator, and is cut at
        ' 240 characters. With name "font" and line "font 12", stlen is 4 and characters 6 and 7
        ' give "12"; m becomes 0 on a match.
        Dim i, stlen As Integer
        Dim wkstr As String
        Dim wkstrsub As String
        wkstr = ""
        m = -1
        stlen = Len(tblname)
        wkstrsub = Mid(Buffer, 1, stlen)
        If wkstrsub = tblname Then
            m = 0
            For i = 1 To 240
                If Mid(Buffer, stlen + 1 + i, 1) = "" Then Exit For
                wkstr = wkstr & Mid(Buffer, stlen + 1 + i, 1)
            Next i
            outarea = wkstr
        End If
    End Sub
    Function TBLWT(ByVal pathname As String, ByVal tblname As String, ByVal writearea As String) As String

        Dim Buffer, wkstring As String
        Dim i As Integer
        Dim work As String = ".\tmp.txt"

        wkstring = tblname & " " & writearea & vbNewLine

        Try
            ' The original is copied to .\tmp.txt, deleted, then rewritten from the copy. Lines
            ' starting with the name become the new entry, lines starting with "[" are kept, and
            ' other lines are not copied.
            File.Copy(pathname, work, True)
            File.Delete(pathname)
            FileOpen(1, work, OpenMode.Binary)
            FileOpen(2, pathname, OpenMode.Binary)
        Catch
            Return False
        End Try
        Try
            i = 0
            Do Until EOF(1) = True
                Buffer = LineInput(1) & vbNewLine
                If Mid(Buffer, 1, Len(tblname)) = tblname Then
                    FilePut(2, wkstring)
                    i = i + 1
                Else
                    If Mid(Buffer, 1, 1) = vbNewLine Then
                    ElseIf Mid(Buffer, 1, 1) = "[" Then
                        FilePut(2, Buffer)
                    End If
                End If
            Loop
        Catch
            Return False
        End Try

        Try
            ' No matching line was found, so the entry is added at the end.
            If i = 0 Then
                FilePut(2, wkstring)
            End If
            FileClose(1)
            FileClose(2)
        Catch
            Return False
        End Try
        Return True

    End Function
    Public Function fileerror(ByVal inname As String, ByVal locno As Integer)
        ' Appends the name, location number and current time.
        Dim FL As New System.IO.StreamWriter(".\clockerror.log", True, System.Text.Encoding.Default)
        FL.BaseStream.Seek(0, System.IO.SeekOrigin.End) '追記には必須
        FL.WriteLine(inname & locno & " " & Now)
        FL.Close()

    End Function

#End Region

End Module
