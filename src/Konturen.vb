' Models cut paths for carving and turns a bitmap into halftone carving paths. c_Bogen is a
' straight segment or circular arc that can be saved, measured, split, reversed, transformed and
' emitted as G-code. c_Halftoner keeps the loaded image and a copy resampled to one pixel per
' raster cell. Update reads the dialog, rebuilds either dot lists or line contours, and redraws;
' Prog later emits them, so Update must run after Scale or mode changes. CoordinateSystem builds
' an orthonormal frame from a normal vector and maps points between world and that frame.
Imports System.Drawing.Drawing2D

Namespace Calleza
Public Module Konturen



End Module

''' <summary>
''' Segment or arc running from LastPoint to Point; for arcs, the constructors keep StartAngle and
''' EndAngle ordered by direction so that Anglespan needs no wrap handling.
''' </summary>
Public Class c_Bogen
    Public Point, LastPoint, Center As _Punkt.Point4D
    Public IsArc As Boolean
    Public Clockwise As Boolean
    Public Radius, StartAngle, EndAngle As Double
    Sub New(P As _Punkt.Point4D, LP As _Punkt.Point4D)
        Point = P : LastPoint = LP : IsArc = False
    End Sub
    ''' <summary>
    ''' Angles are in degrees. Counter-clockwise keeps End above Start and clockwise keeps Start
    ''' above End; for example, CCW 350 to 10 becomes 350 to 370, a span of 20.
    ''' </summary>
    Sub New(P As _Punkt.Point4D, LP As _Punkt.Point4D, C As _Punkt.Point4D, CW As Boolean)
        Point = P : LastPoint = LP : Center = C : IsArc = True : Clockwise = CW
        Radius = _Punkt.Distance2D(P, C)
        StartAngle = Winkel(C, LP)
        EndAngle = Winkel(C, P)
        If Not CW AndAlso StartAngle > EndAngle Then EndAngle += 360.0
        If CW AndAlso EndAngle > StartAngle Then StartAngle += 360.0
    End Sub

    ''' <summary>
    ''' Sets only the circle and angles; Point and LastPoint keep their default values.
    ''' </summary>
    Sub New(C As _Punkt.Point4D, R As Double, A1 As Double, A2 As Double)
        Center = C : IsArc = True : Clockwise = True : Radius = R : StartAngle = A1 : EndAngle = A2
    End Sub
    Sub New(F As BinaryFile, Optional Small As Boolean = False)
        Serialize(F, Small)
    End Sub
    Function Copy() As c_Bogen
        Copy = Me.MemberwiseClone
    End Function
    ''' <summary>
    ''' Both reading and writing go through this one field order, so any change must keep both sides
    ''' in step. In the small form, IsArc comes first, so the arc test below uses the value just
    ''' read.
    ''' </summary>
    Sub Serialize(F As BinaryFile, Optional Small As Boolean = False)
        With F
            If Small Then
                .IOBool(IsArc)
                .I_P_Small(Point)
                .I_P_Small(LastPoint)
            End If
            If Small AndAlso IsArc Then
                .IOBool(Clockwise)
                .I_P_Small(Center)
                .I_Single(Radius)
                .I_Single(StartAngle)
                .I_Single(EndAngle)
            End If
            If Not Small Then
                .IOPoint(Point)
                .IOPoint(LastPoint)
                .IOPoint(Center)
                .IOBool(IsArc)
                .IOBool(Clockwise)
                .IODouble(Radius)
                .IODouble(StartAngle)
                .IODouble(EndAngle)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The arc length is Umfang(Radius) scaled by the swept share of 360 degrees; a segment uses
    ''' the chord length.
    ''' </summary>
    Function Länge() As Double
        If IsArc Then Länge = Umfang(Radius) / 360.0 * Anglespan() Else Länge = _Punkt.Distance2D(Point, LastPoint)
    End Function
    Function Anglespan() As Double
        Anglespan = Math.Abs(EndAngle - StartAngle)
    End Function
    ''' <summary>
    ''' Splits at distance Rest from LastPoint: EndArc is the first part, Nach the remainder and
    ''' Zurück the first part reversed. Rest is used as given, with no clamp to 0..Länge().
    ''' </summary>
    Function Teilen(Rest As Double) As s_Teilbogen
        Teilen.EndArc = Copy() : Teilen.Nach = Copy()
        If Not IsArc Then
            Teilen.EndArc.Point = _Punkt.Interp_Pos(LastPoint, Point, Rest)
        Else
            ' Distance is turned into an angle offset. With a span of 90 and Rest equal to half of
            ' Länge(), the cut lies 45 degrees from the start, backwards when clockwise.
            If Clockwise Then Teilen.EndArc.EndAngle = StartAngle - Rest / Länge() * Anglespan() Else Teilen.EndArc.EndAngle = StartAngle + Rest / Länge() * Anglespan()
            Teilen.Nach.StartAngle = Teilen.EndArc.EndAngle : Teilen.EndArc.Point = _Punkt.Winkel_Abstand(Center, Teilen.EndArc.EndAngle, Radius)
        End If
        Teilen.Nach.LastPoint = Teilen.EndArc.Point
        Teilen.Zurück = Teilen.EndArc.Umdrehen
    End Function
    ''' <summary>
    ''' Swapping both ends and both angles and flipping the direction keeps the ordering rule. A CCW
    ''' arc from 10 to 100 becomes a CW arc from 100 to 10.
    ''' </summary>
    Function Umdrehen() As c_Bogen
        Umdrehen = Copy() : Umdrehen.Point = LastPoint : Umdrehen.LastPoint = Point : Umdrehen.EndAngle = StartAngle : Umdrehen.StartAngle = EndAngle : Umdrehen.Clockwise = Not Clockwise
    End Function
    ''' <summary>
    ''' Only the end point is sent, so the tool must already be at LastPoint.
    ''' </summary>
    Sub Prog(Z As Double, Schnell As Boolean)
        If IsArc Then Gcode.G23(Me, Z, Schnell) Else Gcode.G01_XYZ(Point, Z, Schnell)
    End Sub
    ''' <summary>
    ''' The points are rotated in place, and the angles are shifted by the same RM.Angle so they
    ''' stay in step with Center.
    ''' </summary>
    Sub Rotate_ME(RM As Rotation2D)
        RM.RotateInPlace(Point)
        RM.RotateInPlace(LastPoint)
        RM.RotateInPlace(Center)
        StartAngle += RM.Angle
        EndAngle += RM.Angle
    End Sub
    ''' <summary>
    ''' The points are scaled about M and Radius by F, while the angles stay the same.
    ''' </summary>
    Sub Scale_ME(F As Double, M As _Punkt.Point4D)
        _Punkt.Scale_Mirror_Me(Point, F, F, M)
        _Punkt.Scale_Mirror_Me(LastPoint, F, F, M)
        _Punkt.Scale_Mirror_Me(Center, F, F, M)
        Radius *= F
    End Sub
    Sub Shift_ME(X As Double, Y As Double)
        Point += New _Punkt.Point4D(X, Y, 0, 0)
        LastPoint += New _Punkt.Point4D(X, Y, 0, 0)
        Center += New _Punkt.Point4D(X, Y, 0, 0)
    End Sub
    ''' <summary>
    ''' The mean angle is correct only because of the normalized ordering; for example, 350 to 370
    ''' gives 360, not 180.
    ''' </summary>
    Function Kreisbogenmitte() As _Punkt.Point4D
        Kreisbogenmitte = _Punkt.Winkel_Abstand(Center, (StartAngle + EndAngle) / 2.0, Radius)
    End Function
    Function Line() As _Linie.Segment2
        Line = New _Linie.Segment2(LastPoint, Point)
    End Function
End Class
''' <summary>
''' Halftoner whose dot radii and line widths come from the darkness of each pixel of Scaled, in the
''' units of Raster.
''' </summary>
Public Class c_Halftoner : Implements IDisposable
    Public Mode As HatchType = HatchType.Points
    Private Abbild As c_Byte_BMP
    Public Original As Bitmap
    Private Scaled As Bitmap
    Private Raster As Double
    Private Punkte As New List(Of _Punkt.Point4D)
    Private Konturen As New List(Of Contour)
    Private Max_R, Min_R, Jitter, Radiusjitter, Schritt As Double
    ''' <summary>
    ''' With 255 the value becomes |255 - pixel|, so black pixels give the largest radius and white
    ''' ones the smallest.
    ''' </summary>
    Private Invert As Integer = 255
    Private Frequenz, Amplitude, Winkel As Double
    Sub New(D As String)
        Original = BMP_Copy(BMP_Load_Flip(D), -1, -1, InterpolationMode.HighQualityBicubic, False)
        Scaled = BMP_Copy(Original, -1, -1, InterpolationMode.HighQualityBicubic, False)
        Abbild = New c_Byte_BMP(Scaled, 0)
    End Sub
    Sub Get_Params()
        With DLG_Halftoner
            ' Dialog diameters in percent become radii: at 100 percent with Raster 2, Max_R is 1.
            ' Jitter and Frequenz use /100, a full cell.
            Max_R = .HT_UD_D_Max.Value / 200 * Raster
            Min_R = .HT_UD_D_Min.Value / 200 * Raster
            Jitter = .HT_UD_P_Diffusion.Value / 100 * Raster
            Radiusjitter = .HT_UD_R_Diffusion.Value / 100 * Raster
            Schritt = .HT_UD_Skip.Value
            Frequenz = .HT_UD_Frequency.Value / 100 * Raster
            Amplitude = .HT_UD_Amplitude.Value / 200 * Raster
            Winkel = .HT_UD_Angle.Value
        End With
    End Sub
    Sub Scale(W As Double, L As Double, Raster As Double)
        If Scaled IsNot Nothing Then Scaled.Dispose()
        ' Each pixel of Scaled is one raster cell, so pixel X lies at X*Raster in work units.
        Me.Raster = Raster : Scaled = BMP_Copy(Original, W / Raster, L / Raster, InterpolationMode.Low, False) : Abbild = New c_Byte_BMP(Scaled, 0) : Update()
    End Sub
    Sub Berechne_Punkte()

        ' The Step here is the Skip field; the Schritt declared inside is a local ±1 direction
        ' that hides it.
        For Y As Integer = 0 To Scaled.Height - 1 Step Schritt
            Dim X_Min As Integer = 0, X_Max As Integer = Scaled.Width - 1, Versatz As Double = 0, Schritt As Integer = 1

            ' Rows with odd Y run right to left, so consecutive dots are neighbours, which
            ' Prog_Punkt relies on. Parity is that of Y, not of the count of rows visited.
            If Y Mod 2 = 1 Then
                ' Interlaced odd rows move half a cell and stop one pixel early, so X+1 stays in
                ' range. At X=3 the dot sits at 3.5*Raster and averages pixels 3 and 4.
                If Mode = HatchType.Interlaced Then X_Max -= 1
                If Mode = HatchType.Interlaced Then Versatz = 0.5
                Swap(X_Min, X_Max) : Schritt = -1
            End If

            For X = X_Min To X_Max Step Schritt

                Dim NX As Double = Rnd() * Jitter - Jitter / 2, NY As Double = Rnd() * Jitter - Jitter / 2, NR As Double = Rnd() * Radiusjitter - Radiusjitter / 2
                Dim Intensity As Double = Math.Abs(Invert - Abbild.Pixels(X)(Y))
                If Y Mod 2 = 1 AndAlso Mode = HatchType.Interlaced Then Intensity = (Intensity + Math.Abs(Invert - Abbild.Pixels(X + 1)(Y))) / 2
                Intensity = Min_R + Intensity / 255 * (Max_R - Min_R) + NR
                Dim Pp As New _Punkt.Point4D((X + Versatz) * Raster + NX, Y * Raster + NY, 0, Intensity)
                ' Min_R plus a negative radius jitter can give zero or less; such dots are
                ' dropped.
                If Pp.Radius > 0 Then Punkte.Add(Pp)
            Next X
        Next Y
    End Sub

    ''' <summary>
    ''' Samples points spaced Raster apart from P toward Q; each one goes through Add_If_Valid,
    ''' which may split Item.
    ''' </summary>
    Sub Iter_Line(ByRef Item As Contour, P As _Punkt.Point4D, Q As _Punkt.Point4D, RM As Rotation2D)
        For I = 0 To _Punkt.Distance2D(P, Q) / Raster
            Add_If_Valid(Item, _Punkt.Interp_Pos(P, Q, I * Raster), RM)
        Next I
    End Sub

    ''' <summary>
    ''' Lines are built horizontally around the image centre MP and rotated by Winkel in
    ''' Add_If_Valid. Lengths of ±DS (the diagonal) and ±Half_S rows make them cover the image at
    ''' any angle.
    ''' </summary>
    Sub Berechne_Linien()
        Dim MP As New _Punkt.Point4D(Scaled.Width / 2 * Raster, Scaled.Height / 2 * Raster, 0, 0)
        Dim DS As Double = Math.Sqrt((Scaled.Width * Raster) ^ 2 + (Scaled.Height * Raster) ^ 2)
        Dim RM As New Rotation2D(Winkel, MP)
        Dim Half_S As Integer = Math.Ceiling(DS / Raster / 2)

        For YO = -Half_S To Half_S Step Schritt
            Dim Start As New _Punkt.Point4D(MP.X, MP.Y + YO * Raster, 0, 0)

            Dim Item As New Contour
            If Mode = HatchType.Lines Then
                Iter_Line(Item, New _Punkt.Point4D(Start.X - DS, Start.Y, 0, 0), New _Punkt.Point4D(Start.X + DS, Start.Y, 0, 0), RM)
                If Item.Count > 1 Then Konturen.Add(Item)
            Else
                ' Counts whole periods of length Frequenz needed to span the diagonal on each
                ' side.
                Dim Half_S_Mini As Integer = Math.Ceiling(DS / Frequenz / 2)
                For X As Double = -Half_S_Mini To Half_S_Mini
                    Select Case Mode
                        Case HatchType.Zigzag
                            ' Each period adds a rising and a falling leg, from +Amplitude at X
                            ' down at X+0.5 and back up at X+1.
                            Dim A As New _Punkt.Point4D(Start.X + X * Frequenz, Start.Y + Amplitude, 0, 0)
                            Dim B As New _Punkt.Point4D(Start.X + (X + 0.5) * Frequenz, Start.Y - Amplitude, 0, 0)
                            Dim C As New _Punkt.Point4D(Start.X + (X + 1) * Frequenz, Start.Y + Amplitude, 0, 0)
                            Iter_Line(Item, A, B, RM)
                            Iter_Line(Item, B, C, RM)
                        Case HatchType.Wave
                            Dim I As Double = 0
                            Do
                                Add_If_Valid(Item, New _Punkt.Point4D(Start.X + (X - 1 + I) * Frequenz, Start.Y + Sin(I * 360) * Amplitude, 0, 0), RM)
                                I += 0.02
                            Loop While I <= 0.99

                    End Select
                Next
                If Item.Count > 0 Then Konturen.Add(Item)
            End If
        Next YO
    End Sub

    ''' <summary>
    ''' K is ByRef, so a point that is outside the image or has a radius of zero or less closes the
    ''' current contour and starts a new one. Closed contours with fewer than two points are
    ''' discarded.
    ''' </summary>
    Sub Add_If_Valid(ByRef K As Contour, P As _Punkt.Point4D, RM As Rotation2D)
        P = RM.Rotate(P, True)
        ' The bounds keep the pixel index below Width-1 and Height-1 after dividing by Raster.
        If P.X > 0 AndAlso P.X / Raster < Scaled.Width - 1 AndAlso P.Y > 0 AndAlso P.Y / Raster < Scaled.Height - 1 Then
            Dim Intensity As Double = Math.Abs(Invert - Abbild.Pixels(P.X / Raster)(P.Y / Raster))
            Intensity = Min_R + Intensity / 255 * (Max_R - Min_R)
            If Intensity > 0 Then
                P.Radius = Intensity : K.Add(P)
            Else
                If K.Count > 1 Then Konturen.Add(K)
                K = New Contour
            End If
        Else
            If K.Count > 1 Then Konturen.Add(K)
            K = New Contour
        End If
    End Sub

    ''' <summary>
    ''' Clears both lists before rebuilding, so only the current mode's result is painted or
    ''' programmed.
    ''' </summary>
    Sub Update()
        Get_Params() : Konturen.Clear() : Punkte.Clear()
        If Mode = HatchType.Points OrElse Mode = HatchType.Interlaced Then Berechne_Punkte() Else Berechne_Linien()
        Neuzeichnen(PreviewOptimization.Normal, "")
    End Sub

    ''' <summary>
    ''' Painting can stop partway through if P_Timeout_F reports a timeout.
    ''' </summary>
    Sub Paint(G As Graphics)
        G.SmoothingMode = SmoothingMode.HighQuality
        For Each K In Punkte
            If P_Timeout_F() Then Exit Sub
            Fill_KZ(G, K, K.Radius, Brushes.Black, 0)
        Next K
        For Each J In Konturen
            If P_Timeout_F() Then Exit Sub
            J.Halftonerpaint(G)
        Next J
    End Sub
    Sub Prog()
        ' An unsuitable tool only brings up a message; the program is still generated.
        If Invalid_Carvetool(TLS.Tool) <> "" Then MessageDialog.MSG("MSG_Carve_Tool_Unsuitable", {TLS.Tool}, True)
        Gcode.Object_Start(TLS.Tool, False, False, Ü("OP_Halftone"), 2, "", False)
        If Mode = HatchType.Points OrElse Mode = HatchType.Interlaced Then Prog_Punkte() Else Prog_Linien()
    End Sub

    Sub Prog_Punkte()
        ' Without points nothing is cut. Each Prog_Punkt ends at Q, so the next call starts
        ' there.
        If Punkte.Count = 0 Then Exit Sub
        Gcode.Anfahren(Punkte(0), False, False)
        For P = 0 To Punkte.Count - 2
            Prog_Punkt(Punkte(P), Punkte(P + 1))
        Next P
        Gcode.G00_Sicher(False)
    End Sub
    Sub Prog_Linien()
        For Each P In Konturen
            ' With the dialog option set, the contour is replaced by P.Anfahrdrehung(current
            ' position) before the approach.
            If DLG_Halftoner.HT_CHK_HH.Checked Then P = P.Anfahrdrehung(Gcode.Pos_DEF())
            Gcode.Anfahren(P.First, False, False)
            For I = 0 To P.Count - 1
                ' Each point is cut at the depth T_R2Z gives for its radius.
                Gcode.G01_XYZ(P.Points(I), T_R2Z(TLS.Tool, P.Points(I).Radius, False, True, True), True)
            Next I
            Gcode.G00_Sicher(False)
        Next P
    End Sub
    ''' <summary>
    ''' Moves from dot P to dot Q. Gaps wider than 1.5 cells retract, rapid over and plunge at Q.
    ''' Closer dots are joined by a dip below both depths.
    ''' </summary>
    Sub Prog_Punkt(P As _Punkt.Point4D, Q As _Punkt.Point4D)
        P.Z = T_R2Z(TLS.Tool, P.Radius, False, True, True) : Q.Z = T_R2Z(TLS.Tool, Q.Radius, False, True, True)
        ' C.Z is the deeper of the two depths.
        Dim Lp As Double = _Punkt.Distance2D(P, Q), C As _Punkt.Point4D = _Punkt.Center(P, Q) : C.Z = Min(P.Z, Q.Z)
        If Lp > 1.5 * Raster Then
            Gcode.G00_Sicher(False) : Gcode.G00_XY(Q)
        Else
            Gcode.G01_XYZ(P, True)
            ' Makes the lowest point at least -0.5 deep. With C.Z=-0.3 and Lp=0.2 the bottom would
            ' be -0.4, so ZK=-0.1 lowers it to -0.5.
            Dim ZK As Double = 0 : If C.Z - Lp / 2 > -0.5 Then ZK = -0.5 - (C.Z - Lp / 2)
            ' W runs from 0 to 180 degrees. Sin(W-90)/2+0.5 eases XY from P to Q while Z dips by
            ' up to Lp/2 at the middle.
            For W As Double = 0 To 180 Step 10
                Gcode.G01_XYZ(_Linie.Interp_3D(New _Linie.Segment2(P, Q), Sin(W - 90) / 2 + 0.5), C.Z - Lp / 2 * Sin(W) + ZK, True)
            Next W
        End If
        Gcode.G01_XYZ(Q, True)
    End Sub
    ''' <summary>
    ''' Only the two bitmaps are released, and only on an explicit Dispose.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Original IsNot Nothing Then Original.Dispose()
            If Scaled IsNot Nothing Then Scaled.Dispose()
        End If
    End Sub
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True) : GC.SuppressFinalize(Me)
    End Sub
End Class
Public Class CoordinateSystem
    Dim AX, AY, AZ As _Punkt.Point4D
    Sub New(EX As Double, EY As Double, EZ As Double)
        AZ = _Punkt.E_Vec(New _Punkt.Point4D(EX, EY, EZ, 0))
        ' Arbitrary-axis rule: when the normal's X and Y are both under 1/64, world Y is crossed
        ' with it, otherwise world Z; AY then completes a right-handed frame.
        If Math.Abs(AZ.X) < 0.015625 AndAlso Math.Abs(AZ.Y) < 0.015625 Then
            AX = _Punkt.E_Vec(_Punkt.CrossProduct(New _Punkt.Point4D(0, 1, 0, 0), AZ))
        Else
            AX = _Punkt.E_Vec(_Punkt.CrossProduct(New _Punkt.Point4D(0, 0, 1, 0), AZ))
        End If
        AY = _Punkt.E_Vec(_Punkt.CrossProduct(AZ, AX))
    End Sub
    ''' <summary>
    ''' Projects P onto the three axes, so the axes form the rows of the matrix; W is left at its
    ''' default.
    ''' </summary>
    Function WcsToOcs(P As _Punkt.Point4D) As _Punkt.Point4D
        WcsToOcs.X = P.X * AX.X + P.Y * AX.Y + P.Z * AX.Z
        WcsToOcs.Y = P.X * AY.X + P.Y * AY.Y + P.Z * AY.Z
        WcsToOcs.Z = P.X * AZ.X + P.Y * AZ.Y + P.Z * AZ.Z
    End Function
    ''' <summary>
    ''' Mapping the unit vectors gives the columns, so this applies the transpose. That is the
    ''' inverse because the axes are orthonormal. The local AX, AY and AZ hide the fields.
    ''' </summary>
    Function OcsToWcs(P As _Punkt.Point4D) As _Punkt.Point4D
        Dim AX As _Punkt.Point4D = WcsToOcs(New _Punkt.Point4D(1, 0, 0, 0))
        Dim AY As _Punkt.Point4D = WcsToOcs(New _Punkt.Point4D(0, 1, 0, 0))
        Dim AZ As _Punkt.Point4D = WcsToOcs(New _Punkt.Point4D(0, 0, 1, 0))
        OcsToWcs.X = P.X * AX.X + P.Y * AX.Y + P.Z * AX.Z
        OcsToWcs.Y = P.X * AY.X + P.Y * AY.Y + P.Z * AY.Z
        OcsToWcs.Z = P.X * AZ.X + P.Y * AZ.Y + P.Z * AZ.Z
    End Function
    ''' <summary>
    ''' The comparison with -1 is exact, so only a normal that normalizes to exactly -1 in Z, with
    ''' tiny X and Y, returns True; all others return False.
    ''' </summary>
    Function Y_Mirror() As Boolean
        If AZ.Z = -1 AndAlso Math.Abs(AZ.X) < 0.0001 AndAlso Math.Abs(AZ.Y) < 0.0001 Then Y_Mirror = True
    End Function
End Class
End Namespace
