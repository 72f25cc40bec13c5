' Reads and rewrites keyed lines of a settings file, where each line is a bracketed key, one
' separator and a value. TBLRD scans lines with FLRDsub until a key matches; TBLWT rebuilds the
' whole file through a temporary copy, replacing or appending one key. Both use VB file number 1
' (TBLWT also 2), so they can't run while the other holds it open. fileerror appends a timestamped
' line to a log.
Imports Microsoft.VisualBasic.FileSystem
Imports System.IO

Module filefcp
    '*****************************************
    '**              TBLRD
    '*****************************************
    Public Function TBLRD(ByVal pathname As String, ByVal tblname As String, ByRef outarea As String) As String
        Dim buffer As String
        Dim m As Integer = -1
        Try

            FileOpen(1, pathname, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

            Do While Not EOF(1)
                buffer = LineInput(1)
                FLRDsub(buffer, tblname, outarea, m)
                ' The first matching line wins; later duplicates are not read.
                If m = 0 Then
                    Exit Do
                End If
            Loop
            FileClose(1)

        Catch
            Return False
        End Try

        If m = 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    '************************************
    '*****************************************
    '**              FLRDsub
    '*****************************************
    Sub FLRDsub(ByVal Buffer As String, ByVal tblname As String, ByRef outarea As String, ByRef m As Integer)
        Const max As Integer = 240
        Dim buf As String = ""
        Dim i, tbllen As Integer
        Dim str As String
        ' Reset on every call, so m reports only whether this line matched.
        m = -1
        tbllen = Len(tblname)
        str = Mid(Buffer, 1, tbllen)
        If str = tblname Then
            m = 0
            i = 1
            Do
                ' Copying starts at tbllen+2, skipping one separator: for "[gd15] hello" and key
                ' "[gd15]" (length 6), i=1 reads position 8, "h". At most 240 characters are
                ' taken; an empty Mid result marks the line's end.
                If Mid(Buffer, tbllen + 1 + i, 1) = "" Then
                    Exit Do
                Else
                    buf = buf & Mid(Buffer, tbllen + 1 + i, 1)
                    i = i + 1
                End If
            Loop While i <= max

            outarea = buf
        End If

    End Sub

    '*****************************************
    '**              TBLWT
    '*****************************************
    Public Function TBLWT(ByVal pathname As String, ByVal tblname As String, ByVal writearea As String) As String
        Dim tmppath As String = ".\tmp.txt"
        Dim matchcnt As Integer
        Dim Buffer As String
        Dim writebuffer As String = ""

        ' The same key, space, value layout that FLRDsub reads back.
        writebuffer = tblname & " " & writearea & vbCrLf

        ' The original is copied aside and deleted so it can be recreated from scratch while the
        ' copy is read.
        Try

            'ファイルのコピー
            File.Copy(pathname, tmppath, True)

            'ファイルの削除
            File.Delete(pathname)
            FileOpen(1, tmppath, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            FileOpen(2, pathname, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)

        Catch
            Return False
        End Try

        Try
            matchcnt = 0
            Do While Not EOF(1)
                Buffer = LineInput(1) & vbCrLf
                ' Matching lines become the new entry, other lines starting with "[" are copied,
                ' and anything else, including blank lines, is dropped.
                If Mid(Buffer, 1, Len(tblname)) = tblname Then
                    FilePut(2, writebuffer, -1, False)
                    matchcnt = matchcnt + 1
                ElseIf Mid(Buffer, 1, 1) = vbCrLf Then
                ElseIf Mid(Buffer, 1, 1) = "[" Then
                    FilePut(2, Buffer, -1, False)
                End If
            Loop
        Catch
            Return False
        End Try

        Try
            ' No existing key matched, so the entry is appended at the end.
            If matchcnt = 0 Then
                FilePut(2, writebuffer, -1, False)
            End If

            FileClose(1)
            FileClose(2)

        Catch
            Return False
        End Try

        Return True
    End Function
    '************************************
    '**************************************
    '*           file error write                *
    '**************************************
    Public Function fileerror(ByVal inname As String, ByVal locno As Integer)
        ' Appends, in the system default encoding, to clockerror.log in the working directory.
        Dim objWriter As New System.IO.StreamWriter(".\clockerror.log", True, System.Text.Encoding.Default)
        objWriter.BaseStream.Seek(0, SeekOrigin.End)
        objWriter.WriteLine(inname & CStr(locno) & " " & Now)
        objWriter.Close()
    End Function
End Module
