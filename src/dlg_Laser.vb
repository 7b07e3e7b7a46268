' Loads an image file, shows a processed preview of it, and collects engraving settings before a
' laser program is generated. Anzeigen must run first, because it sets BMP and Laser_File, which
' the size handler and OK both use. Width and length stay tied to the image's aspect ratio. OK
' builds the engraver object, sets the zero point and then starts programming.
Imports System.Drawing.Drawing2D

Namespace Calleza
Public Class dlg_Laser
    Private BMP As Bitmap
    Public Laser_File As String

	Public Sub Anzeigen(Optional Datei As String = "")
		' A missing file or a failed load returns before the dialog is shown.
		If Not IO_funktionen.File_Exists(Datei) Then
			Return
		End If

		Laser_File = Datei
		Try
			BMP = Bitmap.FromFile(Laser_File)
		Catch ex As Exception
			Return
		End Try
		BMP = Bitmapfunktionen.Desaturate_and_Lighten(BMP, False)
		LA_img_Preview.Picture = Bitmapfunktionen.BMP_Copy(BMP, LA_img_Preview.Width, LA_img_Preview.Height, InterpolationMode.HighQualityBicubic, False)
        LA_img_Preview.Refresh()

		' Width starts at 100 and length follows the image ratio, so a 400x200 image gives 100 by
		' 50.
		ControlFactory.Set_UD_Values({LA_ud_Width, LA_UD_Length}, {100, 100 * (BMP.Height / BMP.Width)})

		LA_lst_Dir.Set_Index(0)
		LA_lst_Zero.Set_Index(0)

		MyBase.Anzeigen(My.Forms.mw, False, False)
	End Sub

	Private Sub _C(e As eInfo) Handles LA_UD_Length.Changed, LA_btn_Prog.Changed, LA_btn_Cancel.Changed, LA_ud_Width.Changed
		Select Case e.ControlText
			Case "Prog"
				OK()
			Case "Cancel"
				Close()
			Case "W"
				' Editing either size recomputes the other from the image ratio, which keeps the
				' proportions fixed.
				LA_UD_Length.Value = LA_ud_Width.Value * (BMP.Height / BMP.Width)
			Case "H"
				LA_ud_Width.Value = LA_UD_Length.Value * (BMP.Width / BMP.Height)
		End Select
	End Sub

	Private Sub dlg_Laser_Shown() Handles Me.Shown
        ControlFactory.Grid_Layout(Me, "RS", Nothing)
	End Sub

	Private Sub OK()
        Laserengraver = New c_Laserengraver(Laser_File, LA_ud_Width.Value, LA_UD_Length.Value, LA_ud_Feed.Value, LA_ud_Grid.Value, LA_ud_Acc_Dist.Value, LA_ud_P_Min.Value, LA_ud_P_Max.Value, LA_ud_L_Min.Value, LA_ud_L_Max.Value, LA_lst_Dir.Selected_Index, LA_chk_Strict.Checked)
        Close()

		' Index 0 puts the zero point at the origin. Any other choice puts it at the centre of the
		' engraved area, so 100 by 50 gives (50, 25).
		If LA_lst_Zero.Selected_Index = 0 Then
            Nullpunkt = New _Punkt.Point4D
        Else
            Nullpunkt = New _Punkt.Point4D(LA_ud_Width.Value / 2, LA_UD_Length.Value / 2, 0, 0)
        End If

        Programmieren(False, False, False)
    End Sub
End Class
End Namespace
