' Buckets integer points in a square grid and answers nearest-point queries; each query point is
' then stored for later queries, so results depend on call order.
Namespace Calleza
Public Class c_Intpuma
  Public Size As Integer = 0
  Public Matrix(Size, Size) As List(Of PointLineHelpers.IntPoint)
  Public Delta As Integer
  Public Sub New(LX As Integer, LY As Integer)
    Delta = Max(LX, LY)
    ' Delta 1000 gives Size 500, and X 737 falls in cell Floor(737 / 1000 * 500) = 368.
    Size = Clamp(Delta, 0, 500)
    ReDim Matrix(Size - 1, Size - 1)
    For X = 0 To Size - 1
      For Y As Integer = 0 To Size - 1
        Matrix(X, Y) = New List(Of PointLineHelpers.IntPoint)
      Next
    Next
  End Sub
  Public Sub Add(P As PointLineHelpers.IntPoint)
    Matrix(Segment(P.X), Segment(P.Y)).Add(P)
  End Sub
  Public Function Segment(XY As Double) As Integer
    Return Clamp(CInt(Math.Floor(XY / Delta * Size)), 0, Size - 1)
  End Function
  Public Function Closest(P As PointLineHelpers.IntPoint) As PointLineHelpers.IntPoint
    Dim T As PointLineHelpers.IntPoint
    Dim Dist As Integer = Integer.MaxValue
    Dim SX As Integer = Segment(P.X)
    Dim SY As Integer = Segment(P.Y)
    ' Only the 3x3 block of cells around P is searched; if it holds no point, T keeps its default
    ' value.
    For X As Integer = Clamp(SX - 1, 0, Size - 1) To Clamp(SX + 1, 0, Size - 1)
      For Y As Integer = Clamp(SY - 1, 0, Size - 1) To Clamp(SY + 1, 0, Size - 1)
        For Each P2 As PointLineHelpers.IntPoint In Matrix(X, Y)
          If PointLineHelpers.SquaredDistance(P2, P) < Dist Then
            Dist = PointLineHelpers.SquaredDistance(P2, P)
            T = P2
          End If
        Next
      Next
    Next
    Add(P)
    Return T
  End Function
End Class
End Namespace
