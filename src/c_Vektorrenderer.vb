' Loads a drawing from a DXF file, an SVG file in the SVG folder or a binary resource image into a
' list of styled contours. It then paints them into a Graphics or a new bitmap. Loading records
' the overall bounds in Bereich, which Render uses as the rotation centre. From_DRW also
' normalizes Y against those bounds.
Imports System.Drawing.Drawing2D

Namespace Calleza
Public Class c_Vektorrenderer
	Public Items As New List(Of c_Renderitem)
	Dim Bereich As New BoundingBox
	Private DBG As Boolean = False
	Public Sub New(S As String)
		If S = "" Then Exit Sub
		If File_Ext(S) = "dxf" AndAlso File_Exists(S) Then
			From_DRW(S, False)
			Exit Sub
		End If

		' The name is looked up with a single .svg extension. If no such file exists, it is tried
		' as a resource image.
		Dim File = Dir.SVG & Remove(S, ".svg") & ".svg"
		If File_Exists(File) Then
			From_DRW(File, True)
			Exit Sub
		End If
		Dim BP = IO_funktionen.Get_Res_Img(S)
		If BP Is Nothing = False Then From_ART(BP)
	End Sub
	Public Sub New(F As BinaryFile)
		From_ART(F)
	End Sub

	Private Sub From_ART(F As BinaryFile)
		If F Is Nothing OrElse F.Valid = False Then Exit Sub
		' The first integer gives the item count, and each item reads its own data from F.
		For S = 0 To F.ReadInt - 1
			Dim RI As New c_Renderitem(F)
			Items.Add(RI)
			Bereich.Check(RI.Contour)
		Next
		F.Close()
	End Sub

	Private Sub From_DRW(D As String, SVG As Boolean)
		Dim DXF As New DxfDocument(Nothing)

		If SVG Then
			DXF.SVG_Import(D, True)
			Items = DXF.Render_Items
		Else
			DXF.Import(D)

			For Each Line In DXF.Lines
				Dim RI As New c_Renderinfo With {.C_Line = Color.Black, .W_Line = 2}

				' Layer names are compared upper-cased, so case does not matter. Any other layer
				' keeps the black, width-2 default.
				Select Case DXF.Layers(Line.Layer).Name.ToUpperInvariant
					Case "AXIS"
						RI.C_Line = Color.Yellow
						RI.W_Line = 4
						RI.Dashed = True
					Case "CUT"
						RI.C_Line = Color.Red
						RI.W_Line = 4
					Case "DIMENSION"
						RI.C_Line = Color.Green
					Case "DIMENSION TEXT"
						RI.C_Line = Color_Blau
						RI.W_Line = 4
					Case "SHANK"
						RI.C_Line = Color.Black
					Case "TLS LEVEL"
						RI.C_Line = Color.Magenta
						RI.W_Line = 4
						RI.Dashed = True
				End Select

				Items.Add(New c_Renderitem(New Contour(Line) With {.Type = ContourKind.Engraving}, RI))
			Next
		End If


		' The bounds must cover all items before any item is normalized, because Normalize_Y uses
		' the finished box.
		For Each I In Items
			Bereich.Check(I.Contour)
		Next

		For Each I In Items
			I.Contour.Normalize_Y(Bereich, SVG)
		Next
	End Sub

	Public Function Render_BMP(W As Integer, H As Integer, A As Boolean, Optional R As Double = Nothing, Optional Highlight_From As Integer = 1000, Optional Highlight_To As Integer = 1000) As Bitmap
		If W < 1 OrElse H < 1 Then Return New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
		Dim BMP As New Bitmap(W, H, Imaging.PixelFormat.Format32bppArgb)
		Dim G = BMP_HQ_Graphics(BMP)
		Render(G, H, 1, A, R, Highlight_From, Highlight_To)
		G.Dispose()
		Return BMP
	End Function

	Private Function Get_Farbe(Aktiv As Boolean, Farbe As Color) As Color
		' In the active state, blue lines and fills are drawn red. Other colours pass through
		' unchanged.
		Return PickColor(Aktiv AndAlso Farbe = Color_Blau, Color_Rot, Farbe)
	End Function

	Public Sub Render(G As Graphics, Scale As Double, Line_Scale As Double, Aktiv As Boolean, Optional Rotation As Double = Nothing, Optional Highlight_From As Integer = 1000, Optional Highlight_To As Integer = 1000)
		Dim RM = New Rotation2D(Rotation, Bereich.Mitte)
		For Each I In From X In Items Where X.Info.Dont_Paint = False
			' Works on a copy so that rotation and scaling don't alter the stored contour.
			Dim KC = I.Contour.Copy(False, False)
			For Idx = 0 To KC.Count - 1
				With KC.Points(Idx)
					RM.RotateInPlace(KC.Points(Idx))
					.X *= Scale
					' X and Y both scale by Scale, which is the bitmap height when called from
					' Render_BMP, and Y is flipped. With Scale 100, the point (0.5, 0.25) becomes
					' (50, 75).
					.Y = .Y * -Scale + Scale
				End With
			Next
			With I.Info
				Dim P = m_Paint.Rounded_Pen(Get_Farbe(Aktiv, .C_Line), CInt(.W_Line * Line_Scale))
				If .Dashed Then
					P.DashStyle = DashStyle.Dash
					P.DashPattern = {10, 10}
				End If
				Dim SB As New SolidBrush(Get_Farbe(Aktiv, .C_Fill))
				Dim B As Brush = SB
				' The index counts all items, hidden ones included. Items in the range get the
				' highlight brush for their fill and drill text.
				If IntHelpers.I_Range(Items.IndexOf(I), Highlight_From, Highlight_To) Then B = Brush_Callezarot
				Dim PL = KC.To_Polygon
				If I.Contour.Type = ContourKind.Engraving Then G.DrawLines(P, PL)
				If I.Contour.Type.Contains(ContourKind.Part, ContourKind.Hole) AndAlso .Dont_Fill = False Then G.FillPolygon(B, PL)
				If I.Contour.Type.Contains(ContourKind.Part, ContourKind.Hole) Then G.DrawPolygon(P, PL)
				' Drill contours show their Text centred on the first point.
				If I.Contour.Type = ContourKind.Drill Then
					Dim F = Create_Font(16 * ScaleFactor, "Segoe UI", FontStyle.Bold, Nothing)
					Dim S = G.MeasureString(.Text, F, 1000)
					G.DrawString(.Text, F, B, KC.First.X - S.Width / 2, KC.First.Y - S.Height / 2)
					F.Dispose()
				End If
				P.Dispose()
				SB.Dispose()
			End With
		Next
	End Sub
End Class
End Namespace
