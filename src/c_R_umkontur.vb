' Holds the geometry of one pocketing run for a tool: walls the tool cannot reach, contours it
' should not touch and connecting lanes, plus tool radius, diameter and step (Zustellung).
' Serialize both reads, through the BinaryFile constructor, and writes the members in one fixed
' order. Hash covers the same data except K_Hits. Paint draws rotated-back copies that are built
' on the first call and kept, and these copies are neither saved nor hashed. Copy carries only
' these paint lists and the diameter, marked as temporary.
Namespace Calleza
Public Class c_Räumkontur

    Public Title As String = ""
    Public Number As Integer = 0
    ''' <summary>
    ''' Nothing on a Double is 0, so radius, diameter and Zustellung start at 0. The named
    ''' constructor sets the first two, and Zustellung only comes from loading.
    ''' </summary>
    Public ToolRadius As Double = Nothing
    Public ToolDiameter As Double = Nothing
    Public Zustellung As Double = Nothing

    ''' <summary>
    ''' Kontur, die Werkzeug nicht anfahren kann
    ''' </summary>
    Public Walls As New List(Of Contour)

    ''' <summary>
    ''' Kontur, die Werkzeug nicht anfahren soll
    ''' </summary>
    Public Contours As New List(Of Contour)

    ''' <summary>
    '''  Verbindungswege
    ''' </summary>
    Public Lanes As New List(Of Contour)

#Region "Nicht speichern"

    Public PaintWalls As List(Of Contour)
    Public PaintContours As List(Of Contour)
    Public PaintLanes As List(Of Contour)

    Public K_Hits(0) As Integer
    Public Sub New()

    End Sub
    Public Sub New(ByVal F As BinaryFile)
        Serialize(F)
    End Sub
    Private TMP As Boolean = False
    ''' <summary>
    ''' Kopie des räumkonturs für Temporäre Geometrien beim Anfahren
    ''' </summary>
    Public Function Copy() As c_Räumkontur
        Copy = New c_Räumkontur

        Copy.PaintWalls = Lists.Copy(PaintWalls)
        Copy.PaintContours = Lists.Copy(PaintContours)
        Copy.PaintLanes = Lists.Copy(PaintLanes)

        Copy.ToolDiameter = ToolDiameter

        Copy.TMP = True
    End Function


    Public Sub New(ByVal T As String, ByVal Nr As Integer, Optional ByVal W As List(Of Contour) = Nothing, Optional ByVal K As List(Of Contour) = Nothing)
        Me.Title = T
        Me.Number = Nr
        Me.ToolRadius = Tool_Wrapper.T_R_Final(T)
        Me.ToolDiameter = Tool_Wrapper.T_D_Final(T)
        If W IsNot Nothing Then Me.Walls = W
        If K IsNot Nothing Then Me.Contours = K
    End Sub

#End Region

    ''' <summary>
    ''' Looks for a contour that passes through both points and splits it at their relative
    ''' positions into the two paths P to Q and Q to P. It takes the shorter path and orients it to
    ''' start at the end nearer P. An empty contour means no contour holds both points.
    ''' </summary>
    Public Function Finde_Zwischenweg(ByVal P As _Punkt.Point4D, ByVal Q As _Punkt.Point4D) As Contour

        For Each KK In Contours
            If KK.Punkt_auf_Kontur(P) AndAlso KK.Punkt_auf_Kontur(Q) Then
                Dim PP = KK.P_Pos_Proz(P, True, 0)
                Dim QQ = KK.P_Pos_Proz(Q, True, 0)

                Dim N1 = KK.Segment_Von_Bis(PP, QQ)
                Dim N2 = KK.Segment_Von_Bis(QQ, PP)

                Dim HK = If(N1.Länge < N2.Länge, N1, N2)

                If _Punkt.Distance2D(P, HK.First) < _Punkt.Distance2D(P, HK.Last) Then Return HK Else Return HK.Umdrehen

            End If
        Next


        'Zeichnung ist fehlerhaft. Nur zu dritt.. exit
        Return New Contour
    End Function

    ''' <summary>
    ''' Durchgang 0 draws all three sets with a rounded pen as wide as the tool on screen. Later
    ''' passes use a thin pen: walls only when the tool spans more than 4 screen units; contours and
    ''' lanes only for a selected item, when a tenth of the diameter reaches 3 or the step reaches
    ''' 10.
    ''' </summary>
    Sub Paint(ByVal G As Graphics, ByVal RM As Rotation2D, ByVal Item As MachiningItem, ByVal Farbe As System.Drawing.Color, ByVal Durchgang As Integer)

        ' The unrotated copies are made from RM once, on the first paint. A later, different RM
        ' does not rebuild them.
        If PaintWalls Is Nothing Then PaintWalls = New List(Of Contour) : For Each KK In Walls : PaintWalls.Add(RM.Unrotate(KK)) : Next : PaintContours = New List(Of Contour) : For Each KK In Contours : PaintContours.Add(RM.Unrotate(KK)) : Next : PaintLanes = New List(Of Contour) : For Each KK In Lanes : PaintLanes.Add(RM.Unrotate(KK)) : Next

        If TMP AndAlso Durchgang = 0 Then Farbe = Color_Temporary

        Dim HP As Pen = New System.Drawing.Pen(Farbe)

        If Durchgang = 0 Then HP.Dispose() : HP = Rounded_Pen(Farbe, SCR_Dist(ToolDiameter))

        'Kanten Weg
        If Durchgang = 0 OrElse SCR_Dist(ToolDiameter) > 4 Then For Each KK In PaintWalls : KK.Paint(G, HP, False) : Next
        If Durchgang = 0 OrElse Item.Selected AndAlso SCR_Dist((ToolDiameter / 10)) >= 3 Then For Each KK In PaintContours : KK.Paint(G, HP, False) : Next
        If Durchgang = 0 OrElse Item.Selected AndAlso SCR_Dist(Zustellung) >= 10 Then For Each KK In PaintLanes : KK.Paint(G, HP, False) : Next
        HP.Dispose()

    End Sub
    ''' <summary>
    ''' The same calls read and write, so this order must stay fixed for stored files to load.
    ''' </summary>
    Public Sub Serialize(ByVal F As BinaryFile)

        F.IOString(Title)
        F.IOInt(Number)
        F.IODouble(ToolRadius)
        F.IODouble(ToolDiameter)
        F.IODouble(Zustellung)
        F.IOContours(Walls)
        F.IOContours(Contours)
        F.IOContours(Lanes)
        F.IOIntArray(K_Hits)

    End Sub
    Public Sub Hash(ByVal H As _Hash)
        H.H(Title)
        H.H(Number)
        H.H(New Double() {ToolRadius, ToolDiameter, Zustellung})
        H.H(Walls)
        H.H(Contours)
        H.H(Lanes)
    End Sub

End Class
End Namespace
