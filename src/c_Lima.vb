' Indexes line segments in a square grid of cells so that intersection and distance queries only
' look at segments near the query. Lines collect in M first. Init then measures their bounds,
' picks the cell count and files each line's index into every cell its bounding box touches.
' Queries map coordinates to cells with X_Seg and Y_Seg and read candidate indices back from
' Matrix, so Init or the bounds-and-size constructor must run before any query.
Namespace Calleza
Public Class c_Lima
    ''' <summary>
    ''' Matrix holds indices into M for each cell. L_Last starts as a line placed at
    ''' Double.MaxValue, so at first it is far from any real point.
    ''' </summary>
    Public M As New List(Of _Linie._L),
           B As New c_MinMax,
           Size% = 0,
           Raster# = 0,
           Delta# = 0,
           Matrix(0, 0) As List(Of Integer),
           L_Last As New _Linie._L(New _Punkt._P(Double.MaxValue), New _Punkt._P(Double.MaxValue))


    Public Sub New()
    End Sub
    Public Sub New(K As List(Of _K), Raster#)
        For Each KA As _K In K
            Add(KA, True)
        Next
        Init(Raster)
    End Sub

    ''' <summary>
    ''' Builds an empty grid over the given bounds. Lines added later through Einsortieren are filed
    ''' into it at once.
    ''' </summary>
    Public Sub New(B As c_MinMax, Size%)
        Me.B = B
        Me.Size = Size
        Delta = HI(B.D.X, B.D.Y)
        Init_Matrix()
    End Sub

    ''' <summary>
    ''' Shares the other index's line list rather than copying it, but builds no grid, so Init must
    ''' be called before any query.
    ''' </summary>
    Public Sub New(L As c_Lima)
        M = L.M
    End Sub

    Public Sub Init(Raster#, Optional Size% = -1)
        B = New c_MinMax(M)
        Delta = HI(B.D.X, B.D.Y)
        If Size = -1 Then
            ' Raster is the wanted cell width here. The cell count per side is Delta divided by
            ' it, passed through Lim with bounds 1 and 500. Init_Matrix then recomputes Raster as
            ' the actual width Delta/Size.
            Me.Size = CInt(Lim(Delta / Raster, 1, 500))
        Else
            Me.Size = Size
        End If
        Init_Matrix()
        For I = 0 To M.Count - 1
            Einsortieren(I)
        Next
    End Sub

    Private Sub Init_Matrix()
        Matrix = New List(Of Integer)(Size - 1, Size - 1) {}
        Raster = Delta / Size
        For X = 0 To Size - 1
            For Y = 0 To Size - 1
                Matrix(X, Y) = New List(Of Integer)
            Next
        Next
    End Sub

    Public Sub Add(L As _Linie._L)
        M.Add(L)
    End Sub

    Public Sub Add_IT(B As Boolean, L As _Linie._L)
        If B Then M.Add(L)
    End Sub

    Public Sub Add(L As _Linie._L())
        M.AddRange(L)
    End Sub

    Public Sub Add(L As List(Of _Linie._L))
        M.AddRange(L)
    End Sub

    Public Sub Add(K As _K, Close As Boolean)
        Add(K.Lines(Close))
    End Sub

    Public Sub Add(K As List(Of _K), Close As Boolean)
        For Each Ko As _K In K
            Add(Ko, Close)
        Next
    End Sub

    Public Function X_Seg%(X#, Optional Offset% = 0)
        ' The grid is square with side Delta, starting at B.MI. With Delta 100 and Size 10, a
        ' point 37 units right of B.MI.X gives floor(3.7)=3. The result goes through Lim with
        ' bounds 0 and Size-1.
        Return Lim(CInt(Math.Floor((X - B.MI.X) / Delta * Size)) + Offset, 0, Size - 1)
    End Function

    Public Function Y_Seg%(Y#, Optional Offset% = 0)
        Return Lim(CInt(Math.Floor((Y - B.MI.Y) / Delta * Size)) + Offset, 0, Size - 1)
    End Function

    Public Sub Einsortieren(L As _Linie._L)
        ' Appends the line and files it in one step, for grids built with the bounds-and-size
        ' constructor.
        M.Add(L)
        Einsortieren(M.Count - 1)
    End Sub

    Public Sub Einsortieren(I%)
        Dim L As _Linie._L = M(I)
        ' A line is listed in every cell of its bounding box, so a long or diagonal line appears
        ' in several cells.
        For X = X_Seg(Min_X(L)) To X_Seg(Max_X(L))
            For Y = Y_Seg(Min_Y(L)) To Y_Seg(Max_Y(L))
                Matrix(X, Y).Add(I)
            Next
        Next
        L = Nothing
    End Sub

    ''' <summary>
    ''' A line listed in several of the covered cells is returned once per cell.
    ''' </summary>
    Public Function Get_Linien_in_Bereich(L As _Linie._L) As List(Of _Linie._L)
        Dim E As New List(Of _Linie._L)
        For X = X_Seg(Min_X(L)) To X_Seg(Max_X(L))
            For Y = Y_Seg(Min_Y(L)) To Y_Seg(Max_Y(L))
                For Each I In Matrix(X, Y)
                    E.Add(M(I))
                Next
            Next
        Next
        Return E
    End Function

    Public Function Get_Umfeld(P As _Punkt._P, R#) As List(Of _Linie._L)
        Dim E As New List(Of _Linie._L)
        For X = X_Seg(P.X - R) To X_Seg(P.X + R)
            For Y = Y_Seg(P.Y - R) To Y_Seg(P.Y + R)
                For Each I In Matrix(X, Y)
                    If A_2D(M(I), P) <= R Then
                        E.Add(M(I))
                    End If
                Next
            Next
        Next
        Return E
    End Function

    Public Function Abstand#(P As _Punkt._P, Optional Min# = 0)
        ' Tries the line that was nearest on the last call first. If it is already within Min, the
        ' grid is not searched.
        Dim A# = A_2D(L_Last, P)
        If A <= Min Then Return A
        ' Only cells within one Raster of P are scanned. If no line there is closer, A stays the
        ' distance to L_Last.
        For X = X_Seg(P.X - Raster) To X_Seg(P.X + Raster)
            For Y = Y_Seg(P.Y - Raster) To Y_Seg(P.Y + Raster)
                For Each I In Matrix(X, Y)
                    ' When IF_L returns True, that line becomes L_Last for the next call, and the
                    ' search stops once A has fallen below Min.
                    If IF_L(A_2D(M(I), P), A) Then
                        L_Last = M(I)
                        If A < Min Then Return A
                    End If
                Next
            Next
        Next
        Return A
    End Function

    Public Function Nearest_P(P As _Punkt._P) As _Punkt._P
        ' If the scanned cells hold no line, the point built from Double.MinValue is returned.
        Dim N As New _Punkt._P(Double.MinValue), D# = Double.MaxValue
        For X = X_Seg(P.X - Raster) To X_Seg(P.X + Raster)
            For Y = Y_Seg(P.Y - Raster) To Y_Seg(P.Y + Raster)
                For Each I In Matrix(X, Y)
                    If IF_L(A_2D(M(I), P), D) Then
                        N = Nearest_2D_P(M(I), P)
                    End If
                Next
            Next
        Next
        Return N
    End Function

    Public Function Abstand#(L As _Linie._L)
        ' For two segments that do not cross, the shortest gap always lies at one of the four
        ' endpoints. So only the four point-to-segment distances are compared for each candidate.
        ' With no candidates the result stays Double.MaxValue.
        If Schneidet(L) Then Return 0
        Dim A# = Double.MaxValue
        For Each LS As _Linie._L In Get_Linien_in_Bereich(L)
            SIL(A, LO(A_2D(L, LS.P), A_2D(L, LS.Q), A_2D(LS, L.P), A_2D(LS, L.Q)))
        Next
        Return A
    End Function

    Public Function Schneidet(L As _Linie._L) As Boolean
        Return Get_Linien_in_Bereich(L).Any(Function(x) _Linie.Schneidet(L, x))
    End Function

    Public Function Schneidet(K As _K, Optional Close As Boolean = True) As Boolean
        ' Each contour edge, including the closing edge by default, is tested only against lines
        ' that share a cell with it.
        For Each L As _Linie._L In K.Lines(Close)
            For Each LB As _Linie._L In Get_Linien_in_Bereich(L)
                If _Linie.Schneidet(L, LB) Then Return True
            Next
        Next
        Return False
    End Function

    Public Sub Hash(H As c_Hash)
        For Each L As _Linie._L In M
            H.H(L)
        Next
    End Sub

    Public Sub Paint(G As Graphics)
        For Each L As _Linie._L In M
            Draw_L(G, L, Pen_Thick_Crimson, True)
        Next
    End Sub

End Class
End Namespace
