Namespace Calleza
''' <summary>
''' Flat dowel (Flachdübel) of a Dowel item. A top dowel is a slot milled from above, 2R long
''' along Axis and Width wide, centred on Axis.StartPoint. A side dowel is cut into the edge with a
''' T-slot cutter: Axis starts on the edge and points into the material, and the slot runs 2R along
''' the edge and Depth deep. The main tool is the item's RoughTool.
''' </summary>
Public Class _Dowel
  Implements Interfaces.IExportable
  Dim Parent As MachiningItem
  Dim Top As Boolean
  Dim Axis As Segment2
  ''' <summary>
  ''' Half the base diameter of the dowel.
  ''' </summary>
  Dim R As Double
  Dim Depth, Width As Double
  ''' <summary>
  ''' Number of side dowels stacked across the material thickness.
  ''' </summary>
  Dim Stack As Integer = 1
  Dim MatThickness As Double
  Dim PocketTool As String = ""
  Dim TopTool As String = ""
  Dim OrderPocket As Double = Double.MinValue
  Dim OrderTop As Double = Double.MinValue
  Dim RM As Rotation2D
  Public Sub New()
  End Sub
  ''' <summary>
  ''' Order becomes the item's Order_Soll. OrderPocket and OrderTop only sort the pocket and the
  ''' drill hole of a side dowel against its slot cut.
  ''' </summary>
  Public Sub New(Item As MachiningItem, Top As Boolean, Axis As Segment2, R As Double, Depth As Double, Width As Double, Stack As Integer, MatThickness As Double, Tool As String,
                 Optional PocketTool As String = "", Optional Order As Double = Double.MinValue, Optional OrderPocket As Double = Double.MinValue, Optional TopTool As String = "", Optional OrderTop As Double = Double.MinValue)
    Me.Parent = Item
    Me.Top = Top
    Me.Axis = Axis
    Me.R = R
    Me.Depth = Depth
    Me.Width = Width
    Me.Stack = Stack
    Me.MatThickness = MatThickness
    If Tool <> "" Then Item.RoughTool = Tool
    Me.PocketTool = PocketTool
    Item.Order_Soll = Order
    Me.OrderPocket = OrderPocket
    Me.TopTool = TopTool
    Me.OrderTop = OrderTop
    Init()
  End Sub
  Public Sub Export(F As BinaryFile, Parent As Object) Implements Interfaces.IExportable.Export
    Me.Parent = Parent
    F.IOBool(Top)
    F.IOPoint(Axis.StartPoint) : F.IOPoint(Axis.EndPoint)
    F.IODouble(R) : F.IODouble(Depth) : F.IODouble(Width)
    F.IOInt(Stack)
    F.IODouble(MatThickness)
    F.IOString(PocketTool) : F.IOString(TopTool)
    F.IODouble(OrderPocket) : F.IODouble(OrderTop)
    If F.IsReading Then Init()
  End Sub
  Private Sub Init()
    RM = New Rotation2D(Winkel(Axis))
  End Sub
  Public Function Copy(NewParent As MachiningItem) As _Dowel
    Copy = DirectCast(MemberwiseClone(), _Dowel)
    Copy.Parent = NewParent
  End Function
  ''' <summary>
  ''' The slot outline in world coordinates; the first point is where the item is approached.
  ''' </summary>
  Public Function Preview() As Contour
    If Top Then
      Return Trans(New Contour({-R, -Width / 2, R, -Width / 2, R, Width / 2, -R, Width / 2, -R, -Width / 2}))
    Else
      Return Trans(New Contour({0, -R, Depth, -R, Depth, R, 0, R, 0, -R}))
    End If
  End Function
  Public Function Abstand(P As Point4D, Vorfilter As Double) As Double
    Return Preview.Abstand(P, Vorfilter)
  End Function
  Public Sub Paint(G As Graphics, SEL As Boolean, Optional Highlight As Boolean = False)
    Dim Pen As Pen = PickPen(SEL, Pen_Thick_Crimson, Pen_Thick_Gray)
    If Highlight Then
      Pen = Pen_Thick_Green
    End If
    Preview.Paint(G, Pen, False)
    ' The axis shows the direction: along the slot on top, into the material on the side.
    Draw_L(G, Trans(New Segment2(0, 0, PickDouble(Top, R, Depth), 0)), Pens.Red, False)
  End Sub
  Private Function Trans(K As Contour) As Contour
    Trans = New Contour
    For i As Integer = 0 To K.Count - 1
      Trans.Add(Trans(K.Points(i)))
    Next
  End Function
  Private Function Trans(L As Segment2) As Segment2
    Return New Segment2(Trans(L.StartPoint), Trans(L.EndPoint))
  End Function
  Private Function Trans(P As Point4D) As Point4D
    ' Local X runs along Axis, local Y to its left; the origin is Axis.StartPoint.
    Return RM.Rotate(P, True) + Axis.StartPoint
  End Function
  ''' <summary>
  ''' Top dowels: one slot pocket. Side dowels: the T-slot cut, then the optional pocket and drill
  ''' hole (DowelSettings), sorted by their orders.
  ''' </summary>
  Public Sub Prog()
    Dim Ops As New List(Of KeyValuePair(Of Double, Action))
    If Top Then
      Ops.Add(New KeyValuePair(Of Double, Action)(Parent.Order_Soll, AddressOf Prog_Oben))
    Else
      Ops.Add(New KeyValuePair(Of Double, Action)(Parent.Order_Soll, AddressOf Prog_Seite))
      If PocketTool <> "" AndAlso DowelSettings.PocketLength > 0 AndAlso DowelSettings.PocketDepth > 0 Then Ops.Add(New KeyValuePair(Of Double, Action)(OrderPocket, AddressOf Prog_Tasche))
      If TopTool <> "" AndAlso DowelSettings.DrillDiameter > 0 Then Ops.Add(New KeyValuePair(Of Double, Action)(OrderTop, AddressOf Prog_Bohrung))
    End If
    ' OrderBy is stable, so equal orders keep the sequence above.
    For Each O In Ops.OrderBy(Function(x) x.Key)
      O.Value.Invoke()
    Next
  End Sub
  Private Sub Prog_Oben()
    Dim T As String = Parent.RoughTool
    Dim RT As Double = T_R(T)
    Dim Richtung As Boolean = True
    ' The tool centre stays RT inside the slot, e.g. R 25, Width 4 and a 4 mm tool give X ±23
    ' and a single pass at Y 0.
    Dim X As Double = mathematik.Max(R - RT, 0)
    Dim Y As Double = mathematik.Max(Width / 2 - RT, 0)
    With Gcode
      .Object_Start(T, False, False, "Dowel", 2, Parent.Name, Parent.FlyLow)
      .Anfahren(Trans(New Point4D(-X, -Y, 0, 0)), False, Parent.FlyLow)
      .RapidMoveZ(Parent.Tiefe_Start - 0.5)
      For Each Z In Verteilen(Parent.Tiefe_Start, Parent.Tiefe_Start + Depth, T_DPP(T, False, False), False, True)
        .LinearMoveZ(Z, False)
        For Each DY In Verteilen(-Y, Y, T_Stepover(T, 100, 1), True, True)
          Dim L As New Segment2(-X, DY, X, DY)
          If Toggle(Richtung) Then L = Umdrehen(L)
          .G01(Trans(L), Z, True)
        Next
      Next
      .G00_Sicher(Parent.FlyLow)
    End With
  End Sub
  Private Sub Prog_Seite()
    Dim T As String = Parent.RoughTool
    Dim RT As Double = T_R(T)
    ' Cutting height of the disc; its Z is the lower disc edge.
    Dim H As Double = TLS.GetValue(ToolProperty.H_Cut, T)
    ' The disc centre goes Depth - RT into the edge. At the edge line the disc then cuts a chord
    ' of half length C, so the centre travels ±(R - C) along the edge for a slot 2R long.
    Dim XE As Double = Depth - RT
    Dim C As Double = PickDouble(Depth < RT, Math.Sqrt(mathematik.Max(RT * RT - XE * XE, 0)), RT)
    Dim Y As Double = mathematik.Max(R - C, 0)
    ' The cutter goes down 1 outside the edge.
    Dim XA As Double = -RT - 1
    With Gcode
      .Object_Start(T, False, False, "Dowel", 2, Parent.Name, False)
      For K As Integer = 1 To mathematik.Max(Stack, 1)
        ' Slot centres share the thickness evenly, e.g. thickness 19 and one dowel gives 9.5.
        Dim ZM As Double = Parent.Tiefe_Start + MatThickness * K / (mathematik.Max(Stack, 1) + 1)
        Dim ZL As List(Of Double)
        If H < Width Then ZL = Verteilen(ZM + Width / 2, ZM - Width / 2 + H, H, True, True) Else ZL = New List(Of Double) From {ZM + Width / 2}
        For Each Z In ZL
          Dim Seite As Double = -Y
          .Anfahren(Trans(New Point4D(XA, Seite, 0, 0)), False, False)
          .RapidMoveZ(Z)
          For Each XP In Verteilen(-RT, XE, T_DPP(T, False, False), False, True)
            .G01_XYZ(Trans(New Point4D(XP, Seite, 0, 0)), Z, True)
            Seite = -Seite
            .G01_XYZ(Trans(New Point4D(XP, Seite, 0, 0)), Z, True)
          Next
          .G01_XYZ(Trans(New Point4D(XA, Seite, 0, 0)), Z, True)
          .G00_Sicher(False)
        Next
      Next
    End With
  End Sub
  ''' <summary>
  ''' Groove from the top along the edge, DowelSettings.PocketLength long and PocketDepth deep, one
  ''' tool wide and just inside the edge.
  ''' </summary>
  Private Sub Prog_Tasche()
    Dim RT As Double = T_R(PocketTool)
    Dim Y As Double = mathematik.Max(DowelSettings.PocketLength / 2 - RT, 0)
    Dim Richtung As Boolean = True
    With Gcode
      .Object_Start(PocketTool, False, False, "Dowel Pocket", 2, Parent.Name, False)
      .Anfahren(Trans(New Point4D(RT, -Y, 0, 0)), False, False)
      .RapidMoveZ(Parent.Tiefe_Start - 0.5)
      For Each Z In Verteilen(Parent.Tiefe_Start, Parent.Tiefe_Start + DowelSettings.PocketDepth, T_DPP(PocketTool, False, False), False, True)
        Dim L As New Segment2(RT, -Y, RT, Y)
        If Toggle(Richtung) Then L = Umdrehen(L)
        .LinearMoveZ(Z, False)
        .G01(Trans(L), Z, True)
      Next
      .G00_Sicher(False)
    End With
  End Sub
  ''' <summary>
  ''' Hole from the top, DowelSettings.DrillPosition into the material on the axis, down to the
  ''' first slot. A hole wider than the tool is cut in circles.
  ''' </summary>
  Private Sub Prog_Bohrung()
    Dim M As Point4D = Trans(New Point4D(DowelSettings.DrillPosition, 0, 0, 0))
    Dim RK As Double = (DowelSettings.DrillDiameter - T_D(TopTool)) / 2
    Dim ZE As Double = Parent.Tiefe_Start + MatThickness / (mathematik.Max(Stack, 1) + 1)
    With Gcode
      .Object_Start(TopTool, False, True, "Dowel Drill", 2, Parent.Name, False)
      .Anfahren(M, False, False)
      .RapidMoveZ(Parent.Tiefe_Start - 0.5)
      If RK > 0.01 Then
        For Each Z In Verteilen(Parent.Tiefe_Start, ZE, T_DPP(TopTool, False, False), False, True)
          .G23_Kreis(M, RK, 360, False, Z)
        Next
        ' One more circle at the final depth levels the bottom.
        .G23_Kreis(M, RK, 360, False, ZE)
      Else
        .LinearMoveZ(ZE, False)
      End If
      .G00_Sicher(False)
    End With
  End Sub
End Class
End Namespace
