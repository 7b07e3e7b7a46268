' Declares module-wide debug holders: two bit rasters, a _Lima, a counter, a flag, a string, and
' lists of contours, points, strings, line segments and arc contours, plus an animation contour
' with its position. Every list is created empty when the module loads, so code can add to it
' without a null check. The rasters, Debuglima and Animationskontur start as Nothing.
Imports Calleza

Namespace Calleza
Friend Module Modul_Paint_Debug

#Region "additional Paint commands"

    Public Debug_SBB1 As BitRaster           ' 1. Schnittbereichsberechnung für Animation
    Public Debug_SBB2 As BitRaster           ' 2. Schnittbereichsberechnung für Animation

    Public Debuglima As _Lima

    Public Debugcounter As Integer = 0
    Public Debugflag As Boolean = False
    Public Debugstr As String = ""
    Public Debugkonturen As New List(Of Contour)
    Public Debugkonturen2 As New List(Of Contour)
    Public Debugkonturen3 As New List(Of Contour)
    Public Debugkonturen_Maus As New List(Of Contour)
    Public Debugpunkte As New List(Of _Punkt.Point4D)
    Public Debugpunkte2 As New List(Of _Punkt.Point4D)
    Public Debugpunkte3 As New List(Of _Punkt.Point4D)
    Public Debugpunkte4 As New List(Of _Punkt.Point4D)
    Public Debugpunkte5 As New List(Of _Punkt.Point4D)
    Public Debugstrings As New List(Of String)
    Public Debug_P_F As New List(Of _Punkt.Point4D)
    Public Debuglines As New List(Of _Linie.Segment2)
    Public Debuglines2 As New List(Of _Linie.Segment2)
    Public Debuglines3 As New List(Of _Linie.Segment2)
    Public Debugbogenkonturen As New List(Of c_Bogenkontur)
    Public Animationskontur As Contour = Nothing                         ' Konturteil als moving cursor
    Public Animationspos As Double = 0

#End Region

End Module
End Namespace
