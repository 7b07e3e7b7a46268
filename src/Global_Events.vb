' Serves as a shared broadcast point: each Shared event is raised only by its matching Send_
' method, so any code can notify every subscriber without a reference to it. Handlers run
' synchronously on the caller's thread, and raising with no subscribers does nothing.
Namespace Calleza
Public Class Global_Events


	Public Shared Event Forward(E As eInfo)


	''' <summary>
	''' Wraps the sender and UI event in a new eInfo before raising Forward; the overload below
	''' passes an existing eInfo unchanged.
	''' </summary>
	Public Shared Sub Send_Forward(C As Object, E As UiEvent)

		RaiseEvent Forward(New eInfo(C, E))

	End Sub


	Public Shared Sub Send_Forward(E As eInfo)

		RaiseEvent Forward(E)

	End Sub

	Public Shared Event Tool_List_Size_Change()

	Public Shared Sub Send_Tool_List_Size_Change()

		RaiseEvent Tool_List_Size_Change()

	End Sub

	Public Shared Event Tool_Change()

	Public Shared Sub Send_Tool_Change()

		RaiseEvent Tool_Change()

	End Sub

	Public Shared Event Unit_Change()

	Public Shared Sub Send_Unit_Change()

		RaiseEvent Unit_Change()

	End Sub

	Public Shared Event Translate()

	Public Shared Sub Send_Translate()

		RaiseEvent Translate()

	End Sub


	Public Shared Event Drop_Up()

	Public Shared Sub Send_Drop_Up()

		RaiseEvent Drop_Up()

	End Sub


	Public Shared Event Change(e As eInfo)

	Public Shared Sub Send_Change(e As eInfo)

		RaiseEvent Change(e)

	End Sub

End Class
End Namespace
