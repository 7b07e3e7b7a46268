' Turns an image reference into a bitmap through c_Vektorrenderer and keeps the result for each
' combination of arguments.
Namespace Calleza
Public Module Renderhelper
	Public Pic_Cache As New Dictionary(Of String, Bitmap)

	Public Function Render_BMP(P As String, W As Integer, H As Integer, Optional A As Boolean = False, Optional R As Double = Nothing, Optional E As Boolean = True) As Bitmap
		If P Is Nothing OrElse P = "" Then Return New Bitmap(1, 1)
		' The key uses R as it was passed, before it is replaced from the path. Every caller with
		' the same key gets the same Bitmap object.
		Dim Key = Verketten({P, CStr(W), CStr(H), ToYesNoLetter(A), CStr(R), ToYesNoLetter(E)}, ";", True, 0, -1)
		If Pic_Cache.ContainsKey(Key) Then Return Pic_Cache(Key)
		R = SplitPartAsDouble(P, 1, ";"c, R)
		Dim BMP = New c_Vektorrenderer(Bis_First(P, ";"c, False)).Render_BMP(W, H, A, R, 1000, 1000)
		If E = False Then BMP = Desaturate_and_Lighten(BMP, True)
		Pic_Cache.Add(Key, BMP)
		' Once more than 500 entries exist, the whole cache is emptied, not just the oldest
		' entries.
		If Pic_Cache.Count > 500 Then Pic_Cache.Clear()
		Return BMP
	End Function
End Module
End Namespace
