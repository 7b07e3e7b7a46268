' Sets up a rotation-body machining dialog and keeps its object in step with the inputs. On
' becoming visible, the dialog seeds its numeric inputs from tool values and builds a new rotation
' body. If that body is valid, it starts the path mode and pushes all inputs into it. Each global
' change event that EV_Filter lets through repeats that push.
Namespace Calleza
Public Class RotaDialog

    Private Sub _SN() Handles MyBase.VisibleChanged

        If Me.Visible Then

            ControlFactory.Grid_Layout(MainPanel, "RS", Nothing)
            ControlFactory.Adjust_ClientSize(Me, False)

            Dim DD As DropDown2 : For Each DD In {RightToolList, FrontToolList} : DD.Set_Tag_S(TLS.Tool) : Next

            ' The roughing allowance is a tenth of the T_D value, so 10 gives 1.
            RO_UD_Zugabe_R.Value = Tool_Wrapper.T_D("") * 0.1
            RO_UD_Zugabe_F.Value = 0

            RO_UD_Z_Step_R.Value = Tool_Wrapper.T_DPP("", False, False)
            RO_UD_Z_Step_F.Value = Tool_Wrapper.T_Step_Height("")

            RO_UD_D_Min.Value = Tool_Wrapper.T_D("") * 0.25
            RO_UD_Z_Add.Value = 0

            Rota = New c_Rotationskörper

            If Rota.Valid Then

                ' Outer radius plus twice the finish radius, doubled to a diameter: 20 and 1 give
                ' 44.
                RO_UD_D_Max.Value = (Rota.OuterRadius + Rota.FinishRadius * 2) * 2
                DepthLimitUpDown.Value = Rota.Tiefe

                ControlFactory.Grid_Layout(MainPanel, "RS", Nothing)
                ControlFactory.Adjust_ClientSize(Me, False)

                mw.PM_Start(PathMode.Rotationskörper)

                '-----------------------------------------------

                Aktualisieren()

            End If

        End If

    End Sub

    Private Sub Aktualisieren()

        With Rota
            .RoughTool = RightToolList.Selected_Tag_S() : .FinishTool = FrontToolList.Selected_Tag_S()
            ' Both diameter inputs are halved into radii, undoing the doubling above.
            .Aktualisieren(RO_UD_Zugabe_R.Value, RO_UD_Zugabe_F.Value, RO_UD_Z_Step_R.Value, RO_UD_Z_Step_F.Value, RO_UD_D_Min.Value / 2, RO_UD_D_Max.Value / 2, DepthLimitUpDown.Value, RO_UD_Z_Add.Value)
        End With

    End Sub

    Private Sub _C(E As eInfo)

        ' Events for which EV_Filter returns True are ignored.
        If EV_Filter(E, "RO_") Then Exit Sub

        If Strings.Gleich(E.Name, "RO_BTN_Prog") Then
            Programming.Programmieren(True, False, False)
        End If

        Aktualisieren()

    End Sub

    Private Sub _L() Handles MyBase.Load
        ' Removing the handler before adding it keeps it from being registered twice.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub

End Class
End Namespace
