' Keeps a table of display units, indexed by Unit2 value. Each entry holds its decimal places, a
' step increment, preset step values and a factor to the base unit, and the class converts values
' between base and display units. The constructor fills the table through IU. Every public lookup
' first passes its unit through Translate_Unit, so abstract units such as Length or Feed resolve
' to the unit chosen in Einstellungen before the table is read. Factors lead to millimetres for
' lengths and to millimetres per second for feeds, so To_Base multiplies by the entry factor and
' To_Unit divides by it.
Namespace Calleza
Public Class c_Units
    ''' <summary>
    ''' Lookups index this array directly by the numeric Unit2 value, so each unit used in a lookup
    ''' needs a matching slot between 0 and 57; the constructor leaves slots 49 to 56 unset.
    ''' </summary>
    Public Entries(57) As s_Unit
    ''' <summary>
    ''' These shared arrays group units of one kind as System.Enum values; U_Ask_Längen is U_Längen
    ''' with Ask placed in front.
    ''' </summary>
    Public Shared U_Ask_Längen() As System.Enum = New System.Enum() {Unit2.Ask, Unit2.µm, Unit2.mm, Unit2.cm, Unit2.m, Unit2.mil, Unit2.Inch, Unit2.ft}
    Public Shared U_Längen() As System.Enum = New System.Enum() {Unit2.µm, Unit2.mm, Unit2.cm, Unit2.m, Unit2.mil, Unit2.Inch, Unit2.ft}
    Public Shared U_Vorschub() As System.Enum = New System.Enum() {Unit2.µm_s, Unit2.mm_s, Unit2.cm_s, Unit2.m_s, Unit2.µm_min, Unit2.mm_min, Unit2.cm_min, Unit2.m_min, Unit2.mil_s, Unit2.inch_s, Unit2.ft_s, Unit2.mil_min, Unit2.inch_min, Unit2.ft_min}
    Public Shared U_Spandicken() As System.Enum = New System.Enum() {Unit2.Prozent, Unit2.mm, Unit2.Inch, Unit2.µm, Unit2.cm, Unit2.mil}

    Public Sub New()
        ' Preset values shared by the metric length units, with commas as decimal marks and
        ' semicolons between values.
        Dim Steps As String = "0,1;0,2;0,3;0,4;0,5;0,6;0,7;0,8;0,9;1,0;1,5;2;3;4;5;6;7;8;9;10;15;20;25;30;35;40;45;50;60;70;80;90;100;150;200;300;400;500;600;700;800;900;1000"
        Entries(0) = IU(Unit2.None, 0, 0)
        ' Faktor is base millimetres per unit: 5 µm times 0.001 gives 0.005 mm.
        Entries(1) = IU(Unit2.µm, 0, 0, Faktor:=0.001, Steps:=Steps)
        Entries(2) = IU(Unit2.mm, 2, 4, Steps:=Steps)
        Entries(3) = IU(Unit2.cm, 3, 5, Faktor:=10, Steps:=Steps)
        Entries(4) = IU(Unit2.m, 5, 7, Faktor:=1000, Steps:=Steps)

        ' Feed factors give millimetres per second per unit, and the per-minute units divide by
        ' 60: 60 mm/min times 0.016666 is 1 mm/s.
        Entries(8) = IU(Unit2.µm_s, 0, 0, Faktor:=0.001)
        Entries(9) = IU(Unit2.mm_s, 1, 3, )
        Entries(10) = IU(Unit2.cm_s, 2, 4, Faktor:=10)
        Entries(11) = IU(Unit2.m_s, 3, 5, Faktor:=1000)
        Entries(12) = IU(Unit2.µm_min, 0, 0, Faktor:=1.6666666666666667E-05)
        Entries(13) = IU(Unit2.mm_min, 0, 0, Faktor:=0.016666666666666666)
        Entries(14) = IU(Unit2.cm_min, 1, 3, Faktor:=0.16666666666666666)
        Entries(15) = IU(Unit2.m_min, 2, 4, Faktor:=16.666666666666668)

        ' Imperial lengths step by 2.54 instead of 1 and convert at 25.4 mm per inch, so 2 ft
        ' times 304.8 gives 609.6 mm.
        Entries(5) = IU(Unit2.mil, 0, 0, Inc:=2.54, Faktor:=0.0254)
        Entries(6) = IU(Unit2.Inch, 3, 5, Inc:=2.54, Faktor:=25.4)
        Entries(7) = IU(Unit2.ft, 5, 7, Inc:=2.54, Faktor:=304.8)

        Entries(16) = IU(Unit2.mil_s, 0, 0, Faktor:=0.0254)
        Entries(17) = IU(Unit2.inch_s, 2, 4, Faktor:=25.4)
        Entries(18) = IU(Unit2.ft_s, 2, 4, Faktor:=304.8)
        ' The per-minute imperial factors are the per-second ones divided by 60, e.g. 25.4 / 60
        ' for inch_min and 304.8 / 60 for ft_min.
        Entries(19) = IU(Unit2.mil_min, 0, 0, Faktor:=0.00042333333333333334)
        Entries(20) = IU(Unit2.inch_min, 0, 2, Faktor:=0.4233333333333333)
        Entries(21) = IU(Unit2.ft_min, 1, 3, Faktor:=5.08)

        Entries(22) = IU(Unit2.rpm, 0, 0, Inc:=1000)

        Entries(23) = IU(Unit2.Prozent, 1, 2, Inc:=5)
        Entries(24) = IU(Unit2.Grad, 2, 4, Inc:=360 / 8, Steps:="0;30;45;60;90;120;135;150;180;210;225;240;270;300;315;330;360") 'Winkel analog Analoguhr

        Entries(25) = IU(Unit2.Int_Faktor, 0, 0)
        Entries(26) = IU(Unit2.Int_Faktor, 2, 4)

        ' Passing -1 as Stellen_P makes IU reuse Stellen, so these entries have the same decimal
        ' places in both formats.
        Entries(27) = IU(Unit2.[Integer], 0, -1)
        Entries(28) = IU(Unit2.Float_1, 1, -1)
        Entries(29) = IU(Unit2.Float_2, 2, -1)
        Entries(30) = IU(Unit2.Float_3, 3, -1)
        Entries(31) = IU(Unit2.Float_4, 4, -1)

        Entries(35) = IU(Unit2.A, 3, -1)
        Entries(36) = IU(Unit2.mA, 2, -1)
        Entries(37) = IU(Unit2.V, 2, -1)
        Entries(38) = IU(Unit2.Bar, 2, -1)
        Entries(39) = IU(Unit2.M_Bar, 0, -1)
        Entries(40) = IU(Unit2.L_Min, 1, -1)
        Entries(41) = IU(Unit2.Celsius, 1, -1)
        Entries(42) = IU(Unit2.Ohm, 0, -1)
        Entries(43) = IU(Unit2.Hz, 1, -1)

        Entries(44) = IU(Unit2.pc, 0, 0)
        Entries(45) = IU(Unit2.pt, 0, 0)
        Entries(46) = IU(Unit2.px, 0, 0)
        Entries(47) = IU(Unit2.DPI, 0, 0)


        Entries(34) = IU(Unit2.s, 1, 1)
        Entries(33) = IU(Unit2.ms, 0, 0)
        Entries(32) = IU(Unit2.µs, 0, 0)
        Entries(48) = IU(Unit2.Ask, 0, 0)

        Entries(57) = IU(Unit2.Custom, 0, 0)

    End Sub
    Private Function IU(U As Unit2, Stellen As Integer, Optional Stellen_P As Integer = -1, Optional Inc As Double = 1, Optional Faktor As Double = 1, Optional Steps As String = "", Optional Einheit As String = "") As s_Unit
        ' Both the default and an explicit -1 make the _P format use the same places as the normal
        ' one.
        If Stellen_P = -1 Then Stellen_P = Stellen

        With IU
            ' The short name comes from Einheit or from a lookup keyed by "Abbr_" plus the enum
            ' name, and the long name comes from the "Unit_" key.
            .Name_S = Alt(Einheit, Ü("Abbr_" & U.ToString))
            .Name_L = Ü("Unit_" & U.ToString)
            .Stellen = Stellen
            .Stellen_P = Stellen_P
            ' With Stellen 2, "0." is padded to four characters, giving "0.00"; with zero or fewer
            ' places the format is "0".
            .Format = Boolean_Extensions.PickString(Stellen > 0, "0.".PadRight(Stellen + 2, "0"c), "0")
            .Format_P = Boolean_Extensions.PickString(Stellen_P > 0, "0.".PadRight(Stellen_P + 2, "0"c), "0")
            .Inc = Inc
            .Faktor = Faktor
            .Steps = m_Doublelisten.Doubleliste_From_Str(Steps)
            ' Half of one step in the last shown decimal place, e.g. 0.005 for Stellen 2.
            .Hysterese = 10 ^ (-.Stellen) / 2
        End With
    End Function
    ''' <summary>
    ''' The abstract units listed below map to the unit stored in Einstellungen; any other unit
    ''' comes back unchanged.
    ''' </summary>
    Public Function Translate_Unit(U As Unit2) As Unit2
        '/Translate Unit to Setting

        Translate_Unit = U
        Select Case U
            Case Unit2.Length : Translate_Unit = Einstellungen.Length_Calleza
            Case Unit2.Length_DXF : Translate_Unit = Einstellungen.Length_DXF
            Case Unit2.Length_STL : Translate_Unit = Einstellungen.Length_STL
            Case Unit2.Length_CNC : Translate_Unit = Einstellungen.Length_CNC
            Case Unit2.Feed : Translate_Unit = Einstellungen.Feed_Calleza
            Case Unit2.Feed_CNC : Translate_Unit = Einstellungen.Feed_CNC
            Case Unit2.Feed_Vc : Translate_Unit = Einstellungen.Feed_Vc
            Case Unit2.Spandicke : Translate_Unit = Einstellungen.Unit_Spandicke
        End Select

    End Function
    ''' <summary>
    ''' Divides a base value by the entry factor, e.g. 20 mm with Length set to cm gives 20 / 10 =
    ''' 2.
    ''' </summary>
    Public Function To_Unit(V As Double, U As Unit2) As Double
        To_Unit = V / Entries(Translate_Unit(U)).Faktor
    End Function
    ''' <summary>
    ''' Inverse of To_Unit: with Length set to cm, 2 becomes 20 mm.
    ''' </summary>
    Public Function To_Base(V As Double, U As Unit2) As Double
        To_Base = V * Entries(Translate_Unit(U)).Faktor
    End Function
    Public Function Inc(U As Unit2) As Double
        Inc = Entries(Translate_Unit(U)).Inc
    End Function
    Public Function Steps(U As Unit2) As List(Of Double)
        Steps = Entries(Translate_Unit(U)).Steps
    End Function
    Public Function Format_P(U As Unit2) As String
        Format_P = Entries(Translate_Unit(U)).Format_P
    End Function
    Public Function Stellen_P(U As Unit2) As Integer
        Stellen_P = Entries(Translate_Unit(U)).Stellen_P
    End Function
    Public Function Name_S(U As Unit2) As String
        Name_S = Entries(Translate_Unit(U)).Name_S
    End Function
End Class
End Namespace
