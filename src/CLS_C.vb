' Describes table columns: each c_Spalte holds a cell type, a requested width, a tag, an edit flag
' and a picture list. c_Spalten_Def builds an ordered list of them from parallel arrays. Pictures
' are attached to a column afterwards through Def_Pics, either as ready bitmaps or rendered from
' semicolon-separated strings.
Namespace Calleza
Public Class c_Spalte
    Public ColumnType As LayoutCellType = LayoutCellType.TXT
    ''' <summary>
    ''' -1 is the value kept when no width is requested; X and Ist_Breite start at 0, because
    ''' Nothing means the Integer default.
    ''' </summary>
    Public Soll_Breite As Integer = -1
    Public X As Integer = Nothing
    Public Ist_Breite As Integer = Nothing


    Public Tag_S As String = ""
    Public Can_Edit As Boolean = False

    Private Pics As New List(Of Bitmap)

    Sub New(Typ As LayoutCellType, Soll_Breite As Integer, Tag As String, Can_Edit As Boolean)
        Me.ColumnType = Typ
        Me.Soll_Breite = Soll_Breite
        Tag_S = Tag
        Me.Can_Edit = Can_Edit
    End Sub


    Public Sub Add_Pic(BMP As Bitmap)
        Pics.Add(BMP)
    End Sub

    Public Function Get_Pic(Index As Integer)
        ' An empty list or an index outside 0..Count-1 falls through to a new 1x1 bitmap, so
        ' callers get a blank picture rather than an exception.
        If Pics.Count > 0 AndAlso IntHelpers.I_Range(Index, 0, (Pics.Count - 1)) Then
            Return (Pics.Item(Index))
        End If

        Return (New Bitmap(1, 1))
    End Function

    Public Function Get_Pic_Count() As Integer
        Return (Pics.Count)
    End Function
End Class

Public Module m_Spalten_Def
    ''' <summary>
    ''' One column built from single-element arrays: the enum's default type, width -1, an empty tag
    ''' and not editable.
    ''' </summary>
    Public Standardspaltendef As New c_Spalten_Def(New LayoutCellType(0) {}, {-1}, {""}, New Boolean(0) {})
End Module


Public Class c_Spalten_Def
    Public Spalten As New List(Of c_Spalte)

    Sub New()

    End Sub

    Sub New(Typen() As LayoutCellType, Breiten() As Integer, Tags() As String, Can_Edit() As Boolean)
        ' When Bounds_Synced rejects the four arrays, a debug line is printed and the definition
        ' is left with no columns.
        If Not Array_Extensions.Bounds_Synced(Typen, Breiten, Tags, Can_Edit) Then
            Debugging.DebugPrint("c_Spalten_Def.New Ubounds abweichend!!!", "", "", "", "", "", "", "", "", "", "", "")
            Exit Sub
        End If

        For i = 0 To UBound(Typen)
            Spalten.Add(New c_Spalte(Typen(i), Breiten(i), Tags(i), Can_Edit(i)))
        Next
    End Sub

    Sub Def_Pics(Index As Integer, Pics() As Bitmap)
        ' An index rejected by O_Range is reported with its value and nothing is attached.
        If IntHelpers.O_Range(Index, Spalten) Then
            Debugging.DebugPrint("c_Spalten_Def.Def_Pics Index of of range", CStr(Index), "", "", "", "", "", "", "", "", "", "")
            Exit Sub
        End If

        For Each B In Pics
            Spalten(Index).Add_Pic(B)
        Next
    End Sub

    Sub Def_Pics(Index As Integer, Pics() As String)
        If IntHelpers.O_Range(Index, Spalten) Then
            Debugging.DebugPrint("c_Spalten_Def.Def_Pics Index of of range", CStr(Index), "", "", "", "", "", "", "", "", "", "")
            Exit Sub
        End If

        For Each B In Pics
            ' Each string is split on ';': part 0 is Render_BMP's first argument, parts 1 and 3
            ' are read as Booleans and part 2 as a Double, and H_Def() fills the second and third
            ' arguments.
            Spalten(Index).Add_Pic(Renderhelper.Render_BMP(Strings.SplitPart(B, 0, ";"c, ""), ControlFactory.H_Def(), ControlFactory.H_Def(), Strings.SplitPartAsBool(B, 1, ";"c, False), Strings.SplitPartAsDouble(B, 2, ";"c, 0), Strings.SplitPartAsBool(B, 3, ";"c, True)))
        Next
    End Sub
End Class
End Namespace
