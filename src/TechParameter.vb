' Describes one tool property column, including what data it holds, its unit, default and limits,
' whether it can be shown, hidden, edited and saved, and its colour and pictures. The constructor
' fills the fields by key from a c_Setting section, starting from the field initial values, then
' builds Brush from the colour it read. No images load there; Update_Images renders them later,
' once a row height is known.
Namespace Calleza
Public Class TechParameter
    Public Kind As ToolProperty = ToolProperty.None
    Public Data As DrawType = DrawType.None
    Public Unit As Unit2 = Unit2.None
    ''' <summary>
    ''' Def_Base, Min and Max start at the Double extremes until the settings supply values.
    ''' </summary>
    Public Def_Base As Double = Double.MinValue
    Public Min As Double = Double.MinValue
    Public Max As Double = Double.MaxValue
    Public Is_Base As Boolean = False
    Public Allow_N_Def As Boolean = False
    Public Show As Boolean = True
    Public Can_Hide As Boolean = True
    Public Can_Edit As Boolean = True
    Public Ctrl_Type As ControlKind = ControlKind.None
    Public Save As Boolean = True
    Public BMP_Width As Integer
    Public HeaderBmpPath As String = ""
    Public CellBmpPath As String = ""
    Public HeaderBmp As Bitmap
    Public CellBmp As Bitmap
    Public Header_Str As String = ""
    Public Farbe As Color = Color.White
    Public Brush As Brush = Brushes.White

    ''' <summary>
    ''' Kind comes from the caller rather than the settings, and each key below must match the name
    ''' stored in the section.
    ''' </summary>
    Public Sub New(TP As ToolProperty, A As c_Setting)
        Me.Kind = TP
        A.ReadWriteEnum(Data, "Data", Nothing, Nothing)
        A.ReadWriteEnum(Unit, "Unit", Nothing, Nothing)
        A.ReadWriteDouble(Def_Base, "Def_Base", Double.MinValue, Double.MaxValue, False)
        A.ReadWriteDouble(Min, "Min", Double.MinValue, Double.MaxValue, False)
        A.ReadWriteDouble(Max, "Max", Double.MinValue, Double.MaxValue, False)
        A.ReadWriteBool(Is_Base, "Is_Base")
        A.ReadWriteBool(Allow_N_Def, "Allow_N_Def")
        A.ReadWriteBool(Show, "Show")
        A.ReadWriteBool(Can_Hide, "Can_Hide")
        A.ReadWriteBool(Can_Edit, "Can_Edit")
        A.ReadWriteEnum(Ctrl_Type, "Ctrl_Type", Nothing, Nothing)
        A.ReadWriteBool(Save, "Save")
        A.ReadWriteDouble(BMP_Width, "BMP_Width", Double.MinValue, Double.MaxValue, False)
        HeaderBmpPath = A.ReadString("Header_BMP")
        CellBmpPath = A.ReadString("Cell_BMP")
        A.IO_Color(Farbe, "Color")
        ' Created after IO_Color so the brush uses the colour from the settings instead of the
        ' white default.
        Brush = New SolidBrush(Farbe)
    End Sub
    ''' <summary>
    ''' Renders each image at height H and width BMP_Width times H, so a BMP_Width of 3 and an H of
    ''' 20 give 60 by 20. An empty path skips rendering and leaves the previous bitmap in place.
    ''' </summary>
    Public Sub Update_Images(H As Integer)
        If HeaderBmpPath <> "" Then HeaderBmp = Renderhelper.Render_BMP(HeaderBmpPath, BMP_Width * H, H, False, 0, True)
        If CellBmpPath <> "" Then CellBmp = Renderhelper.Render_BMP(CellBmpPath, BMP_Width * H, H, False, 0, True)
    End Sub
End Class

End Namespace
