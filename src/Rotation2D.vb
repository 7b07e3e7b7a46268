Namespace Calleza
''' <summary>
''' Drehung in der XY-Ebene um Center, Angle in Grad gegen den Uhrzeigersinn. Z und Radius der
''' Punkte bleiben erhalten. Rotation2D(-Winkel(L), L.StartPoint) legt L auf die +X-Achse.
''' </summary>
Public Class Rotation2D
    Private _Angle As Double
    Private Center As _Punkt.Point4D
    Private CosA As Double
    Private SinA As Double

    ''' <summary>
    ''' Drehung um den Ursprung.
    ''' </summary>
    Public Sub New(Angle As Double)
        Me.New(Angle, New _Punkt.Point4D(0, 0, 0, 0))
    End Sub
    Public Sub New(Angle As Double, Center As _Punkt.Point4D)
        _Angle = Angle
        Me.Center = Center
        CosA = Math.Cos(DegreesToRadians(Angle))
        SinA = Math.Sin(DegreesToRadians(Angle))
    End Sub

    Public ReadOnly Property Angle As Double
        Get
            Return _Angle
        End Get
    End Property

    ''' <summary>
    ''' Dreht den Vektor V um den Winkel; S = 1 vorwärts, S = -1 zurück.
    ''' </summary>
    Private Function Turn(V As _Punkt.Point4D, S As Double) As _Punkt.Point4D
        Return New _Punkt.Point4D(V.X * CosA - S * V.Y * SinA, S * V.X * SinA + V.Y * CosA, V.Z, V.Radius)
    End Function

#Region "Punkt"
    ''' <summary>
    ''' World = True: Weltkoordinaten um Center gedreht, R·(P−C)+C. World = False: P ins lokale
    ''' System mit Center im Ursprung, R·(P−C).
    ''' </summary>
    Public Function Rotate(P As _Punkt.Point4D, World As Boolean) As _Punkt.Point4D
        P.X -= Center.X : P.Y -= Center.Y
        P = Turn(P, 1)
        If World Then P.X += Center.X : P.Y += Center.Y
        Return P
    End Function
    ''' <summary>
    ''' Umkehrung von Rotate. World = True: R⁻¹·(P−C)+C. World = False: P aus dem lokalen System
    ''' zurück in Weltkoordinaten, R⁻¹·P+C.
    ''' </summary>
    Public Function Unrotate(P As _Punkt.Point4D, World As Boolean) As _Punkt.Point4D
        If World Then P.X -= Center.X : P.Y -= Center.Y
        P = Turn(P, -1)
        P.X += Center.X : P.Y += Center.Y
        Return P
    End Function
    ''' <summary>
    ''' Dreht P um Center (Weltkoordinaten).
    ''' </summary>
    Public Sub RotateInPlace(ByRef P As _Punkt.Point4D)
        P = Rotate(P, True)
    End Sub
#End Region

#Region "Linie"
    Public Function Rotate(L As _Linie.Segment2, World As Boolean) As _Linie.Segment2
        L.StartPoint = Rotate(L.StartPoint, World)
        L.EndPoint = Rotate(L.EndPoint, World)
        Return L
    End Function
    Public Function Unrotate(L As _Linie.Segment2, World As Boolean) As _Linie.Segment2
        L.StartPoint = Unrotate(L.StartPoint, World)
        L.EndPoint = Unrotate(L.EndPoint, World)
        Return L
    End Function
#End Region

#Region "Konturen"
    ''' <summary>
    ''' Konturen werden immer in Weltkoordinaten um Center gedreht; Rotate und Unrotate liefern
    ''' Kopien.
    ''' </summary>
    Public Function Rotate(K As Contour) As Contour
        Dim ERG As Contour = K.Copy(False, False)
        ERG.T_Rotate(Me)
        Return ERG
    End Function
    Public Function Unrotate(K As Contour) As Contour
        Dim ERG As Contour = K.Copy(False, False)
        ERG.T_Rotate(New Rotation2D(-_Angle, Center))
        Return ERG
    End Function
    Public Function Rotate(KL As List(Of Contour)) As List(Of Contour)
        Dim ERG As New List(Of Contour)
        For Each K As Contour In KL : ERG.Add(Rotate(K)) : Next K
        Return ERG
    End Function
    Public Function Unrotate(KL As List(Of Contour)) As List(Of Contour)
        Dim ERG As New List(Of Contour)
        For Each K As Contour In KL : ERG.Add(Unrotate(K)) : Next K
        Return ERG
    End Function
    Public Sub RotateInPlace(KL As List(Of Contour))
        For Each K As Contour In KL : K.T_Rotate(Me) : Next K
    End Sub
#End Region

End Class
End Namespace
