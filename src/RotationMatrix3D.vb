' Rotates 3D points, segments and contours about a fixed centre point, leaving each point's Radius
' unchanged.
Namespace Calleza
Public Class RotationMatrix3D
	Dim AA As Double
	Dim AB As Double
	Dim AC As Double
	Dim BA As Double
	Dim BB As Double
	Dim BC As Double
	Dim CA As Double
	Dim CB As Double
	Dim CC As Double
	Public Offset As _Punkt.Point4D
	Public Sub New(A As _Punkt.Point4D, D As _Punkt.Point4D)
		Me.New(A.X, A.Y, A.Z, D)
	End Sub
	''' <summary>
	''' Angles are in radians. The nine fields form Rz·Ry·Rx, so X is applied first, then Y, then Z.
	''' Example: X=Y=0 and Z=π/2 give AA=0, AB=-1, BA=1, BB=0, which turns (1,0,0) into (0,1,0)
	''' relative to D.
	''' </summary>
	Public Sub New(X As Double, Y As Double, Z As Double, D As _Punkt.Point4D)
		Dim SX = Sin(X)
		Dim SY = Sin(Y)
		Dim SZ = Sin(Z)
		Dim CX = Cos(X)
		Dim CY = Cos(Y)
		Dim CZ = Cos(Z)
		AA = CZ * CY
		AB = CZ * SY * SX - SZ * CX
		AC = CZ * SY * CX + SZ * SX
		BA = SZ * CY
		BB = SZ * SY * SX + CZ * CX
		BC = SZ * SY * CX - CZ * SX
		CA = -SY
		CB = CY * SX
		CC = CY * CX
		Offset = D
	End Sub
	Public Function Transform(P As _Punkt.Point4D) As _Punkt.Point4D
		' Subtracting Offset before the rotation and adding it back after makes D the centre of
		' rotation.
		P -= Offset
		Dim A As New _Punkt.Point4D
		A.X = P.X * AA + P.Y * AB + P.Z * AC
		A.Y = P.X * BA + P.Y * BB + P.Z * BC
		A.Z = P.X * CA + P.Y * CB + P.Z * CC
		A.Radius = P.Radius
		A += Offset
		Return A
	End Function
	Public Function Transform(L As _Linie.Segment2) As _Linie.Segment2
		Return New _Linie.Segment2(Transform(L.StartPoint), Transform(L.EndPoint))
	End Function
	''' <summary>
	''' Builds a new contour, so K itself is left unchanged despite ByRef.
	''' </summary>
	Public Function Transform(ByRef K As Contour) As Contour
		Dim A As New Contour
		For P = 0 To K.Count - 1
			A.Add(Transform(K.Points(P)))
		Next
		Return A
	End Function
End Class
End Namespace
