' Derives machining values for a tool named by a string. Most functions read one ToolProperty
' through TLS.GetValue, and the rest combine those reads into widths, infeeds, stepovers as
' lengths, type checks and conversions between cutter radius and cutting depth. T_R2Z and T_Z2R
' mirror each other per tool type and share T_R2Z_Faktor and Kegel_Übergangspunkt. T_Used and
' T_Replace also work on the shared OBJ and STL objects, not only on tool data.
Namespace Calleza
Module Tool_Wrapper

    '                           _     
    '          ---------------- | | --
    '                 _____     | |   
    '        _____  |_____|     \_/   
    '        |   |          =====      
    '        |   |  |-----|            
    '        |   |=============       
    '                                 

    Public Function T_No_Klammer_Name(ByVal T As String) As String
        Return Remove_Zwischen(T, "("c, ")"c).Trim
    End Function

    Public Function T_Nr(ByVal T As String) As Integer
        Return TLS.GetValue(ToolProperty.Number, T)
    End Function

    Public Function T_D(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Diameter, T)
    End Function

    Public Function T_R(ByVal T As String) As Double
        Return T_D(T) / 2
    End Function

    Public Function T_Wirbelzusatzbreite(ByVal T As String) As Double       'T in %, Alle weiteren Parameter unabhängig von T_Stepover
        ' The extra width is a percentage of the diameter and only counts while whirling is on
        ' (T_Stepover property above 0); e.g. diameter 6 and T_Width 50 give 3, otherwise the
        ' result is 0.
        If T_Wirbeln(T) Then Return T_D(T) * TLS.GetValue(ToolProperty.T_Width, T) / 100 Else Return 0
    End Function

    Public Function T_D_Final(ByVal T As String) As Double        'Zusatz, also Gesamtbreite inkl. T_Stepover
        ' Diameter plus whirl extra width; with the numbers above 6 + 3 = 9, so T_R_Final gives
        ' 4.5.
        Return T_D(T) + T_Wirbelzusatzbreite(T)
    End Function

    Public Function T_R_Final(ByVal T As String) As Double        'Zusatz, also Gesamtbreite inkl. T_Stepover
        Return T_D_Final(T) / 2
    End Function

    Public Function T_Wirbeln(ByVal T As String) As Boolean
        Return TLS.GetValue(ToolProperty.T_Stepover, T) > 0
    End Function

    Public Function T_DPP(ByVal T As String, Optional ByVal F As Boolean = False, Optional ByVal D As Boolean = False) As Double
        ' D is tested before F, so passing both returns the D variant; T_F, T_FZ and T_RPM use the
        ' same order.
        If D Then Return TLS.GetValue(ToolProperty.Dpp_D, T)
        If F Then Return TLS.GetValue(ToolProperty.Dpp_F, T)
        Return TLS.GetValue(ToolProperty.Dpp, T)
    End Function

    Public Function T_Räumzustellung(ByVal T As String, Optional ByVal Max_StepOver As Double = 100) As Double 'Alle weiteren Parameter in % in Bezug auf Fräserradius
        ' Stepover length (capped at Max_StepOver percent) plus half the whirl extra width, never
        ' below Min_Zustellung; e.g. diameter 6, stepover 40 and no whirling give 2.4.
        Return Max(T_Stepover(T, Max_StepOver) + T_Wirbelzusatzbreite(T) / 2, Min_Zustellung(T))
    End Function

    Public Function T_Räumzustellung_ohne_Wirbeln(ByVal T As String) As Double
        ' Same as T_Räumzustellung with the default cap, but without the whirl share.
        Return Max(T_Stepover(T, 100), Min_Zustellung(T))
    End Function

    Private Function Min_Zustellung(ByVal T As String) As Double
        ' Floor for the infeed, chosen between 0.02 and 0.05 by whether the diameter is below 1.
        Return (T_D(T) < 1).PickDouble(0.02, 0.05)
    End Function

    Public Function T_Stepover_Raw(ByVal T As String) As Double        'Alle weiteren Parameter in % in Bezug auf Fräserradius
        ' The stored percentage as is, without the clamp and floor of T_Stepover.
        Return TLS.GetValue(ToolProperty.Stepover, T)
    End Function

    Public Function T_Stepover(ByVal T As String, Optional ByVal Max As Double = 100, Optional ByVal Min As Double = 1) As Double        'Alle weiteren Parameter in % in Bezug auf Fräserradius
        ' Clamps the stepover percentage to Min..Max, turns it into a length as a share of the
        ' diameter and never returns less than 0.05; e.g. 40 of diameter 6 gives 2.4, while 0.5 of
        ' diameter 3 is raised to Min 1, giving 0.03, and then to 0.05.
        Return mathematik.Max(Clamp(TLS.GetValue(ToolProperty.Stepover, T), Min, Max) / 100 * T_D(T), 0.05)
    End Function

    Public Function T_Wirbel_Stepover(ByVal T As String) As Double
        ' Whirl stepover as a length: the T_Stepover percentage times the diameter, with no clamp
        ' or floor.
        Return TLS.GetValue(ToolProperty.T_Stepover, T) / 100 * T_D(T)
    End Function

    Public Function T_Step_Height(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Step_Height, T)
    End Function

    Public Function T_Angle(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Angle, T)
    End Function

    Public Function T_Flutes(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Flutes, T)
    End Function

    Public Function T_Eintauchstrecke(ByVal T As String, ByVal Z As Double) As Double
        ' Horizontal ramp distance for plunging to depth Z; a plunge angle of 90 makes the
        ' argument 0, so a vertical plunge needs no distance, and the absolute value keeps
        ' negative Z positive.
        Return Math.Abs(Tan(90 - T_Plunge_Angle(T)) * Z)
    End Function

    Public Function T_Used(ByVal T As String, Optional ByVal Selectedonly As Boolean = False) As Boolean
        ' Without OBJ or either STL operation the answer is False, even if an item uses the tool.
        If OBJ Is Nothing OrElse STL Is Nothing OrElse STL.Schlichten Is Nothing OrElse STL.Schruppen Is Nothing Then Return False
        ' With Selectedonly only selected items count; the two STL tools below are checked
        ' regardless of selection.
        If OBJ.Items.Any(Function(X) (X.Selected OrElse Not Selectedonly) AndAlso X.Tool_Used(T)) Then Return True
        Return (STL.Schlichten.Tool = T OrElse STL.Schruppen.Tool = T)
    End Function

    Public Sub T_Replace(ByVal A As String, ByVal N As String)
        ' Nothing happens, including the Enter_Safe_State call, when either name is Nothing or
        ' empty.
        If A IsNot Nothing AndAlso N IsNot Nothing AndAlso A <> "" AndAlso N <> "" Then
            If OBJ IsNot Nothing Then Call OBJ.Tool_Replace(A, N)
            If STL IsNot Nothing AndAlso STL.Schlichten IsNot Nothing Then Call Replace_Me(STL.Schlichten.Tool, A, N)
            If STL IsNot Nothing AndAlso STL.Schruppen IsNot Nothing Then Call Replace_Me(STL.Schruppen.Tool, A, N)

            Call Enter_Safe_State()
        End If
    End Sub

    Public Function T_F(ByVal T As String, Optional ByVal F As Boolean = False, Optional ByVal D As Boolean = False) As Double
        If D Then Return TLS.GetValue(ToolProperty.Fz, T)
        If F Then Return TLS.GetValue(ToolProperty.F_F, T)
        Return TLS.GetValue(ToolProperty.F, T)
    End Function

    Public Function T_FZ(ByVal T As String, Optional ByVal F As Boolean = False, Optional ByVal D As Boolean = False) As Double
        If D Then Return TLS.GetValue(ToolProperty.Fz_D, T)
        If F Then Return TLS.GetValue(ToolProperty.Fz_F, T)
        Return TLS.GetValue(ToolProperty.Fz, T)
    End Function

    Public Function T_RPM(ByVal T As String, Optional ByVal F As Boolean = False, Optional ByVal D As Boolean = False) As Double
        If D Then Return TLS.GetValue(ToolProperty.Rpm_D, T)
        If F Then Return TLS.GetValue(ToolProperty.Rpm_F, T)
        Return TLS.GetValue(ToolProperty.Rpm, T)
    End Function

    Public Function T_R_Edge(ByVal T As String) As Double                                           'Werte in mm
        Return TLS.GetValue(ToolProperty.R_Edge, T)
    End Function

    Public Function T_Plunge_Angle(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Plunge_Angle, T)
    End Function
    Public Function T_Plunge_Senkrecht(ByVal T As String) As Boolean
        Return TLS.GetValue(ToolProperty.Plunge_Angle, T) = 90
    End Function

    Public Function T_Typ(ByVal T As String, Optional ByVal Ignore_Empty As Boolean = False) As ToolType
        ' Ignore_Empty lets an empty name count as Normal without a lookup in TLS.
        If Ignore_Empty AndAlso T = "" Then Return ToolType.Normal
        Return TLS.Get_TI(T).GetKind()
    End Function
    Public Function T_Laser(ByVal T As String) As Boolean
        Return TLS.Get_TI(T).GetKind() = ToolType.Laser
    End Function
    Public Function T_TypBit(ByVal T As String, ByVal Typ As ToolType) As Boolean
        ' Always passes Ignore_Empty False, so an empty name is looked up in TLS.
        Return T_Typ(T, False) = Typ
    End Function
    ''' <summary>
    ''' True for tools that follow a contour, so not for drills and thread cutters. Ignore_Empty as
    ''' in T_Typ.
    ''' </summary>
    Public Function T_IsRouteObj(ByVal T As String, ByVal Ignore_Empty As Boolean) As Boolean
        Return Enum_Extensions.DoesNotContain(T_Typ(T, Ignore_Empty), ToolType.Bohrer, ToolType.Gewinde)
    End Function
    ''' <summary>
    ''' True for tools that mill without pre-clearing, i.e. that cannot carve (see Invalid_Carvetool).
    ''' </summary>
    Public Function T_IsReadyToMill(ByVal T As String) As Boolean
        Return Invalid_Carvetool(T) <> ""
    End Function
    Public Function T_Lead_In(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Lead_In, T)
    End Function
    Public Function T_Pierce_Time(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Pierce_Time, T)
    End Function

    Public Function T_Tab_Rounded(ByVal T As String) As Boolean                                     'Tabs Boden rund?
        Return TLS.GetValue(ToolProperty.Round_Tabs, T) = 1
    End Function

    Public Function T_Fasenabstand(ByVal T As String) As Double         'Abstand des Mittelpunktes des Fasers von der Kontur
        ' Per type: Gravur 10 % of the diameter, Fase the larger of Offset and half the tip
        ' diameter, Profil half the tip diameter, any other type 0; e.g. Fase with Offset 0.3 and
        ' tip 1 gives 0.5.
        Select Case T_Typ(T)
            Case ToolType.Gravur : Return TLS.GetValue(ToolProperty.Diameter, T) * 0.1
            Case ToolType.Fase : Return Max(TLS.GetValue(ToolProperty.Offset, T), TLS.GetValue(ToolProperty.Tip_Dia, T) / 2)
            Case ToolType.Profil : Return TLS.GetValue(ToolProperty.Tip_Dia, T) / 2
            Case Else : Return 0
        End Select
    End Function

    Public Function T_Tip_Dia(ByVal T As String) As Double
        Return TLS.GetValue(ToolProperty.Tip_Dia, T)
    End Function

    Public Function T_R2Z_Faktor(ByVal T As String) As Double   '1mm Radius -> x mm Tiefe
        Dim A As Double = T_Angle(T)
        ' Angles above 170 are treated as 90, so the factor becomes Tan(45) = 1 and depth equals
        ' radius in T_R2Z.
        If A > 170 Then A = 90
        Return Tan(A / 2)
    End Function

    Public Function T_R2Z(ByVal T As String, ByVal R As Double, Optional ByVal Allow_Negative As Boolean = False, Optional ByVal Limit_TR As Boolean = True, Optional ByVal Flat_is_Carve As Boolean = True) As Double               'Radius zu Fräsertiefe an der Stelle
        ' With Limit_TR the radius is clamped to 0..T_R first, so no result goes past the depth at
        ' the full cutter radius.
        If Limit_TR Then ClampInPlace(R, 0, T_R(T))
        Select Case T_Typ(T)
            ' A flat tool counts as a cone only with Flat_is_Carve; otherwise it gives depth 0.
            Case ToolType.Normal : If Flat_is_Carve Then Return R / T_R2Z_Faktor(T) Else Return 0
            Case ToolType.Gravur : Return R / T_R2Z_Faktor(T)
            ' Below half the tip diameter the chamfer tool cuts with its flat tip, so depth is 0
            ' unless Allow_Negative, which lets the formula go negative.
            Case ToolType.Fase : If Not Allow_Negative AndAlso R < T_Tip_Dia(T) / 2 Then Return 0 Else Return (R - T_Tip_Dia(T) / 2) / T_R2Z_Faktor(T)
            Case ToolType.Kugel : Return Kugel_R2Z(R, T_R(T))
            ' The flat centre up to T_R - R_Edge gives 0, and beyond it the corner radius acts as
            ' a ball; e.g. T_R 5 and R_Edge 1: R 3 gives 0, R 4.5 gives Kugel_R2Z(0.5, 1).
            Case ToolType.Radius : If R < T_R(T) - T_R_Edge(T) Then Return 0 Else Return Kugel_R2Z(R - T_R(T) + T_R_Edge(T), T_R_Edge(T))
            Case ToolType.Kegel
                Dim Ü As Point4D = Kegel_Übergangspunkt(T)
                ' Inside the transition point the rounded tip acts as a ball of radius R_Edge;
                ' outside it the depth grows linearly from Ü.Y along the flank.
                If R < Ü.X Then Return Kugel_R2Z(R, T_R_Edge(T))
                If T_Angle(T) = 180 Then Return Ü.Y 'Umwandeln um NaN-Fehler zu verhindern (1/0=Infinity)
                Return Ü.Y + (R - Ü.X) / T_R2Z_Faktor(T)
            Case Else : Return R / T_R2Z_Faktor(T)
        End Select
    End Function

    Public Function T_Z2R(ByVal T As String, ByVal Z As Double) As Double
        ' Turns a depth back into a radius, mirroring T_R2Z per type; the flank cases are capped
        ' at T_R, and the Radius case adds the flat centre width T_R - R_Edge back.
        Select Case T_Typ(T)
            Case ToolType.Gravur : Return Min(T_R(T), Z * T_R2Z_Faktor(T))
            Case ToolType.Fase : Return Min(T_R(T), Z * T_R2Z_Faktor(T) + T_Tip_Dia(T) / 2)
            Case ToolType.Kugel : Return Kugel_Z2R(Z, T_R(T))
            Case ToolType.Radius : Return Kugel_Z2R(Z, T_R_Edge(T)) + T_R(T) - T_R_Edge(T)
            Case ToolType.Kegel
                Dim Ü As Point4D = Kegel_Übergangspunkt(T)
                ' Below the transition depth Ü.Y the tip ball applies; above it the linear flank
                ' starts at Ü.X.
                If Z < Ü.Y Then Return Kugel_Z2R(Z, T_R_Edge(T)) Else Return Min(T_R(T), Ü.X + (Z - Ü.Y) * T_R2Z_Faktor(T))
            Case Else : Return Min(T_R(T), Z * T_R2Z_Faktor(T))
        End Select
    End Function
    Private Function Kegel_Übergangspunkt(ByVal T As String) As Point4D
        ' Builds the flank line from the origin at 90 - Angle/2 with length T_R, offsets it by
        ' R_Edge and lifts it by R_Edge; T_R2Z and T_Z2R read X as the radius and Y as the depth
        ' where the tip radius meets the flank.
        Return Offset_2P(New Segment2(New Point4D, Winkel_Abstand(New Point4D, 90 - T_Angle(T) / 2, T_R(T))), T_R_Edge(T), 1) _
                + New Point4D(0, T_R_Edge(T), 0, 0)
    End Function
    Public Function Invalid_Carvetool(ByVal T As String) As String
        ' Returns the name for tools that cannot carve: an angle above 170 or any listed type, so
        ' types such as Gravur, Fase and Kegel with an angle up to 170 return an empty string.
        If T_Angle(T) > 170 OrElse T_Typ(T).Contains({ToolType.Normal, ToolType.Bohrer, ToolType.Radius, ToolType.Kugel, ToolType.Profil, ToolType.Gewinde, ToolType.Laser}) Then Return T
        Return ""
    End Function


End Module
End Namespace
