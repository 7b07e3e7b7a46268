' Stand-in for the device programmer window. The programmer itself is not part of this copy: it is
' the main form only when Version.HWProg is True (MyApplication.Designer.vb), which this build
' never is. It only holds the info view that the Testboard module writes to.
Namespace Calleza
Public Class DLG_HW_Prog
    Inherits System.Windows.Forms.Form

    Friend WithEvents HW_CT_Info As New LinkedTextView

    Public Sub New()
        HW_CT_Info.Name = "HW_CT_Info"
        HW_CT_Info.Dock = DockStyle.Fill
        Controls.Add(HW_CT_Info)
        Name = "DLG_HW_Prog"
    End Sub
End Class
End Namespace
