''' <summary>
''' About window that shows the version text; OK closes it.
''' </summary>
Public Class clockb2
    Inherits System.Windows.Forms.Form

    Private Sub clockb2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Version 1.00 " & vbNewLine
        Label1.Text &= "Copyright(C) 2007/1 by tellalix" & vbNewLine

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
