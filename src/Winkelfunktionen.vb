' Wraps System.Math trigonometry so that it works in degrees, and adds direction angles for points
' and segments, sphere profile conversions and arc angle adjustment. Apart from DegreesToRadians
' and RadiansToDegrees, every angle taken or returned here is in degrees.
Namespace Calleza
Module Winkelfunktionen

#Region "Winkelfunktionen"

    Public Function DegreesToRadians(ByVal V As Double) As Double
        Return V / 180 * Math.PI
    End Function
    Public Function RadiansToDegrees(ByVal V As Double) As Double
        Return V / Math.PI * 180
    End Function
    Public Function Cos(ByVal V As Double) As Double
        Return Math.Cos(DegreesToRadians(V))
    End Function
    Public Function Sin(ByVal V As Double) As Double
        Return Math.Sin(DegreesToRadians(V))
    End Function
    Public Function Tan(ByVal V As Double) As Double
        Return Math.Tan(DegreesToRadians(V))
    End Function
    Public Function Atan(ByVal V As Double) As Double
        Return RadiansToDegrees(Math.Atan(V))
    End Function
    Public Function Atan2(ByVal DY As Double, ByVal DX As Double) As Double
        Return RadiansToDegrees(Math.Atan2(DY, DX))
    End Function
    Public Function Acos(ByVal V As Double) As Double
        Return RadiansToDegrees(Math.Acos(V))
    End Function
    Public Function Asin(ByVal V As Double) As Double
        Return RadiansToDegrees(Math.Asin(V))
    End Function

#End Region
#Region "Winkelaktionen"

    <Runtime.CompilerServices.Extension()>
    Public Function Winkel(ByVal P As Point4D, ByVal Q As Point4D) As Double
        ' Gives the direction from P to Q, between -180 and 180; for example, P (0,0) and Q (0,1)
        ' give 90.
        Return Atan2(Q.Y - P.Y, Q.X - P.X)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function Winkel(ByVal L As Segment2) As Double
        Return Winkel(L.StartPoint, L.EndPoint)
    End Function

#End Region
#Region "Kugelaktionen"

    Public Function Kugel_R2Z(ByVal Z As Double, ByVal R As Double) As Double
        ' Equals R - sqrt(R² - Z²), so R=10 and Z=6 give 10-8=2. Kugel_Z2R is the inverse, with Z
        ' clamped to 0..R, so Z=2 gives 6.
        Return R - Sin(Acos(Z / R)) * R
    End Function
    Public Function Kugel_Z2R(ByVal Z As Double, ByVal R As Double) As Double
        Return Sin(Acos(1 - Clamp(Z, 0, R) / R)) * R
    End Function

#End Region

    Public Sub Winkelkorrektur(ByRef A_ST As Double, ByRef A_ED As Double, ByVal CW As Boolean)

        ' In the CW case one 360 turn moves the end past the start, so start 350 and end 10 become
        ' end 370. Otherwise the start is raised, so start 10 and end 350 become start 370.
        If CW AndAlso A_ED < A_ST Then A_ED += 360
        If CW = False AndAlso A_ST < A_ED Then A_ST += 360

    End Sub

End Module
End Namespace
