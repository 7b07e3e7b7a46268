' Holds the state of a MachiningItem: tool slots, depth and order settings, the outline with its
' offset, finish and chamfer contours and arc segments, bridges and lead-in, pocket and island
' links, halfpipe data, and optional dowel and Gehrung objects. Several fields use Double.MinValue
' or -1 as an unset marker that the other parts of the class test before use.
Namespace Calleza
Partial Public Class MachiningItem
    Public HalfpipeAxis As New Contour
    ''' <summary>
    ''' Stays Nothing until HP_Calc fills it; Prog_Halfpipe uses that to decide when to compute.
    ''' </summary>
    Public HalfpipeRoughPaths As List(Of Contour)
    Public HalfpipeFinishPaths As List(Of Contour)
    ''' <summary>
    ''' HP_Hex_ST, HP_Hex_ED and HP_Hex_R are parallel lists. Each entry holds a start and end
    ''' measured along HalfpipeAxis and the offset drawn on both sides of it.
    ''' </summary>
    Public HP_Hex_ST As New List(Of Double)
    Public HP_Hex_ED As New List(Of Double)
    Public HP_Hex_R As New List(Of Double)
    Public HP_Screen As New Contour
    Public RoughTool As String = ""
    Public FinishTool As String = ""
    Public ChamferTool As String = ""
    Public ReserveTool As String = ""
    Public Carve_Paint As New List(Of Contour)
    Public CarvePaintId As Integer = -1
    ''' <summary>
    ''' Set by every transform and cleared at the end of Neuberechnen.
    ''' </summary>
    Public Recalc_Required As Boolean = False
    Public Carve_T_Breite As Double
    Public Carve_Req_Räumen As Boolean = False
    Public Carve_Req_Vorräumen As Boolean = False
    ''' <summary>
    ''' Filled from the file by Serialize and by Copy.
    ''' </summary>
    Public ItemIndex As Integer

    Public Kind As ContourKind
    Public Name As String = ""
    Public Selected As Boolean = False
    Public SEL_Save As Boolean = False
    Public TMP As Boolean = False
    Public Highlight As Boolean = False
    Public No_Machining As Boolean = False
    Public Locked As Boolean = False
    Public Too_Tight As Boolean = False
    Public Konturverletzung As Boolean = False

    ''' <summary>
    ''' Double.MinValue means no depth was set; Carve_Tiefe and Painttiefe then use their computed
    ''' values.
    ''' </summary>
    Public Tiefe_Soll As Double = Double.MinValue
    Public Tiefe_Start As Double = 0.0
    Public Tiefe_Ist As Double
    Public Order_Ist As Integer = 0
    ''' <summary>
    ''' Double.MinValue means unset; Inc_Reihenfolge gives it a starting value on the first change.
    ''' </summary>
    Public Order_Soll As Double = Double.MinValue
    Public Schlichtzugabe_Soll As Double = 0.0
    Public Fase As Double = 0.0
    ''' <summary>
    ''' Double.MinValue falls back to Fase through Double_Extensions.OrIfUndefined in
    ''' Prog_KTD_Stufenfase.
    ''' </summary>
    Public Fase_Z As Double = Double.MinValue
    Public Fase_Incomplete As Boolean = False
    Public Gravuroffsetrichtung As LeftRight = LeftRight.Direct
    Public Has_Startpunkt As Boolean = False
    Public Has_Anfahrpunkt As Boolean = False
    Public Anfahrpunkt As New Contour
    Public Durchmesser As Double = 0
    ''' <summary>
    ''' Double.MaxValue until set; Neuberechnen passes it to c_Carve.
    ''' </summary>
    Public Carve_Breite As Double = Double.MaxValue
    Public Carve_Locked As Boolean = False
    Public Previous_Carve_Result As New Contour

    Public Code_Start As String = ""
    Public Code_Ende As String = ""

    Public Text_ID As String = ""
    Public Groups As New List(Of Integer)
    ''' <summary>
    ''' Indices into Outline's points; T_Mirror remaps them when the geometry is mirrored.
    ''' </summary>
    Public Freifräsungen As New List(Of Integer)

    ''' <summary>
    ''' A fraction of the contour length, used as start and end when the item has no bridges.
    ''' </summary>
    Public Start_Pos As Double = 0.0

    Public Bridges As New Contour
    Public BridgeLength As Double = Double.MinValue 'Anbindungslänge
    ''' <summary>
    ''' Double.MinValue means no tab height; Z_Anbindung then returns Tiefe_Start.
    ''' </summary>
    Public BridgeHeight As Double = Double.MinValue
    Public AB_Inv As Boolean = False

    Public P_Ref As New _Punkt.Point4D(Double.MinValue)

    Public Outline As New Contour
    Public OffsetOutline As New Contour
    Public FinishOutline As New Contour
    Public ChamferOutline As New Contour

    Public RoughSegments As New List(Of c_Bogenkontur)
    Public FinishSegments As New List(Of c_Bogenkontur)
    Public ChamferSegments As New List(Of c_Bogenkontur)

    Public Räumen As Boolean = False
    Public Räumstrategie As PocketKind = PocketKind.Linear
    ''' <summary>
    ''' -1 when the item is not an island; otherwise the OBJ.Items index of its base item.
    ''' </summary>
    Public Is_Insel_Of As Integer = -1
    Public Inseln As New List(Of Integer)

    Public Innengewinde As Boolean = True
    Public Rechtsgewinde As Boolean = True

    Public Machining_ID As Integer = -1
    Public FlyLow As Boolean = False

    Public MultiToolClearing As PocketToolpath 'Multitoolräumer
    Public Parallelräumer As _Parallelräumer

    ''' <summary>
    ''' Cache for Bereich; Neuberechnen and every transform set it to Nothing so the next call
    ''' rebuilds it.
    ''' </summary>
    Public _Bereich As BoundingBox 'für Optimierung im Mousemove

    Public Render As New c_Renderinfo

    Public Dowel As _Dowel = Nothing
    Public Gehrung As _Gehrung = Nothing
End Class
End Namespace
