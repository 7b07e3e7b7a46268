' Tells whether the mouse moved between Maus.StartPoint and Maus.EndPoint, against a threshold
' scaled by ScaleFactor.
Namespace Calleza
Public Module m_Maus

	'-----------------------------------------------------------------------------------------------------------------------------------
	Public Function Maus_Bewegt(Optional D As Double = 5) As Boolean

		' With the default D of 5 and a ScaleFactor of 2, a distance over 10 counts as moved, but
		' exactly 10 does not.
		Return SCR_Dist(Maus.StartPoint, Maus.EndPoint) > D * ScaleFactor

	End Function

	'-----------------------------------------------------------------------------------------------------------------------------------
	Public Function Maus_Still(Optional D As Double = 5) As Boolean

		Return Not Maus_Bewegt(D)

	End Function

End Module
End Namespace
