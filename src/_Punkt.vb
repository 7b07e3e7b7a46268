' Defines Point4D, a value type of X, Y, Z and Radius with element-wise operators and an axis
' indexer, plus module functions for comparison, distances, vectors, angles, circle fitting and
' text output. Double.MinValue in X, Y or Z marks a point as undefined, which IsDefined, NDEF and
' FirstDefined test. Kreismitte builds on Center and NVEC, Winkelhalbierende on P_Linienwinkel,
' and Single_Axis on Main_Axis and the indexer. E_Vec, NVEC and Kreismitte return Nothing on
' degenerate input, which for this structure is an all-zero point.
Namespace Calleza
''' <summary>
''' _Punkt
''' </summary>
Public Module _Punkt

    ''' <summary>
    ''' Punkt
    ''' </summary>
    Public Structure Point4D
        ''' <summary>
        ''' Center, Abs, Sign, binary + and -, and the equality operators include Radius, while *, /
        ''' and unary - rebuild the point without it, leaving Radius 0.
        ''' </summary>
        Public X, Y, Z, Radius As Double

#Region "Default_Constructor"
        Public Sub New(Optional ByVal V As Double = 0)
            X = V
            Y = V
            Z = V
            Radius = V
        End Sub
        Public Sub New(ByVal A As Axis, ByVal V As Double)
            ' Only the chosen axis is set and the rest stay 0; an axis other than X, Y or Z sets
            ' nothing, so the point stays all zero.
            Achse(A) = V
        End Sub
        Public Sub New(ByVal X As Double, ByVal Y As Double, Optional ByVal Z As Double = 0, Optional ByVal R As Double = 0)
            Me.X = X
            Me.Y = Y
            Me.Z = Z
            Me.Radius = R
        End Sub
        Public Sub New(ByVal P As Point4D, ByVal Z As Double, Optional ByVal R As Double = 0)
            Me.X = P.X
            Me.Y = P.Y
            Me.Z = Z
            Me.Radius = R
        End Sub
        Public Sub New(ByVal P As PointLineHelpers.IntPoint)
            Me.X = P.X
            Me.Y = P.Y
        End Sub
        Public Sub New(ByVal P As Drawing.PointF)
            Me.X = P.X
            Me.Y = P.Y
        End Sub
#End Region

#Region "Operators"

        Public Shared Operator <>(ByVal A As Point4D, ByVal B As Point4D) As Boolean
            Return Not A = B
        End Operator
        Public Shared Operator =(ByVal A As Point4D, ByVal B As Point4D) As Boolean
            ' Exact comparison with no tolerance, Radius included; use XY_Gleich or XYZ_Gleich for
            ' tolerant checks.
            Return A.X = B.X AndAlso A.Y = B.Y AndAlso A.Z = B.Z AndAlso A.Radius = B.Radius
        End Operator

        Public Shared Operator +(ByVal A As Point4D, ByVal B As Point4D) As Point4D
            Return New Point4D(A.X + B.X, A.Y + B.Y, A.Z + B.Z, A.Radius + B.Radius)
        End Operator
        Public Shared Operator -(ByVal A As Point4D, ByVal B As Point4D) As Point4D
            Return New Point4D(A.X - B.X, A.Y - B.Y, A.Z - B.Z, A.Radius - B.Radius)
        End Operator
        Public Shared Operator -(ByVal P As Point4D) As Point4D
            Return New Point4D(-P.X, -P.Y, -P.Z)
        End Operator


        Public Shared Operator *(ByVal A As Point4D, ByVal B As Point4D) As Point4D
            Return New Point4D(A.X * B.X, A.Y * B.Y, A.Z * B.Z)
        End Operator
        Public Shared Operator *(ByVal A As Point4D, ByVal B As Double) As Point4D
            Return New Point4D(A.X * B, A.Y * B, A.Z * B)
        End Operator

        Public Shared Operator /(ByVal A As Point4D, ByVal B As Point4D) As Point4D
            Return New Point4D(A.X / B.X, A.Y / B.Y, A.Z / B.Z)
        End Operator
        Public Shared Operator /(ByVal A As Point4D, ByVal B As Double) As Point4D
            Return New Point4D(A.X / B, A.Y / B, A.Z / B)
        End Operator

#End Region

#Region "Properties"

        Default Public Property Achse(ByVal A As Axis) As Double
            Get
                ' Any axis other than X or Y reads Z, but the setter ignores axes other than X, Y
                ' and Z.
                Select Case A
                    Case Axis.X : Return X
                    Case Axis.Y : Return Y
                    Case Else : Return Z
                End Select
            End Get
            Set(ByVal value As Double)
                Select Case A
                    Case Axis.X : X = value
                    Case Axis.Y : Y = value
                    Case Axis.Z : Z = value
                End Select
            End Set
        End Property
        Public Property InMillimeters() As Point4D
            Get
                ' Each axis goes through CNC.S2MM with its own Axis; Radius is not converted and
                ' comes back 0.
                Return New Point4D(CNC.S2MM(X, Axis.X), CNC.S2MM(Y, Axis.Y), CNC.S2MM(Z, Axis.Z), 0)
            End Get
            Set(ByVal Value As Point4D)
                X = CNC.MM2S(Value.X, Axis.X)
                Y = CNC.MM2S(Value.Y, Axis.Y)
                Z = CNC.MM2S(Value.Z, Axis.Z)
            End Set
        End Property
        Public Property InSteps() As Point4D
            Get
                ' Each axis goes through CNC.MM2S with its own Axis; Radius comes back 0.
                Return New Point4D(CNC.MM2S(X, Axis.X), CNC.MM2S(Y, Axis.Y), CNC.MM2S(Z, Axis.Z), 0)
            End Get
            Set(ByVal Value As Point4D)
                X = CNC.MM2S(Value.X, Axis.X)
                Y = CNC.MM2S(Value.Y, Axis.Y)
                Z = CNC.MM2S(Value.Z, Axis.Z)
            End Set
        End Property

#End Region

    End Structure


#Region "Equality"

    Public Function SetIfDifferent(ByRef P As Point4D, ByVal Q As Point4D) As Boolean
        ' Returns True when P already equals Q and nothing is written; False means P was just
        ' overwritten.
        If P = Q Then
            Return True
        Else
            P = Q
            Return False
        End If
    End Function

    Public Function XY_Gleich(ByVal P As Point4D, ByVal Q As Point4D, Optional ByVal T As Double = 0) As Boolean
        ' The tolerance T is applied per axis through Gleich, so the points are compared on a box
        ' rather than a circle.
        Return P.X.Gleich(Q.X, T) AndAlso P.Y.Gleich(Q.Y, T)
    End Function
    Public Function XYZ_Gleich(ByVal P As Point4D, ByVal Q As Point4D, Optional ByVal T As Double = 0) As Boolean
        Return P.X.Gleich(Q.X, T) AndAlso P.Y.Gleich(Q.Y, T) AndAlso P.Z.Gleich(Q.Z, T)
    End Function

#End Region

#Region "Operations"

    Public Sub Scale_Mirror_Me(ByRef P As Point4D, ByVal DX As Double, ByVal DY As Double, ByVal C As Point4D)
        ' Scales about centre C, so a negative factor mirrors; e.g. P.X = 5, C.X = 2, DX = -1
        ' gives -1. Z and Radius are left untouched.
        P.X = (P.X - C.X) * DX + C.X
        P.Y = (P.Y - C.Y) * DY + C.Y
    End Sub
    Public Function Scale_Mirror(ByVal P As Point4D, ByVal DX As Double, ByVal DY As Double, ByVal C As Point4D) As Point4D
        ' Unlike Scale_Mirror_Me, this returns a new point whose Z and Radius are 0.
        Return New Point4D((P.X - C.X) * DX + C.X, (P.Y - C.Y) * DY + C.Y)
    End Function
    Public Function Mirror(ByVal P As Point4D, ByVal Q As Point4D) As Point4D
        ' Reflects Q through P: P = (1,1), Q = (3,2) gives (-1,0). Z is dropped.
        Return New Point4D(P.X - (Q.X - P.X), P.Y - (Q.Y - P.Y))
    End Function


    Public Function To_Str(ByVal P As Point4D, Optional ByVal Format As String = "") As String
        ' Unknown or empty formats fall through to the XYZ form; only XY_CSV leaves out the labels
        ' and separates the values with ";".
        Select Case Format
            Case "XY_NDEF"
                Return "X=" & FormatValue(P.X, Unit2.Length, "-", False, -1, False, False, "") & " Y=" & FormatValue(P.Y, Unit2.Length, "-", False, -1, False, False, "")
            Case "XYZ_NDEF"
                Return "X=" & FormatValue(P.X, Unit2.Length, "-", False, -1, False, False, "") & " Y=" & FormatValue(P.Y, Unit2.Length, "-", False, -1, False, False, "") & " Z=" & FormatValue(P.Z, Unit2.Length, "-", False, -1, False, False, "")
            Case "XY_CSV"
                Return FormatValue(P.X, Unit2.Length, "", False, -1, False, False, "") & ";" & FormatValue(P.Y, Unit2.Length, "", False, -1, False, False, "")
            Case Else
                Return "X=" & FormatValue(P.X, Unit2.Length, "-", False, -1, False, False, "") & " Y=" & FormatValue(P.Y, Unit2.Length, "-", False, -1, False, False, "") & " Z=" & FormatValue(P.Z, Unit2.Length, "-", False, -1, False, False, "")
        End Select
    End Function

    Public Function VEC_L(ByVal P As Point4D) As Double
        Return Math.Sqrt(P.X * P.X + P.Y * P.Y + P.Z * P.Z)
    End Function
    Public Function VEC_LXY(ByVal P As Point4D) As Double
        Return Math.Sqrt(P.X * P.X + P.Y * P.Y)
    End Function
    Public Function VEC_L(ByVal X As Double, ByVal Y As Double, Optional ByVal Z As Double = 0) As Double
        Return Math.Sqrt(X * X + Y * Y + Z * Z)
    End Function
    Public Function E_Vec(ByVal P As Point4D) As Point4D
        Dim VL As Double = VEC_L(P)
        ' A zero vector has no direction, so the result is the all-zero point rather than a
        ' division by zero.
        If VL = 0 Then Return Nothing
        Return P / VL
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Winkel_Abstand(ByVal P As Point4D, ByVal A As Double, ByVal D As Double) As Point4D
        ' Moves P by D in XY along angle A, using Cos and Sin of A; Z is kept and Radius becomes
        ' 0.
        Return New Point4D(P.X + D * Cos(A), P.Y + D * Sin(A), P.Z)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Distance2D(ByVal P As Point4D, ByVal Q As Point4D) As Double
        Return Math.Sqrt((P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y))
    End Function
    <Runtime.CompilerServices.Extension()>
    Public Function Distance3D(ByVal P As Point4D, ByVal Q As Point4D) As Double
        Return Math.Sqrt((P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y) + (P.Z - Q.Z) * (P.Z - Q.Z))
    End Function
    Public Function Distance4D(ByVal P As Point4D, ByVal Q As Point4D) As Double
        Return Math.Sqrt((P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y) + (P.Z - Q.Z) * (P.Z - Q.Z) + (P.Radius - Q.Radius) * (P.Radius - Q.Radius))
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function SquaredDistance2D(ByVal P As Point4D, ByVal Q As Point4D) As Double
        Return (P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y)
    End Function
    Public Function SA_XPref(ByVal P As Point4D, ByVal Q As Point4D) As Double
        ' Only the Y product is doubled, so Y offsets weigh twice as much; dx = 1 and dy = 1 give
        ' 3.
        Return (P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y) * 2
    End Function

    Public Function SquaredDistance3D(ByVal P As Point4D, ByVal Q As Point4D) As Double
        Return (P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y) + (P.Z - Q.Z) * (P.Z - Q.Z)
    End Function

    Public Function Kreismitte(ByVal P As Point4D, ByVal Q As Point4D, ByVal R As Point4D) As Point4D
        Dim M12 As Point4D = Center(P, Q)
        Dim M23 As Point4D = Center(Q, R)
        ' Each midpoint plus the perpendicular unit vector gives a second point on a perpendicular
        ' bisector; the two bisectors meet at the circle centre.
        Dim G12 As Point4D = NVEC(P, Q) + M12
        Dim G23 As Point4D = NVEC(Q, R) + M23
        Dim S As Point4D = _Linie.Geradenschnitt(New _Linie.Segment2(M12, G12), New _Linie.Segment2(M23, G23))
        ' Collinear or coincident points leave no usable intersection, so an undefined result
        ' becomes the all-zero point.
        If NDEF(S) Then Return Nothing
        ' The centre is equidistant from P, Q and R, so the distance to P is the radius.
        S.Radius = Distance2D(S, P)
        Return S
    End Function

    Public Function Winkelhalbierende(ByVal P As Point4D, ByVal Q As Point4D, ByVal R As Point4D) As Double
        ' Halves the signed turn angle at Q and offsets it from the direction that Winkel reports
        ' for Q to R.
        Return Winkel(Q, R) + P_Linienwinkel(P, Q, R) / 2 - 90
    End Function


    Public Function CrossProduct(ByVal P As Point4D, ByVal Q As Point4D) As Point4D
        ' Standard 3D cross product; Radius is 0.
        Return New Point4D(P.Y * Q.Z - P.Z * Q.Y, P.Z * Q.X - P.X * Q.Z, P.X * Q.Y - P.Y * Q.X)
    End Function
#End Region

#Region "Properties_"

    Public Function Null(ByVal P As Point4D) As Boolean
        ' Radius is not checked.
        Return P.X = 0 AndAlso P.Y = 0 AndAlso P.Z = 0
    End Function
    <Runtime.CompilerServices.Extension()>
    Public Function Valid(ByVal P As Point4D) As Boolean
        Return P.X.Valid AndAlso P.Y.Valid AndAlso P.Z.Valid AndAlso P.Radius.Valid
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function IsDefined(ByVal P As Point4D) As Boolean
        ' Radius is not checked; NDEF below is the exact negation.
        Return P.X <> Double.MinValue AndAlso P.Y <> Double.MinValue AndAlso P.Z <> Double.MinValue
    End Function
    Public Function NDEF(ByVal P As Point4D) As Boolean
        Return P.X = Double.MinValue OrElse P.Y = Double.MinValue OrElse P.Z = Double.MinValue
    End Function

#End Region

#Region "Functions"

    'Pick in Precedence-Format
    Public Function FirstDefined(ByVal P As Point4D, ByVal Q As Point4D) As Point4D
        ' P wins only if none of X, Y or Z holds Double.MinValue.
        If IsDefined(P) Then Return P
        Return Q
    End Function

    'Set if Condition
    Public Function UpdateNearest(ByRef P As Point4D, ByVal Q As Point4D, ByVal R As Point4D, ByRef M As Double) As Boolean
        ' M is the running minimum squared distance from Q, so start it at Double.MaxValue. The
        ' strict < keeps the first of equal candidates. Returns whether P was replaced.
        If SquaredDistance2D(Q, R) < M Then
            M = SquaredDistance2D(Q, R)
            P = R
            Return True
        End If
        Return False
    End Function
    Public Sub SITC(ByRef P As Point4D, ByVal B As Boolean, ByVal Q As Point4D, ByVal R As Point4D, ByRef M As Double)
        ' Same nearest-candidate update as UpdateNearest, but only when B is true, and without
        ' reporting whether P changed.
        If B AndAlso SquaredDistance2D(Q, R) < M Then
            M = SquaredDistance2D(Q, R)
            P = R
        End If
    End Sub

#End Region

    <Runtime.CompilerServices.Extension()>
    Public Function Interp_Pos(ByVal P As Point4D, ByVal Q As Point4D, ByVal Pos As Double) As Point4D
        ' Builds the segment from P to Q and leaves the meaning of Pos to _Linie.Interp_P3D.
        Return _Linie.Interp_P3D(New _Linie.Segment2(P, Q), Pos)
    End Function


    Public Sub Write_to_UDs(ByVal P As Point4D, ByVal U1 As NumericUpDownControl, ByVal U2 As NumericUpDownControl, Optional ByVal U3 As NumericUpDownControl = Nothing)
        U1.Value = P.X
        U2.Value = P.Y
        ' Z is written only when a third control is given.
        If U3 IsNot Nothing Then U3.Value = P.Z
    End Sub

    Public Function P_Linienwinkel(ByVal P As Point4D, ByVal Q As Point4D, ByVal R As Point4D) As Double
        ' Law of cosines at Q: la = |QR|, lc = |PQ|, lb = |PR|, so arg is the cosine of the angle
        ' at Q. Any pair of coinciding points returns 0.
        Dim la As Double = _Punkt.Distance2D(Q, R)
        If la = 0 Then Return 0    'Fehler
        Dim lb As Double = _Punkt.Distance2D(P, R)
        If lb = 0 Then Return 0
        Dim lc As Double = _Punkt.Distance2D(P, Q)
        If lc = 0 Then Return 0
        Dim arg As Double = (la * la + lc * lc - lb * lb) / (2 * la * lc)
        ' Clamping keeps Acos away from values that rounding could push past ±1. An angle at Q
        ' near zero, where the path doubles back, gives 180, and a straight continuation gives 0.
        If arg > 0.99999999 Then
            Return 180
        ElseIf arg < -0.99999999 Then
            Return 0
        ElseIf (P.X - Q.X) * (Q.Y - R.Y) - (P.Y - Q.Y) * (Q.X - R.X) > 0 Then
            Return -(180 - Acos(arg))
        Else
            Return 180 - Acos(arg)
        End If
    End Function

    ''' <summary>
    ''' Berechnet einen 2D-Einheitsvektor
    ''' </summary>
    Public Function NVEC(ByVal P As Point4D, ByVal Q As Point4D) As Point4D
        Dim L As Double = Distance2D(P, Q)
        If L = 0 Then Return Nothing
        ' The direction P→Q is turned to (dy, −dx)/L; P = (0,0), Q = (2,0) gives (0,−1).
        ' Coinciding points give the all-zero point.
        Return New Point4D((Q.Y - P.Y) / L, -(Q.X - P.X) / L, 0)
    End Function

    ''' <summary>
    ''' Gibt den Mittelpunkt zwischen zwei Punkten zurück
    ''' </summary>
    Public Function Center(ByVal P As Point4D, ByVal Q As Point4D) As Point4D
        ' Averages all four components, Radius included.
        Return New Point4D((P.X + Q.X) / 2, (P.Y + Q.Y) / 2, (P.Z + Q.Z) / 2, (P.Radius + Q.Radius) / 2)
    End Function

    Public Function Abs(ByVal P As Point4D) As Point4D
        Return New Point4D(Math.Abs(P.X), Math.Abs(P.Y), Math.Abs(P.Z), Math.Abs(P.Radius))
    End Function
    ''' <summary>
    ''' Gibt die "größte" Achse eines Einheitsvektors zurück
    ''' </summary>
    Public Function Main_Axis(ByVal P As Point4D, Optional ByVal DEF As Axis = Axis.N) As Axis
        Dim A As Point4D = Abs(P)
        ' A zero vector has no main axis, so the caller's default is returned. Radius plays no
        ' part.
        If A.X = 0 AndAlso A.Y = 0 AndAlso A.Z = 0 Then Return DEF
        ' Ties go to X before Y before Z; (1,−1,0) gives X.
        If A.X >= A.Y AndAlso A.X >= A.Z Then Return Axis.X
        If A.Y >= A.X AndAlso A.Y >= A.Z Then Return Axis.Y
        Return Axis.Z
    End Function
    Public Function Single_Axis(ByVal P As Point4D) As Point4D
        Dim A As Axis = Main_Axis(P, Axis.N)
        ' For a zero vector Main_Axis yields Axis.N, the indexer reads Z = 0 and the constructor
        ' sets nothing, so the result is all zero.
        Return New Point4D(A, P(A))
    End Function
    Public Function Sign(ByVal P As Point4D) As Point4D
        Return New Point4D(Math.Sign(P.X), Math.Sign(P.Y), Math.Sign(P.Z), Math.Sign(P.Radius))
    End Function
    Public Function Quadrant(ByVal P As Point4D, ByVal Q As Point4D) As Integer
        ' Bit 1 is set when Q lies right of P and bit 2 when Q lies below it in Y; P = (0,0), Q =
        ' (1,−1) gives 3. Equal coordinates count as not right and not below.
        Quadrant = 0
        If Q.X - P.X > 0 Then Quadrant = 1
        If Q.Y - P.Y < 0 Then Quadrant += 2
    End Function

    'ProjectXY() wird in M_Punkt NICHT gebraucht, ist bloß wegen Inter-Modul-Nutzung
    Public Function ProjectXY(ByVal P As Point4D) As Point4D
        ' Drops both Z and Radius.
        Return New Point4D(P.X, P.Y, 0)
    End Function


End Module
End Namespace
