' Lists program lines from Items, one row each, with a right-aligned number, an icon picked by the
' line's Graphic, colour-coded command characters and the comment. Rows are painted into a cached
' bitmap. After a scroll down only the newly exposed rows are drawn, while a resize, a scroll up
' or Repaint redraws everything. A click selects a row and reports it through Changed and
' Global_Events. Left-dragging scrolls, and until focus is lost the arrow and page keys move
' through the program via CNC and CncDialog.
Imports System.Drawing.Drawing2D
Imports System.Math

Namespace Calleza
Public Class _Code_List
  Inherits cB_USER

#Region " VARIABLEN "

  Public Items As New List(Of c_Code_Line)

  Dim H_Zeile As Int32 = 22
  Dim H_BMP As Int32 = 21
  Dim F_Mono As Font = ControlFactory.Create_Font(16, "Courier New", FontStyle.Regular, Nothing)
  Dim F_CMNT As Font = ControlFactory.Create_Font(16, "Segoe UI", FontStyle.Italic, Nothing)
  Dim W_Font As Int32 = 10

  ''' <summary>
  ''' State from the previous paint, which Me_P compares against to pick the rows to redraw and to
  ''' clear the old highlight.
  ''' </summary>
  Dim Last_SB_Value As Int32 = -1
  Dim Last_Selected_Index As Int32 = -1
  Dim Full_Repaint As Boolean = False
  ''' <summary>
  ''' Indexed directly by c_Code_Line.Graphic, so this order must follow the GCodeCommand values
  ''' below None.
  ''' </summary>
  Dim Imgs(24) As Bitmap
  Dim Zeilen As Int32
  Dim Maus As _Linie.Segment2
  ''' <summary>
  ''' Set once a drag has moved the list, so the click ending the drag leaves the selection alone.
  ''' </summary>
  Dim Scrolled As Boolean = False
  Dim BMP As New Bitmap(1, 1)
  Dim Selected_Index As Int32 = -1
  Dim Active As Boolean = False
#End Region

#Region "NEU ZEICHNEN"

  Public Sub New()
    InitializeComponent()
    DoubleBuffered = True
    Resize_Me()
  End Sub

  Private Sub _VC(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
    If Visible Then Resize_Me()
  End Sub
  Public Sub Resize_Me()
    H_Zeile = 22 * ScaleFactor
    H_BMP = H_Zeile - 1
    F_Mono = ControlFactory.Get_Font("Courier New", FontStyle.Bold, 1.4)
    F_CMNT = ControlFactory.Get_Font("Segoe UI", FontStyle.Italic, 1.3)
    W_Font = 12 * ScaleFactor
    Imgs(0) = Render_BMP("Gxx", H_BMP, H_BMP, False, 0, True)
    Imgs(1) = Render_BMP("G00", H_BMP, H_BMP, False, 0, True)
    Imgs(2) = Render_BMP("G00", H_BMP, H_BMP, False, 45, True)
    Imgs(3) = Render_BMP("G00", H_BMP, H_BMP, False, 90, True)
    Imgs(4) = Render_BMP("G00", H_BMP, H_BMP, False, -45, True)
    Imgs(5) = Render_BMP("G00", H_BMP, H_BMP, False, -90, True)
    Imgs(6) = Render_BMP("G01", H_BMP, H_BMP, False, 0, True)
    Imgs(7) = Render_BMP("G01", H_BMP, H_BMP, False, 45, True)
    Imgs(8) = Render_BMP("G01", H_BMP, H_BMP, False, 90, True)
    Imgs(9) = Render_BMP("G01", H_BMP, H_BMP, False, -45, True)
    Imgs(10) = Render_BMP("G01", H_BMP, H_BMP, False, -90, True)
    Imgs(11) = Render_BMP("G02", H_BMP, H_BMP, False, 0, True)
    Imgs(12) = Render_BMP("G02_Up", H_BMP, H_BMP, False, 0, True)
    Imgs(13) = Render_BMP("G02_Down", H_BMP, H_BMP, False, 0, True)
    Imgs(14) = Render_BMP("G03", H_BMP, H_BMP, False, 0, True)
    Imgs(15) = Render_BMP("G03_Up", H_BMP, H_BMP, False, 0, True)
    Imgs(16) = Render_BMP("G03_Down", H_BMP, H_BMP, False, 0, True)
    Imgs(17) = Render_BMP("G04", H_BMP, H_BMP, False, 0, True)
    Imgs(18) = Render_BMP("Wait", H_BMP, H_BMP, False, 0, True)
    Imgs(19) = Render_BMP("Spindle_on", H_BMP, H_BMP, False, 0, True)
    Imgs(20) = Render_BMP("Spindle_off", H_BMP, H_BMP, False, 0, True)
    Imgs(21) = Render_BMP("Output_on", H_BMP, H_BMP, False, 0, True)
    Imgs(22) = Render_BMP("Output_off", H_BMP, H_BMP, False, 0, True)
    Imgs(23) = Render_BMP("Edit", H_BMP, H_BMP, False, 0, True)
    Imgs(24) = Render_BMP("Gxx", H_BMP, H_BMP, False, 0, True)
    ScrollBar.BackColor = Color_Lighten(Color.LightSteelBlue, 0.8)
  End Sub

#End Region

#Region "SCROLLEN"

  Public Sub Adjust_Scrollbar(Optional ByVal Scroll_To As Int32 = -1)
    ' Only fully visible rows count: height 230 with 22-pixel rows gives 10, so 25 items allow
    ' scroll values 0 to 15. Passing -1 keeps the current position.
    Zeilen = Floor(Height / H_Zeile)
    ScrollBar.Max = Max(Items.Count - Zeilen, 0)
    If Scroll_To <> -1 Then ScrollBar.Value = Scroll_To
    Repaint()
  End Sub

  Private Sub SB_Changed(ByVal e As eInfo) Handles ScrollBar.Changed
    CncDialog.Wheel_Dir = Nothing
    Refresh()
  End Sub

  Protected Overrides Function ProcessCmdKey(ByRef M As Message, ByVal K As Keys) As Boolean
#If Not _Clean Then
    If Active Then
      Select Case K
        Case Keys.PageUp, Keys.PageDown
          ' Page keys jump to the previous or next line containing "Nr." or "No.", and the arrow
          ' keys move CNC's current line by one. Returning True keeps the key from base handling.
          CNC.Goto_Keyword({"Nr.", "No."}, PickInt(Keys.PageDown = K, 1, -1))
          Return True
        Case Keys.Up, Keys.Down
          CncDialog.Goto_Codeline(CNC.Aktuelle_Zeile + PickInt(K = Keys.Down, 1, -1))
          Return True
      End Select
    End If

#End If
    Return MyBase.ProcessCmdKey(M, K)
  End Function

#End Region

#Region "MAUS"
  Private Function M2P(ByVal E As Windows.Forms.MouseEventArgs) As _Punkt.Point4D
    Return New _Punkt.Point4D(E.X, E.Y, 0, 0)
  End Function

  Private Sub _MC(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
    Active = True
#If Not _Clean Then
    CncDialog.Wheel_Dir = Nothing
    If Scrolled Then Exit Sub
    ' Row under the pointer plus the scroll offset: Y 50 with 22-pixel rows is row 2, which at
    ' scroll value 10 is index 12. Send_Change reports only indices inside Items.
    Selected_Index = Clamp(Floor(e.Y / H_Zeile) + ScrollBar.Value, 0, Items.Count - 1) : Send_Change()
    Refresh()
#End If
  End Sub

  Private Sub _MD(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
    Maus.StartPoint = M2P(e)
    Maus.EndPoint = Maus.StartPoint
    Scrolled = False
  End Sub
  Private Sub _MM(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
    If e.Button = Windows.Forms.MouseButtons.None OrElse Updating OrElse XY_Gleich(M2P(e), Maus.EndPoint, 0) Then Exit Sub
    Maus.EndPoint = M2P(e)
    ' Drag distance counts in whole rows, rounded to nearest, and the start point moves by the
    ' rows used so the rest carries over. Dragging 35 pixels down scrolls up 2 rows and leaves the
    ' start 9 pixels below the pointer.
    Dim Delta As Int32 = CInt((Maus.EndPoint.Y - Maus.StartPoint.Y) / H_Zeile)
    If e.Button = Windows.Forms.MouseButtons.Left AndAlso Delta <> 0 Then
      Scrolled = True
      ScrollBar.Value -= Delta : Maus.StartPoint.Y += Delta * H_Zeile : Refresh()
    End If
  End Sub
#End Region

#Region "ZEICHNEN"

  Private Sub _RS(ByVal o As Object, ByVal e As EventArgs) Handles Me.Resize
    U(ScrollBar, Width - W_Box(), 0, W_Box(), Height, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    Adjust_Scrollbar()
  End Sub
#If Not _Clean Then
  Public Sub Check_Refresh()
    If Items.Count = 0 Then Exit Sub
    If IntHelpers.O_Range(Selected_Index, Items) Then Selected_Index = 0
    If I_Same(Selected_Index, CNC.Aktuelle_Zeile) Then Exit Sub
    ' Places the selection three rows below the top where the range allows; selection 10 gives
    ' scroll value 7.
    ScrollBar.Value = Clamp(Selected_Index - 3, 0, ScrollBar.Max)
    Refresh()
  End Sub
#End If
  Public Sub Repaint()
    Full_Repaint = True
    Refresh()
  End Sub
  Private Function BMP_Width() As Int32
    Return Width - ScrollBar.Width
  End Function

  Private Sub Me_P(ByVal o As Object, ByVal e As PaintEventArgs) Handles Me.Paint
#If Not _Clean Then

    If DesignMode Then
      e.Graphics.FillRectangle(Brushes.LemonChiffon, 0, 0, Width, Height)
      e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width, Height)
      Exit Sub
    End If

    If BMP.Width <> BMP_Width() OrElse BMP.Height <> Height Then
      BMP.Dispose() : BMP = New Bitmap(BMP_Width(), Height, Imaging.PixelFormat.Format24bppRgb)
      Full_Repaint = True
    End If

    Dim GBMP As Graphics = Graphics.FromImage(BMP)
    ' A positive Delta means the view moved up onto rows the bitmap lacks, so everything is
    ' redrawn. A negative Delta shifts the old image up, so only the bottom rows need drawing.
    Dim Delta As Int32 = Last_SB_Value - ScrollBar.Value
    If Delta > 0 Then Full_Repaint = True
    If Full_Repaint Then GBMP.FillRectangle(Brushes.LightSteelBlue, 0, 0, BMP.Width, BMP.Height)
    Dim Max As Int32 = Min(Items.Count, ScrollBar.Value + Zeilen)
    ' Incremental drawing starts Delta rows above Max: with 100 items and 10 rows, scrolling from
    ' 5 to 7 gives Max 17 and Start 15. Max is inclusive and may equal Items.Count, in which case
    ' that row gets only background.
    Dim Start As Int32 = mathematik.Max(PickInt(Full_Repaint, ScrollBar.Value, Max + Delta), Max - Zeilen)
    If Delta < 0 Then GBMP.DrawImage(BMP, 0, Delta * H_Zeile)
    Dim X As Int32 = Str_W(Items.Count & ":", F_CMNT)
    For Zeile As Int32 = Start To Max
      Paint_Zeile(GBMP, Zeile, X)
    Next
    'LAST SELECTED FEHLEN (FARBE ENTFERNEN)
    Paint_Zeile(GBMP, Last_Selected_Index, X)
    ' Redrawing the previous selected row, just before this call, and the current one moves the
    ' highlight even outside the drawn range.
    Paint_Zeile(GBMP, Selected_Index, X)
    Last_SB_Value = ScrollBar.Value : Last_Selected_Index = Selected_Index
    GBMP.Dispose()
    e.Graphics.DrawImage(BMP, 0, 0)
    Full_Repaint = False
#End If
  End Sub
#If Not _Clean Then

  Private Sub Paint_Zeile(ByVal G As Graphics, ByVal Zeile As Int32, ByVal X As Int32)
    Dim Y As Int32 = (Zeile - ScrollBar.Value) * H_Zeile
    G.FillRectangle(PickObject(Zeile = Selected_Index, Brushes.CornflowerBlue, Brushes.LightSteelBlue), 0, Y, BMP.Width, H_Zeile - 1)
    If Not IntHelpers.O_Range(Zeile, Items) Then
      Dim C As c_Code_Line = Items.Item(Zeile)
      G.DrawString(Zeile + 1 & ":", F_CMNT, Brushes.DimGray, X, Y - 2 * ScaleFactor, Rechtsbündig)
      If C.CMD = "" AndAlso C.Comment <> "" Then
        G.DrawString(C.Comment, F_CMNT, Brushes.Black, X, Y - 2 * ScaleFactor)
      Else


        ' Valid lines get one character of indent before icon and command; invalid lines start at
        ' the number column.
        If Not C.Invalid Then X += W_Font
        If C.Graphic < GCodeCommand.None Then G.DrawImage(Imgs(C.Graphic), X, Y) : X += H_BMP
        ' Graphic values from Message_To_Operator on give the whole command one colour. Draw_CMD
        ' advances X past the command.
        Draw_CMD(G, C.CMD, X, Y, C.Invalid, C.Graphic >= GCodeCommand.Message_To_Operator)
        If C.CMD <> "" Then X += W_Font
        G.DrawString(C.Comment, F_CMNT, PickObject(C.Invalid, Brushes.Crimson, Brushes.Black), X, Y - 2 * ScaleFactor)
      End If
      G.DrawLine(Pens.Black, 0, Y - 1, BMP.Width, Y - 1)
    End If
  End Sub

  Private Sub Draw_CMD(ByVal G As Graphics, ByVal S As String, ByRef X As Int32, ByVal Y As Int32, Line_Invalid As Boolean, CMD_Line As Boolean)
    Dim F As Brush = Brushes.Black
    ' Each character advances W_Font. A letter gets its own colour and sets the colour of the
    ' following characters up to the next letter: in "G01 X10", G is green, "01 " dark gray, X
    ' blue and "10" black.
    For Each ch As Char In S
      Dim FI As Brush = Brushes.Black
      Select Case ch
        Case "G"c, "M"c
          FI = Brushes.Green : F = Brush_Dark_Gray
        Case "X"c, "Y"c, "Z"c
          FI = Brushes.Blue : F = Brushes.Black
        Case "I"c, "J"c
          FI = Brushes.LightBlue : F = Brushes.Gray
        Case "F"c, "S"c
          FI = Brushes.DarkCyan : F = Brushes.Black
        Case Else
          FI = F
      End Select
      If CMD_Line Then FI = Brush_Callezablau
      ' Checked last, so an invalid line's colour overrides the command-line colour.
      If Line_Invalid Then FI = Brushes.Crimson
      G.DrawString(ch, F_Mono, FI, X, Y + 2) : X += W_Font
    Next
  End Sub
#End If
#End Region

#Region "FOCUS"

  Private Sub _Code_List_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
    Active = False
  End Sub
#End Region

#Region "EVENT"
  Public Event Changed(ByVal e As eInfo)

  Private Sub Send_Change()
#If Not _Clean Then
    If IntHelpers.I_Range(Selected_Index, Items) Then
      ' The same eInfo, carrying the row index, goes to local subscribers and to Global_Events.
      Dim EI As New eInfo(Me, 0, 0, "") With {.Index = Selected_Index}
      RaiseEvent Changed(EI)
      Global_Events.Send_Change(EI)
    End If
#End If
  End Sub
#End Region
End Class
End Namespace
