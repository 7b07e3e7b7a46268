' Imports a font from a DXF template that is named in the settings and looked up in the folder of
' D, opening the template with messages suppressed.
Namespace Calleza
Module m_Font_Import

    Public Sub Font_Import(ByVal D As String, ByVal S As c_Setting)

        D = File_Dir(D) & S.ReadString("Template")

        DebugPrint(D, "", "", "", "", "", "", "", "", "", "", "")
        If Not File_Exists(D) Then MsgBox("Template File """ & D & """ not found...") : Exit Sub


        MessageDialog.Suppress_MSG = True
        mw.Open_File(D, False, False, False, False)
        MessageDialog.Suppress_MSG = False
        ' Italic is passed through Tan, so the setting is an angle that becomes a slant factor.
        DXF.Extract_Font(S.ReadString("Name"), S.ReadDouble("Grid"), S.ReadString("Font Layer"), S.ReadString("Boundary Layer"), S.ReadDouble("Kerning"), Tan(S.ReadDouble("Italic")), S.ReadDouble("Space"), S.ReadBool("Monospace"))
    End Sub

End Module
End Namespace
