' A font glyph with outline contours, arc contours, carved regions and paint groups, plus metrics
' and its placement in a text. Load both reads and writes these fields through one BinaryFile,
' depending on its direction. Copy builds a new glyph with its own contour lists, optionally
' narrowed horizontally.
Namespace Calleza
Public Class _Char
    Public Character As Char
    Public TypeFace As _Font
    Public Contours As New List(Of Contour) 'Zum Chaosvektorieren
    Public Bögen As New List(Of c_Bogenkontur) 'Letztendliche Variante
    Public Carved As Boolean = False 'Für ausgeschnittene Farbbereiche
    Public Carves As New List(Of Contour) 'Für ausgeschnittene Farbbereiche
    Public Carve_Paint As New List(Of List(Of Contour))

    Public Scale As Double = 0
    Public Shift As Double = 0
    Public Width As Double = 0
    ''' <summary>
    ''' Size multiplies Width to give the glyph's advance in Endbreite.
    ''' </summary>
    Public Size As Double = 1

    Public Kerning As Double = Double.MinValue


    Public Pos As _Punkt.Point4D = Nothing
    Public Angle As Double = 0
    Public Zeile As Integer = 0
    Public Spalte As Integer = 0
    Public Cursor As _Linie.Segment2
    Public Used As Boolean = False
    Public Replaces As String = ""
    Public Sub New()

    End Sub


    Public Sub New(C As Char, F As _Font, Optional Size As Double = 1)
        Me.Character = C
        Me.TypeFace = F
        Me.Size = Size
    End Sub


    Public Sub New(B As BinaryFile, Optional CP As Boolean = False)
        Load(B, CP)
    End Sub


    ''' <summary>
    ''' Reading and writing share one field order, so both sides must pass the same CP. Writing
    ''' needs an existing TypeFace. Replaces is only stored from file version 12041.
    ''' </summary>
    Public Sub Load(B As BinaryFile, Optional CP As Boolean = False)
        With B
            .IOString(Character)

            If .IsReading Then
                TypeFace = New _Font(B)
            Else
                TypeFace.OS(B)
            End If

            .IOContours(Contours)

            .IOArcContours(Bögen, True)
            .IOBool(Carved)
            .IOContours(Carves)
            .IODouble(Scale)
            .IODouble(Shift)
            .IODouble(Width)
            .IODouble(Size)
            .IODouble(Kerning)

            If .Version >= 12041 Then .IOString(Replaces)
            If CP Then .IOContourGroups(Carve_Paint)
        End With
    End Sub

    ''' <summary>
    ''' The advance is never negative. For example, Width 0.6, Size 10 and Extra -2 give 4.
    ''' </summary>
    Public Function Endbreite(Extra As Double) As Double
        Return mathematik.Max(Width * Size + Extra, 0)
    End Function


    ''' <summary>
    ''' Double.MinValue keeps the current Size. Char_Width is a percentage applied to the X of
    ''' contours, carves and paint groups, so 80 gives 0.8. Arcs and Width are not scaled.
    ''' </summary>
    Public Function Copy(Optional Size As Double = Double.MinValue, Optional Char_Width As Double = 100) As _Char
        If Size = Double.MinValue Then Size = Me.Size

        Dim C As New _Char
        With C
            .Character = Me.Character
            .TypeFace = Me.TypeFace
            .Contours = Kopieren.Copy_Konturliste(Contours)
            For I As Integer = 0 To .Contours.Count - 1
                .Contours(I).X_Scale(Char_Width / 100)
            Next

            .Bögen = Kopieren.Copy_Bogenkonturliste(Bögen)
            .Carved = Me.Carved
            .Carves = Kopieren.Copy_Konturliste(Carves)
            For I As Integer = 0 To .Carves.Count - 1
                .Carves(I).X_Scale(Char_Width / 100)
            Next
            .Carve_Paint = Kopieren.Copy_Konturliste(Carve_Paint)
            For I As Integer = 0 To .Carve_Paint.Count - 1
                For J As Integer = 0 To .Carve_Paint(I).Count - 1
                    .Carve_Paint(I)(J).X_Scale(Char_Width / 100)
                Next
            Next

            .Scale = Me.Scale
            .Shift = Me.Shift
            .Width = Me.Width

            .Size = Size
            .Kerning = Me.Kerning
            .Pos = Me.Pos
            .Replaces = Me.Replaces
        End With

        Return C
    End Function


    Public Function IS_Einlinienschrift() As Boolean
        ' A glyph counts as a single-line font whenever it has any arc contours.
        Return Bögen.Count > 0
    End Function

    Public Function Is_Braille() As Boolean
        ' A glyph counts as Braille when the typeface's FNT contains "Braille".
        Return Strings.Enthält(TypeFace.FNT, "Braille")
    End Function
End Class
End Namespace
