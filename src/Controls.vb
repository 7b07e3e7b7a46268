' Drives keyboard focus movement among sibling controls by screen position. Tab_Key_Handling turns
' Tab or Shift+Tab into a forward or backward Focus_Next call. Focus_Next asks Tab_Valid which
' siblings are eligible and uses SetIfSmaller to keep the nearest one: first in the same row, then
' in the next row, and finally wrapping around. Other helpers hit-test the mouse and list every
' control below the topmost ancestor.
Imports System.Windows.Forms

Namespace Calleza
Module Controls
   ''' <summary>
   ''' Keeps the candidate with the smallest score; callers start Merker at Double.MaxValue so the
   ''' first candidate wins, and because the test is strict a tie keeps the earlier candidate.
   ''' </summary>
   Public Sub SetIfSmaller(ByRef O As Control, ByRef Merker As Double, Wert As Double, Ziel As Object)
      If Wert < Merker Then
         O = Ziel
         Merker = Wert
      End If
   End Sub

   Public Function Mouse_Inside(C As Control) As Boolean
      ' MousePosition is in screen coordinates, so it is converted to client coordinates before
      ' the test.
      Return C.ClientRectangle.Contains(C.PointToClient(System.Windows.Forms.Control.MousePosition))
   End Function
   Public Function List_Form_Controls(C As Control) As List(Of Control)
      ' Climbs to the topmost ancestor first, so the list covers the whole tree containing C; the
      ' root itself is not added.
      If Not C.Parent Is Nothing Then Return List_Form_Controls(C.Parent)
      Dim L As List(Of Control) = New List(Of Control)
      Add_Controls(C, L)
      Return L
   End Function
   Public Sub Add_Controls(C As Control, L As List(Of Control))
      ' Depth-first, so each control comes before its own descendants.
      For Each T As Control In C.Controls
         L.Add(T)
         Add_Controls(T, L)
      Next
   End Sub

   Public Function Tab_Valid(C As Control) As Boolean
      ' TabIndex below 100 excludes a control; after that only these exact types qualify
      ' (subclasses fail the Is test), and any other type falls through to False.
      If Not C.Visible OrElse Not C.Enabled OrElse C.TabIndex < 100 Then Return False
      Dim T As Type = C.GetType
      If T Is GetType(CellEditor) Then Return Not DirectCast(C, CellEditor).Multiline
      If T Is GetType(GridList) Then Return True
      If T Is GetType(DropDown2) Then Return True
      If T Is GetType(NumericUpDownControl) Then Return True
      If T Is GetType(ImageCheckBox) Then Return True
   End Function
   Public Sub Focus_Next(C As Control, Optional DIR As Boolean = False)
      Try
         If Not Tab_Valid(C) OrElse C.Parent Is Nothing Then C.Select() : Exit Sub
         If C.GetType Is GetType(GridList) AndAlso Not DirectCast(C, GridList).Dropdown Is Nothing Then C = DirectCast(C, GridList).Dropdown
         If C.GetType Is GetType(DropDown2) Then DirectCast(C, DropDown2).Drop_Up()
         ' DY is +1 forward and -1 backward; multiplying offsets by DY makes "ahead" positive in
         ' both directions.
         Dim DY As Double = If(DIR, 1, -1)
         Dim Pos As Point = C.Location
         Dim Ziel As Control = Nothing
         While True
            'Same Line.Next
            Dim X_Min As Double = Double.MaxValue
            Ziel = Nothing
            For Each D As Control In C.Parent.Controls
               ' Same row means Y within 5 px; from X=100 going forward, siblings at X=150 and
               ' X=300 yield X=150.
               If Tab_Valid(D) AndAlso Math.Abs(D.Location.Y - Pos.Y) < 5 AndAlso (D.Location.X - Pos.X) * DY > 0 Then SetIfSmaller(Ziel, X_Min, (D.Location.X - Pos.X) * DY, D)
            Next
            If Not Ziel Is Nothing Then Exit While

            'Y DIR
            Dim Y_Min As Double = Double.MaxValue
            For Each D As Control In C.Parent.Controls
               If Tab_Valid(D) AndAlso (D.Location.Y - Pos.Y) * DY > 0 Then SetIfSmaller(Ziel, Y_Min, (D.Location.Y - Pos.Y) * DY, D)
            Next
            ' No eligible control lies further in Y, so the search falls through to wrap-around.
            If Ziel Is Nothing Then Exit While
            ' Restarts the row pass from a point beyond the edge of the new row (X=-1 forward,
            ' 10000 backward), so it picks that row's first control in the direction of travel.
            Pos = New Point(If(DIR, -1, 10000), Ziel.Location.Y)
         End While
         If Ziel Is Nothing Then
            Dim XY_Min As Double = Double.MaxValue
            For Each D As Control In C.Parent.Controls
               ' Key Y*10000+X orders controls row by row, e.g. (X=20, Y=10) gives 100020; times
               ' DY, forward picks the top-left control and backward the bottom-right one.
               If Tab_Valid(D) Then SetIfSmaller(Ziel, XY_Min, (D.Location.Y * 10000 + D.Location.X) * DY, D)
            Next
         End If

         If Not Ziel Is Nothing Then
            DebugPrint(Ziel.Name, CStr(Ziel.Enabled), "", "", "", "", "", "", "", "", "", "")
            Ziel.Focus()
            If Ziel.GetType Is GetType(DropDown2) Then DirectCast(Ziel, DropDown2).Drop_Down()
            If Ziel.GetType Is GetType(ImageCheckBox) Then DirectCast(Ziel, ImageCheckBox).Tabkeyselected = True : Ziel.Refresh()
         End If
      Catch ex As Exception
         ' Any exception is swallowed and only logged, leaving focus unchanged.
         DebugPrintEmphasized("Control.Select_Next EXCEPTION", "", "", "", "", "", "", "", "", "", "", "")
      End Try
   End Sub

   Public Function Tab_Key_Handling(C As Windows.Forms.Control, K As System.Windows.Forms.Keys) As Boolean
      ' Compares the Keys text: "Tab, Shift" is Shift+Tab, and with Ctrl or Alt the text differs
      ' and False is returned; True means the key was handled.
      If K.ToString = "Tab" Then
         Focus_Next(C, True)
         Return True
      ElseIf K.ToString = "Tab, Shift" Then
         Focus_Next(C, False)
         Return True
      Else
         Return False
      End If
   End Function
End Module
End Namespace
