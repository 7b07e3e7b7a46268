' Stores a contour as an ordered list of c_Bogen elements, and builds a lookup table of disc
' pixels. In c_Bogenkontur the first element is a zero-length seed made from the start point. Each
' later element is built from the new point and the previous element's Point, so First,
' Startrichtung and Umdrehen rely on element 0 being that seed. Transforms, painting and To_Kontur
' walk the list in order. c_Kreispixelliste works from a table of half-widths per row and lists
' which disc offsets are covered after a one-pixel step of the centre but were not covered before
' it.
Namespace Calleza
Public Class c_Bogenkontur
    Implements Interfaces.i_Transformable
    Public Arcs As New List(Of c_Bogen)

    Public Direkt_Eintauchbar As Boolean = False

    Sub New()

    End Sub

    Sub New(P As _Punkt.Point4D)
        Add(P)
    End Sub

    ''' <summary>
    ''' Reading appends to Arcs and does not clear it first, so use this constructor only on a new
    ''' instance.
    ''' </summary>
    Sub New(F As BinaryFile, Optional Close As Boolean = False, Optional Small As Boolean = False)
        Serialize(F, Close, Small)
    End Sub

    ''' <summary>
    ''' Reads or writes depending on the mode of F: first a count, then each element. A For loop
    ''' evaluates its bound only on entry, so the count is read only once. Small is passed to every
    ''' element, so the writer and the reader must use the same flag. Close shuts F in either
    ''' direction.
    ''' </summary>
    Sub Serialize(F As BinaryFile, Optional Close As Boolean = False, Optional Small As Boolean = False)
        If F.IsReading Then
            For I = 0 To F.ReadInt() - 1
                Arcs.Add(New c_Bogen(F, Small))
            Next
        End If
        If F.IsWriting Then
            F.IOInt(Arcs.Count)
            For I = 0 To Arcs.Count - 1
                Arcs(I).Serialize(F, Small)
            Next
        End If
        If Close Then F.Close()
    End Sub

    ''' <summary>
    ''' Copy carries over only Arcs, calling Copy on each element; Direkt_Eintauchbar stays False on
    ''' the result.
    ''' </summary>
    Function Copy() As c_Bogenkontur
        Dim Z As New c_Bogenkontur
        For Each Z2 In Arcs
            Z.Arcs.Add(Z2.Copy)
        Next
        Return Z
    End Function

    ''' <summary>
    ''' The first point becomes a seed element with both ends equal. Each later point becomes a
    ''' segment that runs from the Point of the previous element to P.
    ''' </summary>
    Sub Add(P As _Punkt.Point4D)
        If Arcs.Count > 0 Then
            Arcs.Add(New c_Bogen(P, Arcs.Last.Point))
        Else
            Arcs.Add(New c_Bogen(P, P))
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one element already, because Arcs(Arcs.Count - 1) throws on an empty list.
    ''' </summary>
    Sub Add(P As _Punkt.Point4D, M As _Punkt.Point4D, CW As Boolean)
        Arcs.Add(New c_Bogen(P, Arcs(Arcs.Count - 1).Point, M, CW))
    End Sub

    Sub Paint(G As Graphics, S As Pen)
        For Each B In Arcs
            m_Paint.Draw_B(G, B, S)
        Next
    End Sub

    Function Count() As Integer
        Return Arcs.Count
    End Function

    ''' <summary>
    ''' Returns the start, read from the seed element. It throws on an empty contour, and so does
    ''' Last.
    ''' </summary>
    Function First() As _Punkt.Point4D
        Return Arcs.First.LastPoint
    End Function

    Function Last() As _Punkt.Point4D
        Return Arcs.Last.Point
    End Function

    Function Länge() As Double
        Return Arcs.Sum(Function(x) x.Länge)
    End Function

    Sub Prog(Z As Double)
        For Each B In Arcs
            B.Prog(Z, True)
        Next
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------Transformable Interface<

    Sub T_Shift(X As Double, Y As Double) Implements Interfaces.i_Transformable.T_Shift
        For Each Z In Arcs
            Z.Shift_ME(X, Y)
        Next
    End Sub

    Sub T_Rotate(RM As Rotation2D) Implements Interfaces.i_Transformable.T_Rotate
        For Each Z In Arcs
            Z.Rotate_ME(RM)
        Next
    End Sub

    Sub T_Scale(F As Double, Ref As _Punkt.Point4D) Implements Interfaces.i_Transformable.T_Scale
        For Each Z In Arcs
            Z.Scale_ME(F, Ref)
        Next
    End Sub

    Sub T_Mirror(X As Double, Y As Double, Ref As _Punkt.Point4D) Implements Interfaces.i_Transformable.T_Mirror

    End Sub
    '--------------------------------------------------------------------------------------------------------------------------------------------------Winkel<
    Function Startrichtung() As Double
        ' Element 0 is the seed, so the direction comes from the first real segment, Arcs(1);
        ' fewer than two elements give 0. For an arc, the angle between the start point and the
        ' centre is offset by 90 or -90, depending on Clockwise.
        If Arcs.Count < 2 Then Return 0
        Dim B = Arcs(1)
        If B.IsArc Then Return Winkelfunktionen.Winkel(B.LastPoint, B.Center) + Boolean_Extensions.PickDouble(B.Clockwise, 90, -90)
        Return Winkelfunktionen.Winkel(B.LastPoint, B.Point)
    End Function

    Function To_Kontur(Optional Typ As ContourKind = ContourKind.Engraving) As Contour
        Dim RK As New Contour With {
            .Type = Typ
        }
        For Each Z In Arcs
            If Z.IsArc Then
                ' Bogen is given start, end and centre, and receives the inverse of Clockwise as
                ' its direction flag.
                RK.Add_C(Bögen.Bogen(Z.LastPoint, Z.Point, Z.Center, Not Z.Clockwise))
            Else
                ' Non-arc elements, including the seed, add only their end point.
                RK.Add_C(Z.Point, 0.01, True)
            End If
        Next
        Return RK
    End Function

    Function Schrifttyp() As ContourKind
        ' A total length of zero, such as a contour made only of the seed, gives Drill.
        If Länge() = 0 Then Return ContourKind.Drill
        Return ContourKind.Engraving
    End Function

    Function Umdrehen() As c_Bogenkontur
        ' The result starts at the old end, then takes every element reversed from last to first,
        ' so the old seed is reversed last.
        Dim RK As New c_Bogenkontur(Last)
        For j = Arcs.Count - 1 To 0 Step -1
            RK.Arcs.Add(Arcs(j).Umdrehen)
        Next
        Return RK
    End Function
End Class

Public Class c_Kreispixelliste
    ''' <summary>
    ''' Each array has a fixed upper bound of 50000 and is shrunk after filling; only the first
    ''' Count entries hold offsets.
    ''' </summary>
    Public Class PixelBucket
        Public OffsetsX(50000) As Integer
        Public OffsetsY(50000) As Integer
        Public Count As Integer
    End Class

    Public Buckets As New List(Of PixelBucket)
    Private SinAcos() As Integer

    ''' <summary>
    ''' Maps a step (X, Y), each in -1..1, to an index from 0 to 8. For example, (1, -1) gives 0*3 +
    ''' 1 + 1 = 2. Ten buckets are created, so index 9 exists, but these inputs never reach it.
    ''' </summary>
    Public Function Get_Liste(X As Integer, Y As Integer) As PixelBucket
        Return Buckets(((Y + 1) * 3) + X + 1)
    End Function

    ''' <summary>
    ''' For every x from 0 to R, SinAcos(x) must be at most R, or the indexing into DD goes out of
    ''' range.
    ''' </summary>
    Sub New(R As Integer, SinAcos() As Integer)
        R = Math.Abs(R)
        Me.SinAcos = SinAcos
        For j = 0 To 9
            Buckets.Add(New PixelBucket)
        Next
        ' DD is the filled disc centred at (R+1, R+1) with a border one cell wide, so the lookups
        ' below, shifted by -1..1, stay inside the array.
        Dim DD(2 * R + 2, 2 * R + 2) As Byte
        For x = 0 To Math.Abs(R)
            Dim tsx As Integer = SinAcos(Math.Abs(x))
            For y As Integer = 0 To tsx
                DD(R + y + 1, R + x + 1) = 1
                DD(R - y + 1, R + x + 1) = 1
                DD(R + y + 1, R - x + 1) = 1
                DD(R - y + 1, R - x + 1) = 1
            Next
        Next
        For PY = -1 To 1
            For PX = -1 To 1
                Dim LL As PixelBucket = Get_Liste(PX, PY)
                For x = 0 To Math.Abs(R)
                    Dim tsx As Integer = SinAcos(Math.Abs(x))
                    For y As Integer = 0 To tsx
                        ' An offset goes into bucket (PX, PY) when it lies in the disc but its
                        ' position shifted by (PX, PY) falls outside the disc. Such an offset is
                        ' covered by a disc at the origin but not by one centred at (-PX, -PY), so
                        ' bucket (0, 0) stays empty. When y or x is 0, the mirrored tests repeat,
                        ' so offsets on the axes can be listed more than once.
                        If DD(R + y + 1 + PX, R + x + 1 + PY) = 0 Then
                            LL.OffsetsX(LL.Count) = y
                            LL.OffsetsY(LL.Count) = x
                            LL.Count += 1
                        End If
                        If DD(R - y + 1 + PX, R + x + 1 + PY) = 0 Then
                            LL.OffsetsX(LL.Count) = -y
                            LL.OffsetsY(LL.Count) = x
                            LL.Count += 1
                        End If
                        If DD(R + y + 1 + PX, R - x + 1 + PY) = 0 Then
                            LL.OffsetsX(LL.Count) = y
                            LL.OffsetsY(LL.Count) = -x
                            LL.Count += 1
                        End If
                        If DD(R - y + 1 + PX, R - x + 1 + PY) = 0 Then
                            LL.OffsetsX(LL.Count) = -y
                            LL.OffsetsY(LL.Count) = -x
                            LL.Count += 1
                        End If
                    Next
                Next
                ' ReDim to upper bound Count keeps Count + 1 slots, so loop up to Count rather
                ' than over the array length.
                ReDim Preserve LL.OffsetsX(LL.Count)
                ReDim Preserve LL.OffsetsY(LL.Count)
            Next
        Next
    End Sub
End Class
End Namespace
