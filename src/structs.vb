' Declares plain value-type records that carry data between other parts of the program, and none
' of them has methods. In a Structure, Dim fields are Public. A new instance has every field at
' its default: False, 0, Nothing, Color.Empty or DateTime.MinValue. Assignment copies the whole
' structure, so changing a copy leaves the original unchanged.
Namespace Calleza
''' <summary>
''' Properties
''' </summary>
Public Structure _Props
    ''' <summary>True, wenn die Properties in dieser Struktur legitimiert sind</summary>
    Dim Loaded As Boolean
    ''' <summary>X-Druckposition</summary>
    Dim X As Integer
    ''' <summary>Y-Druckposition</summary>
    Dim Y As Integer
    ''' <summary>Zeilenlänge</summary>
    Dim L As Integer
    ''' <summary>Zeilenhöhe</summary>
    Dim H As Integer
    ''' <summary>Zeilenabstand</summary>
    Dim Multi As Integer
    ''' <summary>Ausrichtung des Textes auf dem gesamten Rechteck</summary>
    Dim Align As Alignment2
    ''' <summary>Fett</summary>
    Dim Bold As Boolean
    ''' <summary>Messen</summary>
    Dim Measure_All As Boolean
    ''' <summary>Minimale Wortbreite</summary>
    Dim W_Min As Integer
    ''' <summary>Maximale Wortbreite</summary>
    Dim W_Max As Integer
    ''' <summary>Nicht drucken</summary>
    Dim No_Text As Boolean
    Dim Measure As Boolean
    Dim Scale As Double
    Dim SZ_Measure As Boolean
    Dim Group As String
    ''' <summary>
    ''' Stays Color.Empty until it is set.
    ''' </summary>
    Dim TB_Color As System.Drawing.Color
    Dim FWD As Boolean
    Dim Fixed_W As Boolean
    Dim Fixed_H As Boolean
    Dim No_Tip As Boolean
    Dim Enlarge As Boolean
    Dim Debug As Boolean
End Structure
Public Structure LicenseUser
    ''' <summary>User Registration</summary>
    Dim Aktiv As Boolean
    ''' <summary>letzter Aktivierungsversuch des herstellers</summary>
    Dim Last_Datum As DateTime
    Dim ReferenceDate As DateTime
    ''' <summary>
    ''' A new LicenseUser starts this counter at 0 and both dates at DateTime.MinValue.
    ''' </summary>
    Dim Reaktivierungen As Integer
End Structure
Public Structure CommandValue2
    Dim CMD As String
    Dim VAL As String
    Dim Raw As Double
    Dim Length As Double
    Dim Steps As _Punkt.Point4D
    Dim Feed As Double

End Structure
Public Structure s_Anzeige
    ''' <summary>Mittelpunkt der Anzeige</summary>
    Dim C As _Punkt.Point4D
    ''' <summary>Breite der Anzeige (etwa in mm)</summary>
    Dim W As Integer
    ''' <summary>Höhe der Anzeige</summary>
    Dim H As Integer
    ''' <summary>Skalierung: Teilerdivision</summary>
    Dim S As _Punkt.Point4D
    ''' <summary>Skalierung: Multiplikator</summary>
    Dim Z As Single
    ''' <summary>Offset bei der Druckausgabe - 3D-Skalierung ist nicht berücksichtigt!</summary>
    Dim Shift As _Punkt.Point4D
    ''' <summary>Maximale Z-Position für Vektordruck</summary>
    Dim Z_Max As Double
    ''' <summary>Messausgabe</summary>
    Dim Measure As Boolean
    Dim Area_Select As Boolean
    Dim Suppress As Boolean
    Dim Grid As _Punkt.Point4D
    Dim Arbeitsbereich As _Punkt.Point4D
    Dim Rotation As _Punkt.Point4D
    Dim Resized As Boolean
    Dim ID As Integer
End Structure
Public Structure s_Teilbogen
    Dim EndArc As c_Bogen
    Dim Nach As c_Bogen
    Dim Zurück As c_Bogen
End Structure
Public Structure s_Zeileninfo
    Dim Height As Double
    Dim Width As Double
    Dim StartIndex As Integer
    Dim EndIndex As Integer
End Structure
Public Structure s_Unit
    Dim Name_L As String
    Dim Name_S As String
    Dim Stellen As Integer
    Dim Stellen_P As Integer
    Dim Format As String
    Dim Format_P As String
    Dim Inc As Double
    ''' <summary>
    ''' Steps is Nothing in a new instance. A copied s_Unit still refers to the same list, so steps
    ''' added through one copy show in the other.
    ''' </summary>
    Dim Steps As List(Of Double)
    Dim Faktor As Double
    Dim Hysterese As Double
End Structure
Public Structure TwiTransfer
    Dim Success As Boolean
    ''' <summary>
    ''' Data is Nothing until assigned, and copying a TwiTransfer shares the array rather than
    ''' duplicating it.
    ''' </summary>
    Dim Data As Byte()
End Structure
''' <summary>
''' Holds twelve Integer fields and one UInteger, 52 bytes in all. A VB structure has sequential
''' layout by default, so declaration order is memory order, and reordering fields changes that
''' layout.
''' </summary>
Public Structure JoyinfoEX
    Dim Size As Integer
    Dim Flags As Integer
    Dim X As Integer
    Dim Y As Integer
    Dim Z As Integer
    Dim U As Integer
    Dim V As Integer
    Dim W As Integer
    Dim Buttons As UInteger
    Dim ButtonCount As Integer
    Dim PointOfView As Integer
    Dim Reserved1 As Integer
    Dim Reserved2 As Integer
End Structure
''' <summary>
''' Holds two UInteger fields in sequential layout, 8 bytes in all.
''' </summary>
Public Structure Lastinputinfo
    Dim Size As UInteger
    Dim Time As UInteger
End Structure
Public Structure DistanceFeed
    Dim Point As _Punkt.Point4D
    Dim Feed As Double
End Structure
End Namespace
