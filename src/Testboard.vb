' Writes progress text into the hardware programming dialog's info control, repainting and
' scrolling after each change so output shows during long-running work.
Namespace Calleza


Module Testboard

    Public Sub TB_CLR()
        DLG_HW_Prog.HW_CT_Info.Clear()
        TB_MSG_Update()
    End Sub
    Public Sub TB_ADD(Optional ByVal S As String = "", Optional ByVal NewLine As Boolean = True, Optional ByVal C As Color = Nothing)
        If NewLine Then DLG_HW_Prog.HW_CT_Info.Add_Line(S, Nothing) Else DLG_HW_Prog.HW_CT_Info.Add(S, Nothing)
        ' C defaults to an empty colour, so the back colour changes only when a colour is passed.
        If C <> Nothing Then DLG_HW_Prog.HW_CT_Info.BackColor = C
        TB_MSG_Update()
    End Sub

    Public Sub TB_MSG_Update()
        With DLG_HW_Prog.HW_CT_Info
            .Refresh()
            ' Lets the repaint finish before the scrollbar jumps to its end, keeping the newest
            ' line in view.
            Application.DoEvents()
            .ScrollBar.Value = .ScrollBar.Max
        End With
    End Sub

End Module
End Namespace
