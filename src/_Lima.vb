' Indexes 2D line segments in a square grid so that distance and intersection queries only examine
' nearby segments. Each cell of Matrix holds indices into Lines of every segment whose bounding
' box overlaps it. Init derives Bounds, the square extent Delta, the cell count Size and the cell
' edge Raster, then files every segment. Segments added through Add are not filed until Init runs
' again, while Einsortieren(L) appends and files at once.
Namespace Calleza
Public Class _Lima
  Public Lines As New List(Of _Linie.Segment2)
  Public Bounds As New BoundingBox
  Public Size As Integer = 0
  Public Raster As Double = 0
  Public Delta As Double = 0
  Public Matrix(0, 0) As List(Of Integer)
  ''' <summary>
  ''' Nearest segment found by the previous Abstand(P) call; its distance seeds the next search, so
  ''' a query near the previous one can return early.
  ''' </summary>
  Public L_Last As New _Linie.Segment2(Double.MaxValue)
  Public Sub New()
  End Sub
  Public Sub New(K As Contour, Size As Integer)
    Add(K, False)
    Init(0, Size)
  End Sub
  Public Sub New(K As List(Of Contour), Raster As Double)
    For Each K1 As Contour In K
      Add(K1, True)
    Next
    Init(Raster, -1)
  End Sub
  Public Sub New(B As BoundingBox, Size As Integer)
    Me.Bounds = B
    Me.Size = Size
    Delta = Max(B.Size.X, B.Size.Y)
    Init_Matrix()
  End Sub
  ''' <summary>
  ''' Shares the same Lines list object as L; the grid stays unbuilt until Init is called.
  ''' </summary>
  Public Sub New(L As _Lima)
    Me.Lines = L.Lines
  End Sub
  ''' <summary>
  ''' With Size = -1 the cell count follows from Raster: Delta 100 and Raster 0.5 give 200 cells,
  ''' while Raster 0.1 would give 1000, clamped to 500, so the final Raster becomes 0.2.
  ''' </summary>
  Public Sub Init(Raster As Double, Optional Size As Integer = -1)
    Bounds = New BoundingBox(Lines)
    Delta = Max(Bounds.Size.X, Bounds.Size.Y)
    If Size = -1 Then
      Me.Size = CInt(Clamp(Delta / Raster, 1, 500))
    Else
      Me.Size = Size
    End If
    Init_Matrix()
    For I As Integer = 0 To Lines.Count - 1
      Einsortieren(I)
    Next
  End Sub
  ''' <summary>
  ''' Cells are square with edge Raster = Delta / Size, using the larger side of Bounds so the grid
  ''' covers the whole box.
  ''' </summary>
  Private Sub Init_Matrix()
    ReDim Matrix(Size - 1, Size - 1)
    Me.Raster = Delta / Size
    For X As Integer = 0 To Size - 1
      For Y As Integer = 0 To Size - 1
        Matrix(X, Y) = New List(Of Integer)
      Next
    Next
  End Sub
  Public Sub Add(L As _Linie.Segment2)
    Lines.Add(L)
  End Sub
  Public Sub Add_IT(B As Boolean, L As _Linie.Segment2)
    If B Then Lines.Add(L)
  End Sub
  Public Sub Add(L() As _Linie.Segment2)
    Lines.AddRange(L)
  End Sub
  Public Sub Add(L As List(Of _Linie.Segment2))
    Lines.AddRange(L)
  End Sub
  Public Sub Add(K As Contour, Close As Boolean)
    Add(K.Lines(Close))
  End Sub
  Public Sub Add(K As List(Of Contour), Close As Boolean)
    For Each K1 As Contour In K
      Add(K1, Close)
    Next
  End Sub
  ''' <summary>
  ''' With MinCorner.X 10, Delta 100 and Size 200, X 35 gives Floor(25 / 100 * 200) = 50; X at the
  ''' far edge gives Size and points outside the bounds go negative, so the clamp folds them into
  ''' the border cells.
  ''' </summary>
  Public Function SegmentX(X As Double, Optional Offset As Integer = 0) As Integer
    Return Clamp(CInt(Math.Floor((X - Bounds.MinCorner.X) / Delta * Size)) + Offset, 0, Size - 1)
  End Function
  Public Function SegmentY(Y As Double, Optional Offset As Integer = 0) As Integer
    Return Clamp(CInt(Math.Floor((Y - Bounds.MinCorner.Y) / Delta * Size)) + Offset, 0, Size - 1)
  End Function
  Public Sub Einsortieren(L As _Linie.Segment2)
    Lines.Add(L)
    Einsortieren(Lines.Count - 1)
  End Sub
  ''' <summary>
  ''' Files the index in every cell of the segment's bounding box, so a diagonal segment is also
  ''' listed in cells it does not touch.
  ''' </summary>
  Public Sub Einsortieren(I As Integer)
    With Lines(I)
      For X As Integer = SegmentX(_Linie.Min_X(Lines(I)), 0) To SegmentX(_Linie.Max_X(Lines(I)), 0)
        For Y As Integer = SegmentY(_Linie.Min_Y(Lines(I)), 0) To SegmentY(_Linie.Max_Y(Lines(I)), 0)
          Matrix(X, Y).Add(I)
        Next
      Next
    End With
  End Sub
  ''' <summary>
  ''' A segment spanning several of the covered cells appears once per cell in the result.
  ''' </summary>
  Public Function Get_Linien_in_Bereich(L As _Linie.Segment2) As List(Of _Linie.Segment2)
    Dim T As New List(Of _Linie.Segment2)
    With L
      For X As Integer = SegmentX(_Linie.Min_X(L), 0) To SegmentX(_Linie.Max_X(L), 0)
        For Y As Integer = SegmentY(_Linie.Min_Y(L), 0) To SegmentY(_Linie.Max_Y(L), 0)
          For Each I As Integer In Matrix(X, Y)
            T.Add(Lines(I))
          Next
        Next
      Next
    End With
    Return T
  End Function
  Public Function Get_Umfeld(P As _Punkt.Point4D, R As Double) As List(Of _Linie.Segment2)
    Dim T As New List(Of _Linie.Segment2)
    With P
      For X As Integer = SegmentX(P.X - R, 0) To SegmentX(P.X + R, 0)
        For Y As Integer = SegmentY(P.Y - R, 0) To SegmentY(P.Y + R, 0)
          For Each K As Integer In Matrix(X, Y)
            If _Linie.Distance2D(Lines(K), P) <= R Then T.Add(Lines(K))
          Next
        Next
      Next
    End With
    Return T
  End Function
  ''' <summary>
  ''' Only cells within one Raster of P are searched, starting from the distance to L_Last and
  ''' stopping once a distance at or below Min is found; segments outside that neighbourhood are
  ''' ignored, unlike in Abstand_Complete.
  ''' </summary>
  Public Function Abstand(P As _Punkt.Point4D, Optional Min As Double = 0) As Double
    Dim T As Double = _Linie.Distance2D(L_Last, P)
    If T <= Min Then Return T
    With P
      For X As Integer = SegmentX(P.X - Raster, 0) To SegmentX(P.X + Raster, 0)
        For Y As Integer = SegmentY(P.Y - Raster, 0) To SegmentY(P.Y + Raster, 0)
          For Each K As Integer In Matrix(X, Y)
            If SetIfLower(_Linie.Distance2D(Lines(K), P), T) Then
              L_Last = Lines(K)
              If T <= Min Then Return T
            End If
          Next
        Next
      Next
    End With
    Return T
  End Function
  Public Function Abstand_Complete(P As _Punkt.Point4D) As Double
    Dim T As Double = Double.MaxValue
    For Each K As _Linie.Segment2 In Lines
      T.SetLowerIfDefined(_Linie.Distance2D(K, P))
    Next
    Return T
  End Function
  ''' <summary>
  ''' If no segment lies in the nearby cells, the returned point keeps its Double.MinValue initial
  ''' value.
  ''' </summary>
  Public Function Nearest_P(P As _Punkt.Point4D) As _Punkt.Point4D
    Dim T As New _Punkt.Point4D(Double.MinValue)
    Dim Act As Double = Double.MaxValue
    With P
      For X As Integer = SegmentX(P.X - Raster, 0) To SegmentX(P.X + Raster, 0)
        For Y As Integer = SegmentY(P.Y - Raster, 0) To SegmentY(P.Y + Raster, 0)
          For Each K As Integer In Matrix(X, Y)
            If SetIfLower(_Linie.Distance2D(Lines(K), P), Act) Then
              T = _Linie.Nearest_2D_P(Lines(K), P)
            End If
          Next
        Next
      Next
    End With
    Return T
  End Function
  ''' <summary>
  ''' For non-intersecting segments the shortest distance is reached at an endpoint of one of them,
  ''' so four endpoint distances suffice; with no candidate the result stays Double.MaxValue.
  ''' </summary>
  Public Function Abstand(L As _Linie.Segment2) As Double
    If Schneidet(L) Then Return 0
    Dim T As Double = Double.MaxValue
    For Each A As _Linie.Segment2 In Get_Linien_in_Bereich(L)
      T.SetLowerIfDefined(Min(_Linie.Distance2D(L, A.StartPoint), _Linie.Distance2D(L, A.EndPoint), _Linie.Distance2D(A, L.StartPoint), _Linie.Distance2D(A, L.EndPoint)))
    Next
    Return T
  End Function
  Public Function Schneidet(L As _Linie.Segment2) As Boolean
    Return Get_Linien_in_Bereich(L).Any(Function(x) _Linie.Schneidet_Alt(L, x))
  End Function
  Public Function Schneidet(K As Contour, Optional Close As Boolean = True) As Boolean
    For Each L As _Linie.Segment2 In K.Lines(Close)
      For Each L2 As _Linie.Segment2 In Get_Linien_in_Bereich(L)
        If _Linie.Schneidet_Alt(L, L2) Then Return True
      Next
    Next
    Return False
  End Function
  ''' <summary>
  ''' Writes or reads the lines and the grid size; on reading, the grid is rebuilt from them.
  ''' </summary>
  Public Sub OS(F As BinaryFile)
    F.IOLines(Lines)
    F.IOInt(Size)
    If F.IsReading AndAlso Size > 0 Then Init(0, Size)
  End Sub
  Public Sub Hash(H As _Hash)
    For Each L As _Linie.Segment2 In Lines
      H.H(L)
    Next
  End Sub
  Public Sub Paint(G As Graphics)
    For Each L As _Linie.Segment2 In Lines
      Draw_L(G, L, Pen_Thick_Crimson, True)
    Next
  End Sub
End Class
End Namespace
