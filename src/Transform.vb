' Holds the shared state of the interactive transform tool for the current selection of OBJ items
' and DXF geometry: selection areas, the reference point P_Ref, the move frame Rahmen, circle snap
' candidates and the Snaps segments. Get_P_Ref rebuilds all of this, starting with Reset, and
' primes the transform input fields on mw. Paint and Check_Mausaktion then read that state to draw
' the frame and reference cross and to choose the mouse cursor. The small classes that follow are
' data holders; c_Renderitem reads its info and contour from a BinaryFile in a fixed order.
Namespace Calleza
Public Class Transform

    Public Shared P_Ref As New Point4D(0)
    Public Shared P_Ref_DRW As New Point4D(Double.MinValue)

    Public Shared Bereich As New BoundingBox(), Scale_Bereich As New BoundingBox()
    Public Shared Rahmen As New Contour
    Public Shared Schritt As Integer = 0
    Public Shared Winkel As Double = 0
    Public Shared Set_New_Undo As Boolean = False
    Public Shared Wait_Large_Mouse_Move As Boolean = False




    Public Shared Sub Reset()

        Bereich = New BoundingBox()
        Scale_Bereich = New BoundingBox()
        Rahmen = New Contour
        mw.Cursor = Cursors.Default
        Schritt = 0
        Winkel = 0
        Wait_Large_Mouse_Move = False
        OBJ.Tidy_Up()
        DXF.Tidy_Up(False, False)
        For Q As Integer = 0 To 7
            Snaps(Q) = Nothing
        Next
        Circlesnap = New Point4D(Double.MinValue)
        Circlelist = New List(Of Point4D)

    End Sub
    Public Shared Function Get_Sel_Area(Scale_Bereich As Boolean) As BoundingBox
        Return New BoundingBox({OBJ.Get_Selected_Area(Scale_Bereich), DXF.Selected_Area})
    End Function
    Public Shared Sub Get_P_Ref()

        Reset()

        If Any_Selected() Then
            Bereich = Get_Sel_Area(False)
            Scale_Bereich = Get_Sel_Area(True)

            Dim F_Top As MachiningItem = OBJ.SEL_Item
            ' The reference point is chosen in this order: the selected item's own P_Ref, taken as
            ' an offset from its area centre; otherwise P_Ref_DRW if it is defined; otherwise the
            ' centre of the combined selection area.
            If F_Top IsNot Nothing AndAlso _Punkt.IsDefined(F_Top.P_Ref) Then
                P_Ref = F_Top.P_Ref + F_Top.Bereich.Mitte
            ElseIf _Punkt.IsDefined(P_Ref_DRW) Then
                P_Ref = P_Ref_DRW
            Else
                P_Ref = Bereich.Mitte
            End If
            ' The frame is built only in T_Move mode; in other modes Rahmen stays the empty
            ' contour set by Reset.
            If WorkMode = MachiningMode.T_Move Then Rahmen = Bereich.To_Kontur(0)

            Circlesnap = New Point4D(Double.MinValue)
            ' Each match overwrites the last, so the first outline point of the last drill or
            ' circular pocket in selection order becomes Circlesnap.
            For Each OI As MachiningItem In OBJ.SEL_Items
                If Enum_Extensions.Contains(OI.Kind, ContourKind.Drill, ContourKind.Circular_Pocket) Then
                    Circlesnap = OI.Outline.First
                End If
            Next
            If _Punkt.IsDefined(Circlesnap) Then
                For Each DK As _Kreis In DXF.Kreise
                    ' DXF circles whose radius matches the snap radius under Gleich with argument
                    ' 1 become candidates in Circlelist.
                    If DK.Point.Radius.Gleich(Circlesnap.Radius, 1) Then
                        Circlelist.Add(DK.Point)
                    End If
                Next
            End If

            Dim LL(3) As List(Of Segment2)
            Array_Extensions.Init(LL)
            For Each I As MachiningItem In OBJ.SEL_Items
                ' Each item's Count-1 outline segments are sorted into four lists by the quadrant
                ' of their midpoint relative to P_Ref.
                For L As Integer = 0 To I.Outline.Count - 2
                    LL(_Punkt.Quadrant(P_Ref, _Linie.Mitte(I.Outline.Line(L)))).Add(I.Outline.Line(L))
                Next
            Next
            ' Slot Q draws from quadrant Q Mod 4, so slots 0 and 4 share one list. The random
            ' index is rounded within range: with 3 segments, Rnd()*2 lies in [0,2) and rounds to
            ' 0, 1 or 2. An empty quadrant leaves the slot as Nothing.
            For Q As Integer = 0 To Snaps.CNT
                If LL(Q Mod 4).Count > 0 Then
                    Snaps(Q) = LL(Q Mod 4)(Rnd() * (LL(Q Mod 4).Count - 1))
                Else
                    Snaps(Q) = Nothing
                End If
            Next

        End If

        ' These fields are reset even when nothing is selected, in which case the areas are the
        ' fresh boxes from Reset. Tile offsets start one unit beyond the selection size.
        mw.MW_UD_T_Move_A.Value = 0
        mw.MW_UD_T_Move_X.Value = 0
        mw.MW_UD_T_Move_Y.Value = 0
        mw.MW_UD_T_Scale_Faktor.Value = 100
        mw.MW_UD_T_Scale_Width.Value = Scale_Bereich.Size.X
        mw.MW_UD_T_Scale_Height.Value = Scale_Bereich.Size.Y
        mw.MW_UD_T_Tile_AX.Value = 2
        mw.MW_UD_T_Tile_AY.Value = 1
        mw.MW_UD_T_Tile_AA.Value = 2
        mw.MW_UD_T_Tile_X.Value = Bereich.Size.X + 1
        mw.MW_UD_T_Tile_Y.Value = Bereich.Size.Y + 1
        mw.MW_UD_T_Tile_A.Value = 90

    End Sub
    Public Shared Sub Del_Temp()

        OBJ.TMP_Del()
        DXF.TMP_Del()

    End Sub
    Public Shared Function Any_Selected() As Boolean
        Return OBJ.Any_Selected OrElse DXF.Any_Selected
    End Function
    Public Shared Sub Paint(ByVal G As Graphics)

        If Any_Selected() Then
            ' Corner markers and the dotted frame are drawn only in T_Move mode, and only while
            ' the first frame edge measures more than 10 by SCR_Dist.
            If WorkMode = MachiningMode.T_Move AndAlso SCR_Dist(_Linie.Length2D(Rahmen.Line(0))) > 10 Then
                For P As Integer = 0 To Rahmen.Count - 1
                    Draw_K(G, Rahmen.Points(P), 6, Pen_Green)
                Next
                Rahmen.Paint(G, Pen_Thick_Dotted_Green, False)
            End If
            ' The cross is drawn at size 5000 in T_Flip mode and at size 15 otherwise.
            Draw_Kreuz_US(G, P_Ref, Pen_Thick_Green, PickDouble(WorkMode = MachiningMode.T_Flip, 5000, 15))
        End If

    End Sub
    Public Shared Sub Check_Mausaktion()

        Dim C As Cursor = Cursors.Default

        If Any_Selected() Then
            ' Later checks override earlier ones. Being near a selected item or line gives free
            ' movement, a frame edge gives single-axis movement, a frame corner gives rotation,
            ' and being within 25 of P_Ref gives free movement again.
            Select Case WorkMode
                Case MachiningMode.T_Move
                    Dim M_L As Segment2 = Rahmen.Nearest_Line(Maus.EndPoint)
                    If SCR_Dist(OBJ.Nearest_Item(Maus.EndPoint, False, True, True, False).Abstand) < 15 OrElse SCR_Dist(DXF.Abstand_Closest_Selected_Line(Maus.EndPoint)) < 15 Then C = Cursor_Move_XY
                    If SCR_Dist(_Linie.Distance2D(M_L, Maus.EndPoint)) < 15 Then
                        ' A mostly vertical edge (|dX| < |dY|) gives the X cursor; a mostly
                        ' horizontal edge gives the Y cursor.
                        If Math.Abs(_Linie.DeltaX(M_L)) < Math.Abs(_Linie.DeltaY(M_L)) Then C = Cursor_Move_X Else C = Cursor_Move_Y
                    End If
                    If SCR_Dist(Maus.EndPoint, Rahmen.Nearest_P(Maus.EndPoint)) < 15 Then C = Cursor_Rotate
                    If SCR_Dist(Maus.EndPoint, P_Ref) < 25 Then C = Cursor_Move_XY
                Case MachiningMode.T_Flip
                    ' These are screen distances to the vertical and horizontal lines through
                    ' P_Ref. Within 15 of either line, the closer one picks the X or Y cursor.
                    Dim CX As Double = SCR_Dist_ABS(P_Ref.X - Maus.EndPoint.X), CY As Double = SCR_Dist_ABS(P_Ref.Y - Maus.EndPoint.Y)
                    If Min(CX, CY) < 15 Then
                        If CX < CY Then C = Cursor_Move_X Else C = Cursor_Move_Y
                    End If
            End Select
        End If

        ' The form cursor is assigned only when it actually changes.
        If mw.Cursor <> C Then mw.Cursor = C
        Wait_Large_Mouse_Move = False

    End Sub

    Public Shared Circlelist As New List(Of Point4D)
    Public Shared Circlesnap As Point4D

    Public Shared Snaps(7) As Segment2
    Public Shared Winkelvorschlag As Double

End Class
Public Class c_Fortsetzung

    Public LastPoint, Point As Point4D
    Public Index As Integer = -1
    Public Dir As Integer = 0

    Public Sub New()

    End Sub
    Public Sub New(ByVal LP As Point4D, ByVal P As Point4D, ByVal Index As Integer, ByVal Dir As Integer)

        LastPoint = LP
        Point = P
        Me.Index = Index
        Me.Dir = Dir

    End Sub

End Class
Public Class IndexedPoint

    Public Index As Integer, Pos As Double
    Public Point As Point4D

    Public Sub New(ByVal Index As Integer, ByVal Pos As Double, ByVal P As Point4D)

        Me.Index = Index
        Me.Pos = Pos
        Me.Point = P

    End Sub

End Class
Public Class c_Renderinfo


    Public Text As String = ""
    Public C_Line As Color, C_Fill As Color, W_Line As Double = 1
    Public Dont_Fill As Boolean = False, Dont_Paint As Boolean = False
    Public Dashed As Boolean = False

    Public Sub New()

    End Sub
    Public Sub New(ByVal F As BinaryFile)
        LoadFrom(F)
    End Sub
    Public Sub LoadFrom(ByVal F As BinaryFile)
        ' Values are read in a fixed order: line colour, fill colour, line width, text. Dont_Fill,
        ' Dont_Paint and Dashed are not read and keep their defaults.
        F.I_Color(C_Line)
        F.I_Color(C_Fill)
        F.IODouble(W_Line)
        F.IOString(Text)
    End Sub

End Class
Public Class c_Renderitem

    Public Contour As Contour
    Public Info As c_Renderinfo

    Public Sub New(ByVal F As BinaryFile)

        Info = New c_Renderinfo(F)

        ' The render info is followed by one byte giving the contour kind, then the arc contour
        ' data, which is converted to that kind.
        Dim T As ContourKind = F.ReadByte
        Contour = New c_Bogenkontur(F, False, True).To_Kontur(T)
        ' Stored coordinates are scaled by 0.01, so a value of 2500 becomes 25.
        Contour.T_Scale(0.01, New Point4D)

    End Sub
    Public Sub New(ByVal K As Contour, ByVal I As c_Renderinfo)

        Me.Contour = K
        Me.Info = I

    End Sub

End Class
End Namespace
