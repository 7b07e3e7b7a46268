' Models one table row as a list of cells sharing a column definition. The row constructor wraps
' each string in a c_Zelle and can apply one colour and one font name to every cell. Each cell
' builds its font and baseline offset on first request and caches them, so the first call fixes
' the values returned later.
Namespace Calleza
Public Class c_Zeile
    Public Spaltendef As New c_Spalten_Def
    Public Zellen As New List(Of c_Zelle)
    Public Einrückung As Integer = Nothing
    Public Selectable As Boolean = True
    Public Selected As Boolean = False

    Public Tag_S As String = ""
    Public Tag_O As Object = Nothing
    Public Tag_I As Integer = Nothing
    Sub New(
        Spaltendef As c_Spalten_Def,
        Zellen() As String,
        Optional Einrückung As Integer = Nothing,
        Optional Tag_S As String = "",
        Optional Tag_O As Object = Nothing,
        Optional Tag_I As Integer = Nothing,
        Optional Farbe As Color = Nothing,
        Optional Font As String = "",
        Optional Selectable As Boolean = True)

        Me.Spaltendef = Spaltendef
        For Each Z In Zellen
            Me.Zellen.Add(New c_Zelle(Z))
        Next

        Me.Einrückung = Einrückung

        Me.Tag_S = Tag_S
        Me.Tag_O = Tag_O
        Me.Tag_I = Tag_I

        ' A Color left as Nothing equals Color.Empty, so only an explicitly passed colour replaces
        ' the cells' Black default.
        If Farbe <> Nothing Then
            Call Set_Color(Farbe)
        End If

        ' With no font name given, the cells keep an empty Font_Name, and Segoe UI is passed as
        ' the alternative when their font is built.
        If Font <> "" Then
            Call Set_Font(Font)
        End If

        Me.Selectable = Selectable
    End Sub

    Sub Set_Color(C As Color)
        For i = 0 To Me.Zellen.Count - 1
            Me.Zellen(i).Farbe = C
        Next
    End Sub

    Sub Set_Font(F As String)
        For i = 0 To Me.Zellen.Count - 1
            Me.Zellen(i).Font_Name = F
        Next
    End Sub
End Class

Public Class c_Zelle
    Public Data As String = ""
    Public Font_Name As String = ""
    Public Farbe As Color = Color.Black
    Private _Font As Font = Nothing
    Private _Font_Offset As Integer = Integer.MinValue

    Sub New(Data As String)
        Me.Data = Data
    End Sub

    ''' <summary>
    ''' Returns a new SolidBrush on each call; the caller owns it.
    ''' </summary>
    Function Brush() As Brush
        Return (New SolidBrush(Farbe))
    End Function

    Function Font(Default_Font As Font) As Font

        ' Built once from H_Base times ScaleFactor; a Font_Name change after the first call does
        ' not alter the cached font.
        If Me._Font Is Nothing Then
            Me._Font = (ControlFactory.Create_Font(ControlFactory.Height_2_Font(ControlFactory.H_Base * modul_paint.ScaleFactor), Strings.Alt(Font_Name, "Segoe UI"), FontStyle.Regular, Nothing))
        End If


        Return (Me._Font)
    End Function

    Function Font_Offset(E As Graphics, F As Font) As Integer
        ' Ascent in pixels: DpiY/72 times size in points times cell ascent over em height; e.g. 96
        ' dpi, 9 pt and an ascent of 1854 out of 2048 give about 10.9, which is stored as 11.
        ' Integer.MinValue marks "not yet computed".
        If Me._Font_Offset = Integer.MinValue Then
            Me._Font_Offset = (E.DpiY / 72 *
                                (F.SizeInPoints / F.FontFamily.GetEmHeight(F.Style) *
                                     (F.FontFamily.GetCellAscent(F.Style))))
        End If

        Return (Me._Font_Offset)
    End Function
End Class
End Namespace
