Namespace Calleza
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DLG_TE
    Inherits DialogBase

    ''' <summary>
    ''' Driven by IS_Locked: it is restarted while the library is locked and stopped once it is not.
    ''' </summary>
    Friend WithEvents T_Lock As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Starts at 10. IS_Locked overwrites it with 4 each time it finds the library locked.
    ''' </summary>
    Dim Lockflash As Integer = 10

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TE_L_IT_D1 As LabelControl
    Friend WithEvents TE_L_OT_D2 As LabelControl
    Friend WithEvents TE_L_Pitch As LabelControl
    Friend WithEvents TE_L_Step_Height As LabelControl
    Friend WithEvents TE_L_T_Osc As LabelControl
    Friend WithEvents TE_L_T_Width As LabelControl
    Friend WithEvents TE_L_T_Stepover As LabelControl
    Friend WithEvents TE_L_Stepover As LabelControl
    Friend WithEvents TE_L_SDR_SD As LabelControl
    Friend WithEvents TE_L_SDR_Vc As LabelControl
    Friend WithEvents TE_L_Rpm As LabelControl
    Friend WithEvents TE_L_Fz As LabelControl
    Friend WithEvents TE_L_F As LabelControl
    Friend WithEvents TE_L_Plunge_Angle As LabelControl
    Friend WithEvents TE_L_Dpp As LabelControl
    Friend WithEvents TE_LBL_Number As LabelControl
    Friend WithEvents TE_L_Name As LabelControl
    Friend WithEvents TE_V_Peck As NumericUpDownControl
    Friend WithEvents TE_L_Peck As LabelControl
    Friend WithEvents TE_L_TH_Finish As LabelControl
    Friend WithEvents TE_V_TH_Finish As NumericUpDownControl
    Friend WithEvents TE_L_TH_Starts As LabelControl
    Friend WithEvents TE_V_TH_Starts As NumericUpDownControl
    Friend WithEvents TE_C_Round_Tabs As ImageCheckBox
    Friend WithEvents TE_L_Lead_In As LabelControl
    Friend WithEvents TE_V_Lead_In As NumericUpDownControl
    Friend WithEvents TE_L_Pierce_Time As LabelControl
    Friend WithEvents TE_V_Pierce_Time As NumericUpDownControl
    Friend WithEvents TE_B_T_T_Slot As PictureButton
    Friend WithEvents TE_L_Z_Shift As LabelControl
    Friend WithEvents TE_V_Z_Shift As NumericUpDownControl
    Friend WithEvents TE_L_LOC As LabelControl
    Friend WithEvents TE_V_LOC As NumericUpDownControl
    Friend WithEvents TE_L_Z_Wiggle As LabelControl
    Friend WithEvents TE_V_Z_Wiggle As NumericUpDownControl
    Friend WithEvents TE_L_Center_Dia As LabelControl
    Friend WithEvents TE_V_Center_Dia As NumericUpDownControl
    Friend WithEvents TE_B_T_Obenunten As PictureButton
    Friend WithEvents TE_L_TDH As LabelControl
    Friend WithEvents TE_V_TDH As NumericUpDownControl
    Friend WithEvents TE_C_TDT As ImageCheckBox
    Friend WithEvents TE_C_TDD As ImageCheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load can fire more than once on the same instance, so each handler is first removed and then
    ''' added. That leaves exactly one subscription to each program-wide event. RemoveHandler on a
    ''' handler that is not attached does nothing, so the first load is fine too.
    ''' </summary>
    Private Sub AttachGlobalEvents() Handles Me.Load
        RemoveHandler Global_Events.Change, AddressOf _C
        RemoveHandler Global_Events.Forward, AddressOf _F
        AddHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Forward, AddressOf _F
    End Sub

    ''' <summary>
    ''' Returns TLS.Locked. As a side effect it starts or stops the lock indication, so every caller
    ''' that checks the lock also updates what the user sees.
    ''' </summary>
    Private Function IS_Locked() As Boolean
        If TLS.Locked Then
            ' This is set to 4 on every locked call, not added to, so repeated checks while locked
            ' restart the same count rather than lengthening it.
            Lockflash = 4
            ' Reset runs on every locked call, so a new check restarts T_Lock even if it is
            ' already running.
            Reset(T_Lock, 80)
            Return True
        Else
            ' Stopping first means no further Tick event from T_Lock runs after the button below
            ' has been set.
            T_Lock.Stop()
            ' This runs on every unlocked call, not just after a flash, so TE_B_Locked is set the
            ' same way whether or not T_Lock was running.
            ControlFactory.U(TE_B_Locked, -1, -1, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            Return False
        End If
    End Function

End Class
End Namespace
