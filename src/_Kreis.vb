' Holds a circle or arc given by center, radius and start and end angles, and keeps the derived
' paint values P_Sweep, Länge and Dont_Paint_Below in step with them. Both constructors and each
' shift, rotation, scale, mirror and binary read end with Paint_Precalc, so those values match the
' geometry after every change.
Imports Calleza


Namespace Calleza
Public Class _Kreis
    Public Point As _Punkt.Point4D
    Public StartAngle As Double
    Public EndAngle As Double

    Public Mitte As Boolean
    'Optional
    Public Layer As Integer
    Public Aktiv As Boolean
    Public Visible As Boolean
    Public Selected As Boolean

    Public Drehung As Double

    ''' <summary>
    ''' Lifts StartAngle by 360 when EndAngle is larger, and the field keeps that change; the sweep
    ''' is 360 minus the angle gap: SA 0, EA 90 becomes SA 360 with sweep 90, while SA 90, EA 0
    ''' gives sweep 270. Länge is the sweep in radians times the radius, so 90 at radius 10 gives
    ''' about 15.71; Dont_Paint_Below is 1/radius.
    ''' </summary>
    Private Sub Paint_Precalc()
        If EndAngle > StartAngle Then
            StartAngle += 360
        End If
        P_Sweep = 360 - Math.Abs(StartAngle - EndAngle)
        Länge = P_Sweep / 180 * Math.PI * Point.Radius
        Dont_Paint_Below = 1 / Point.Radius
    End Sub

    Public Function Copy(Altindex As Integer) As _Kreis
        Copy = DirectCast(Me.MemberwiseClone, _Kreis)
        Copy.Altindex = Altindex
    End Function

    Public Shared Operator <>(A As _Kreis, B As _Kreis) As Boolean
        Return Not (A = B)
    End Operator

    ''' <summary>
    ''' Compares center X and Y, radius, both angles and Drehung only; Z, Mitte, Layer and the paint
    ''' fields are ignored.
    ''' </summary>
    Public Shared Operator =(A As _Kreis, B As _Kreis) As Boolean
        If A.Point.X <> B.Point.X Then Return False
        If A.Point.Y <> B.Point.Y Then Return False
        If A.Point.Radius <> B.Point.Radius Then Return False
        If A.StartAngle <> B.StartAngle Then Return False
        If A.EndAngle <> B.EndAngle Then Return False
        If A.Drehung <> B.Drehung Then Return False
        Return True
    End Operator

    'Intern genutzt

    '3D
    Public Altindex As Integer = -1

    'Paint
    Public P_Sweep As Single = 0
    Public Länge As Double
    Public Dont_Paint_Below As Double = Double.MinValue

        Public Sub New(F As BinaryFile)
            ReadFromBinary(F)
        End Sub

    ''' <summary>
    ''' D is a diameter and is halved into Point.Radius.
    ''' </summary>
    Sub New(P As _Punkt.Point4D, D As Double, SA As Double, EA As Double, Mitte As Boolean, Layer As Integer, Drehung As Double)
        Me.Point = P
        Me.Point.Radius = D / 2
        Me.StartAngle = SA
        Me.EndAngle = EA
        Me.Mitte = Mitte
        Me.Layer = Layer
        Me.Drehung = Drehung
        Paint_Precalc()
    End Sub

    'Files
    Public Sub ReadFromBinary(F As BinaryFile)
        ' The read order fixes the record layout: point, start angle, end angle, Mitte, Layer;
        ' Drehung is not read.
        F.IOPoint(Point)
        F.IODouble(StartAngle)
        F.IODouble(EndAngle)
        F.IOBool(Mitte)
        F.IOInt(Layer)
        Paint_Precalc()
    End Sub

    Public Sub Shift_Me_XY(Q As _Punkt.Point4D)
        With Point
            .X += Q.X
            .Y += Q.Y
        End With
        Paint_Precalc()
    End Sub

    'Dreht den Kreis
    Public Sub Rotate_Me(RM As Rotation2D)
        Point = RM.Rotate(Point, True)
        StartAngle += RM.Angle
        EndAngle += RM.Angle
        Paint_Precalc()
    End Sub

    Public Sub Scale_Me(FX As Double, FY As Double, C As _Punkt.Point4D)
        'XY Koordinaten
        _Punkt.Scale_Mirror_Me(Point, FX, FY, C)
        'Radien
        Point.Radius *= FX
        Paint_Precalc()
    End Sub

    Public Sub Mirror_Me(X As Double, Y As Double, Ref As _Punkt.Point4D)
        ' Each angle becomes a point on the circle, is mirrored about the center and becomes an
        ' angle again; the center itself is mirrored about Ref afterwards.
        StartAngle = Winkel(Point, _Punkt.Scale_Mirror(_Punkt.Winkel_Abstand(Point, StartAngle, Point.Radius), X, Y, Point))
        EndAngle = Winkel(Point, _Punkt.Scale_Mirror(_Punkt.Winkel_Abstand(Point, EndAngle, Point.Radius), X, Y, Point))
        Point.Radius *= Math.Abs(X) 'Radius anpassen
        Swap(StartAngle, EndAngle)
        '3D
        _Punkt.Scale_Mirror_Me(Point, X, Y, Ref)
        Paint_Precalc()
    End Sub

    'Debug
    Public Sub Print()
        DP_T_Start()
        DP_T_Add({"PX", "PY", "PZ", "PR", "SA", "EA", "Drehung"})
        DP_T_Add({CStr(Point.X), CStr(Point.Y), CStr(Point.Z), CStr(Point.Radius), CStr(StartAngle), CStr(EndAngle), CStr(Drehung)})
        DP_T_Print()
        DebugPrint("", "", "", "", "", "", "", "", "", "", "", "")
    End Sub

End Class
End Namespace
