' Keeps window bounds for two form slots, 0 and 1, in shared arrays. Save_Screen takes the bounds
' of a form in normal state and a monitor-layout string from H_Screens. IO_Screen reads or writes
' one slot through a settings object. Restore_Screen applies a slot only while the layout string
' still matches and the window would stay on a screen.
Namespace Calleza
Module Bildschirm
    Public ScreenX(1), ScreenY(1), ScreenWidth(1), ScreenHeight(1) As Integer
    Public ScreenIds() As String = {"", ""}
    Public SCR_MAX(1) As Boolean
    Public Sub Save_Screen(F As Form, I As Integer)
        ' Bounds are taken only in normal state, so a maximized or minimized window never
        ' overwrites the stored normal bounds; the maximized flag is kept apart.
        If F.WindowState <> FormWindowState.Minimized AndAlso F.WindowState <> FormWindowState.Maximized Then
            ScreenIds(I) = H_Screens()
            ScreenX(I) = F.Location.X
            ScreenY(I) = F.Location.Y
            ScreenWidth(I) = F.Width
            ScreenHeight(I) = F.Height
        End If
        SCR_MAX(I) = F.WindowState = FormWindowState.Maximized
    End Sub
    Sub Restore_Screen(F As Form, I As Integer)
        ' Fallback when the monitor layout has changed or a stored side is under 200 px: the form
        ' fills the primary working area, inset by 20 px.
        If H_Screens() <> ScreenIds(I) OrElse
            ScreenWidth(I) < 200 OrElse
            ScreenHeight(I) < 200 Then
            F.WindowState = FormWindowState.Normal
            Dim SCR = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            F.Location = New Point(SCR.Location.X + 20, SCR.Location.Y + 20)
            F.Size = New Size(SCR.Width - 40, SCR.Height - 40)
            Exit Sub
        End If
        F.WindowState = FormWindowState.Normal
        ' Core of the saved rectangle, 100 px in from each edge; e.g. 0,0,800,600 gives
        ' 100,100,600,400, and the bounds count as visible if one screen holds this core.
        Dim S As New Rectangle(ScreenX(I) + 100, ScreenY(I) + 100, ScreenWidth(I) - 200, ScreenHeight(I) - 200)
        Dim Valid As Boolean = False
        For Each SC In System.Windows.Forms.Screen.AllScreens
            SetIfTrue(Valid, SC.Bounds.Contains(S), True)
        Next
        If Valid Then
            F.Location = New Point(ScreenX(I), ScreenY(I))
            F.Size = New Size(ScreenWidth(I), ScreenHeight(I))
        Else
            F.WindowState = FormWindowState.Maximized
        End If

        ' Maximizing last leaves the bounds set above as the restore size.
        If SCR_MAX(I) Then F.WindowState = FormWindowState.Maximized
    End Sub

    Public Sub IO_Screen(S As c_Setting)
        Dim I As Int32 = PickInt(S.FilePath = AppPaths.Datei.State_CNC, 1, 0)
        S.ReadWriteString(ScreenIds(I), "Screen ID")
        S.ReadWriteDouble(ScreenX(I), "Screen X", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(ScreenY(I), "Screen Y", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(ScreenWidth(I), "Screen W", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteDouble(ScreenHeight(I), "Screen H", Double.MinValue, Double.MaxValue, False)
        S.ReadWriteBool(SCR_MAX(I), "Screen maximized")
        S.ReadWriteBool(Tutorial_Mode, "Tutorial mode")
        If Tutorial_Mode Then
            ScreenX(I) = -6
            ScreenY(I) = 0
            ScreenWidth(I) = 1932
            ScreenHeight(I) = 1086
            ScaleFactor = 1.4
        End If
    End Sub
End Module
End Namespace
