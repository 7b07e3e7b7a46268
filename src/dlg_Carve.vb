' Loads a bitmap and shows it as a scaled preview, then lets the user set a target width and
' length that keep the image's aspect ratio. On OK, the dialog starts a new DXF drawing containing
' a rectangle of that size. It then pads the bitmap with a white border and asks the colour matrix
' for pixel layers until it returns Nothing. For each layer, traced contours are carved in both
' directions, and the new objects are selected and grouped. Anzeigen must run before OK, because
' it sets W, H and BMP.
Imports Calleza.mathematik
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Namespace Calleza
Public Class dlg_Carve

	''' <summary>
	''' Padding in pixels added on every side before tracing; Carve passes it to T_Carvescale to
	''' shift coordinates back.
	''' </summary>
	Dim BMP_Border As Integer = 5
	Dim W As Integer = 0
	Dim H As Integer = 0
	Dim Farben As c_Colormatrix
	Dim BMP As Bitmap = Nothing


	Public Overloads Sub Anzeigen(ByVal D As String)

		BMP = BMP_Load(D)
		W = BMP.Width
		H = BMP.Height

		' The default length follows the aspect ratio: a 400x200 image gives width 100 and length
		' 50.
		ControlFactory.Set_UD_Values({CA_UD_W, CA_UD_L, CA_UD_Max_W}, {100, 100 * (H / W), Tool_Wrapper.T_D("")}) 'Höhe und Größe anpassen
		Anzeigen(mw, False, False)
		Farben = New c_Colormatrix(BMP)
		If Farben.Colorcount > 16 Then MessageDialog.MSG("MSG_Carve_Colorcount", {CStr(Farben.Colorcount)}, True)

		'Bild einpassen:
		CA_PIC_Preview.Picture = BMP_Copy(BMP, CA_PIC_Preview.Width, CA_PIC_Preview.Height, InterpolationMode.HighQualityBicubic, False)
		CA_PIC_Preview.Refresh()
	End Sub

	Private Sub _C(ByVal e As eInfo) Handles CA_BTN_OK.Changed, CA_BTN_Cancel.Changed, CA_UD_W.Changed, CA_UD_L.Changed
		Select Case e.ControlText
			Case "OK" : OK()
			Case "Cancel" : Me.Close()
			' Each spinner's change recomputes the other, so the ratio holds whichever one is
			' edited.
			Case "W" : CA_UD_L.Value = CA_UD_W.Value * (H / W)
			Case "L" : CA_UD_W.Value = CA_UD_L.Value * (W / H)
		End Select
	End Sub
	Private Sub OK()

		' F is drawing units per pixel (width 100 over 400 px gives 0.25), so Max_W converts the
		' maximum width into pixels: 2 / 0.25 = 8.
		Dim F As Double = CA_UD_W.Value / W
		Dim Max_W As Double = CA_UD_Max_W.Value / F

		mw.PM_Start(PathMode.DXF)
		DXF = New DxfDocument(Nothing)
		DXF.Layer = DXF.Add_Layer("Bitmapcarve", Nothing, 0)
		DXF.Create_Rectangle(0, 0, 0, CA_UD_W.Value, CA_UD_L.Value)
		DXF.Import_Abschließen(False)
		mw.Anzeige_Scale(New BoundingBox(New _Punkt.Point4D() {New _Punkt.Point4D, New _Punkt.Point4D(CA_UD_W.Value, CA_UD_L.Value, 0, 0)}), 0.75)
		Me.Close()
		mw.Refresh()

		Cursor.Current = Cursors.WaitCursor

		Dim BMP As Bitmap
		Dim BMP_DB As PocketRasterizer
		Dim C As Integer

		'Aktuelles Array erstellen:
		BMP = New Bitmap(W + 2 * BMP_Border, H + 2 * BMP_Border, PixelFormat.Format24bppRgb)
		Dim GRA As Graphics = BMP_Graphics(BMP, InterpolationMode.NearestNeighbor, SmoothingMode.None, CompositingQuality.Invalid, TextRenderingHint.ClearTypeGridFit)
		GRA.FillRectangle(Brushes.White, 0, 0, BMP.Width, BMP.Height)
		GRA.DrawImage(Me.BMP, BMP_Border, BMP_Border, W, H)
		GRA.Dispose()
		Farben = New c_Colormatrix(BMP)

		BMP_DB = Farben.Return_BMP
		Do Until BMP_DB Is Nothing
			Dim S As Integer
			' Item count before this layer, so that only the items it adds are selected
			' afterwards.
			S = OBJ.Items.Count
			Dim Ks As New List(Of Contour)
			For Each T In BMP_DB.Trace(BMP_DB.Get_Randpixelliste(EdgePolicy.Empty, True), 0)
				' Contours of 20 points or fewer are dropped; the rest are simplified before
				' carving.
				If T.Count > 20 Then Ks.Add(T.Simplify(2, True))
			Next

			For Each K In Ks
				' Escape ends all layers; the cursor reset after the loop still runs.
				If KEY_P(Keys.Escape, True, False) Then Exit Do
				Carve(K, Ks, BMP_DB, F, H, Max_W)
				Carve(K.Umdrehen, Ks, BMP_DB, F, H, Max_W)
			Next
			For C = S To OBJ.Items.Count - 1
				OBJ.Items(C).Selected = True
			Next
			GRP_Selected()
			' With this box checked, only the first layer from Return_BMP is carved.
			If CA_CHK_Maincolor.Checked Then Exit Sub
			BMP_DB = Farben.Return_BMP
		Loop

		Cursor.Current = Cursors.Default
		AM_Start(MachiningMode.Selektieren)
	End Sub

	Private Sub Carve(ByVal Item As Contour, ByVal Begrenzungen As List(Of Contour), ByVal Abbild As PocketRasterizer, ByVal Skalierung As Double, ByVal Height As Double, ByVal Width As Double)
		Dim I As Integer
		Dim C As New c_Carve

		Dim U As Contour = C.Carve(Item, Width, 0.05 / Skalierung, Begrenzungen, False, Nothing)

		' The step is about a hundredth of the point count, clamped to 1–100: 5000 points step by
		' 50. If any sampled point has G_Safe value 0, the result is discarded.
		For I = 0 To U.Count - 1 Step Clamp(U.Count / 100, 1, 100)
			If Abbild.G_Safe(U.Points(I).X, U.Points(I).Y) = 0 Then Exit Sub
		Next

		' Maps pixel coordinates back to drawing units, removing the border offset.
		U.T_Carvescale(Skalierung, Height, BMP_Border)

		OBJ.Neu(U, ContourKind.Carve, 0, True, False, Double.MinValue, "")

		' Redraws at most about every half second while carving.
		If Last_Repaint.Sekunden > 0.5 Then Neuzeichnen(PreviewOptimization.Normal, "")

	End Sub

	Private Sub _SN() Handles MyBase.Shown
		ControlFactory.Grid_Layout(CA_pnl_1, "RS", Nothing)
		' Places both panels right-aligned under the preview, one below the other.
		ControlFactory.U(CA_pnl_1, CA_PIC_Preview.Right - CA_pnl_1.Width, CA_PIC_Preview.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

		ControlFactory.Grid_Layout(CA_pnl_2, "RS", Nothing)
		ControlFactory.U(CA_pnl_2, CA_PIC_Preview.Right - CA_pnl_2.Width, CA_pnl_1.Bottom, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")

		ControlFactory.Adjust_ClientSize(Me, False)
	End Sub

End Class
End Namespace
