''' <summary>
''' Started by clocka when the trial period is over: tells the user so, and quits.
''' </summary>
Module Module1

    Sub Main()
        MsgBox("clocka [試用期間が終了しました]", 16)
    End Sub

End Module
