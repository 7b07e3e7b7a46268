' Holds a glyph's character, font settings, outline lists and layout numbers, plus the font
' description it uses. Both types serialize through one OS method that the Binaryfile drives in
' either direction, so the sequence of IO calls defines the stored layout.
Imports Calleza.Konstanten
Imports Calleza.Semaphoren
Namespace Calleza
Public Structure s_Fontinfo
  Public Font As String
  Public Bold As Boolean
  Public Italic As Boolean
  Public Single_Line As Boolean
  Public Sub New(ByVal F As Binaryfile)
    Call OS(F)
  End Sub
  Public Sub New(ByVal Font As String, ByVal Bold As Boolean, ByVal Italic As Boolean, Optional ByVal Single_Line As Boolean = False)
    Me.Font = Font
    Me.Bold = Bold
    Me.Italic = Italic
    Me.Single_Line = Single_Line
  End Sub
  ''' <summary>
  ''' The same call sequence serves for both reading and writing, so reordering these calls or
  ''' adding one changes the stored format.
  ''' </summary>
  Public Sub OS(F As Binaryfile)
    Call F.IO_S(Font)
    Call F.IO_B(Bold)
    Call F.IO_B(Italic)
    Call F.IO_B(Single_Line)
  End Sub
  Public Shared Operator <>(ByVal X As s_Fontinfo, ByVal Y As s_Fontinfo) As Boolean
    Return Not X = Y
  End Operator
  ''' <summary>
  ''' Single_Line is not compared, so two settings that differ only there count as equal.
  ''' </summary>
  Public Shared Operator =(ByVal X As s_Fontinfo, ByVal Y As s_Fontinfo) As Boolean
    Return X.Font = Y.Font AndAlso X.Italic = Y.Italic AndAlso X.Bold = Y.Bold
  End Operator
End Structure
Public Class c_Buchstabe
  Public C As Char = Nothing
  Public FI As s_Fontinfo
  Public Konturen As New List(Of _K)
  Public Is_Carved As Boolean = False
  Public Carves As New List(Of _K)
  Public Scale As Double = Nothing
  Public Y_Shift As Double = Nothing
  Public Breite As Double = Nothing
  Public Größe As Double = 1
  Public Fixed_Kerning As Double = Double.MinValue
  Public Pos As _Punkt._P = Nothing
    Public Drehung As Double = Nothing
    Public Zeile As Integer = Nothing
    Public Spalte As Integer = Nothing
  Public Cursorline As _Linie._L
  Public Sub New()
  End Sub
  Public Sub New(ByVal C As Char, ByVal Font As s_Fontinfo, Optional ByVal Größe As Double = 1)
    Me.C = C
    Me.FI = Font
    Me.Größe = Größe
  End Sub
  Public Sub New(ByVal F As Binaryfile)
    Call OS(F)
  End Sub
  ''' <summary>
  ''' When F.R is set, a fresh s_Fontinfo is built from the stream; otherwise the existing one is
  ''' passed through its own OS in the same field order.
  ''' </summary>
  Public Sub OS(F As Binaryfile)
    Call F.IO_S(C)
        If F.R Then
            FI = New s_Fontinfo(F)
        Else
            Call FI.OS(F)
        End If
        Call F.IO_K(Konturen)
    Call F.IO_B(Is_Carved)
    Call F.IO_K(Carves)
    Call F.IO_D(Scale)
    Call F.IO_D(Y_Shift)
    Call F.IO_D(Breite)
    Call F.IO_D(Größe)
    Call F.IO_D(Fixed_Kerning)
  End Sub
  ''' <summary>
  ''' Scaled width: for example, Breite 0.6 with Größe 2 gives 1.2.
  ''' </summary>
  Public Function Schriftbreite() As Double
    Return Breite * Größe
  End Function
  Public Function Copy(Optional ByVal Size As Double = Double.MinValue) As c_Buchstabe
    ' Double.MinValue marks an omitted size, so the copy keeps the current Größe.
    If Size = Double.MinValue Then Size = Größe
    Dim L As New c_Buchstabe
        L.Konturen = Copy_Konturliste(Konturen)
        L.Carves = Copy_Konturliste(Carves)
        L.Is_Carved = Is_Carved
        L.C = C
    L.FI = FI
    L.Scale = Scale
    L.Y_Shift = Y_Shift
    L.Breite = Breite
    L.Größe = Size
    L.Fixed_Kerning = Fixed_Kerning
        L.Pos = Pos
    Return L
  End Function
End Class
End Namespace
