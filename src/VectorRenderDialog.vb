' Shows two rows of colour swatches and a line-width control for the selected objects. Row 0 sets
' the line colour and row 1 the fill colour. Each change updates the objects' render info, writes
' the selection to Temp.art in the cache folder and redraws the preview. Save writes the same data
' to a file the user picks.
Namespace Calleza
    Public Class VectorRenderDialog : Inherits DialogBase
        ''' <summary>
        ''' Swatch column k takes its colour from entry k, so the palette's length sets the number
        ''' of columns.
        ''' </summary>
        Public Farben() As Color = {Color_Blau, Color.FromArgb(30, 144, 254), Color.Black, Color.DimGray, Color.DarkGray, Color.LightGray, Color.White, Color.Firebrick, Color.Crimson, Color.Red, Color.OrangeRed, Color.DarkGoldenrod, Color.Gold, Color.Yellow, Color.ForestGreen, Color.LimeGreen, Color.Lime, Color.GreenYellow, Color.Blue, Color.RoyalBlue, Color.SteelBlue, Color.CornflowerBlue, Color.SkyBlue}
        Private Sub _SN() Handles MyBase.Shown
            VR_ud_Linewidth.Value = 1
            Grid_Layout(ButtonPanel, "Resize", Nothing)
            U(ButtonPanel, Rand(), 10 + 44 * ScaleFactor, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
            Adjust_ClientSize(Me, False)
        End Sub
        Private Sub L(ByVal o As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            For k = 0 To UBound(Farben)
                For n As Integer = 0 To 1
                    Dim pic As New Windows.Forms.PictureBox
                    ' The tag holds "row;column", for example "1;5" for the fill swatch of colour
                    ' 5.
                    pic.Tag = n & ";" & k
                    pic.Size = New System.Drawing.Size(20 * ScaleFactor, 20 * ScaleFactor)
                    ' Each 20-pixel swatch sits on a 22-pixel pitch, which leaves a 2-pixel gap;
                    ' at scale 1 the rows start at y 5 and 27.
                    pic.Location = New System.Drawing.Point(5 + k * 22 * ScaleFactor, 5 + n * 22 * ScaleFactor)
                    pic.BackColor = Farben(k)
                    pic.BorderStyle = BorderStyle.FixedSingle
                    AddHandler pic.Click, AddressOf Color_Change
                    Me.Controls.Add(pic)
                Next
            Next
        End Sub
        Private Sub Color_Change(ByVal O As Object, ByVal E As System.EventArgs)
            Dim ST$ = O.Tag.ToString

            ' For tag "1;5", row 1 is not 0, so Line is False and C_Fill becomes Farben(5); the
            ' width argument of -1 leaves the line width unchanged.
            Update_Renderinfo(SplitPartAsDouble(ST, 0, ";"c, 0) = 0, SplitPartAsDouble(ST, 1, ";"c, 0), -1)
            Neuzeichnen(PreviewOptimization.Normal, "")
        End Sub
        Private Sub LW_Change() Handles VR_ud_Linewidth.Changed
            Update_Renderinfo(True, -1, VR_ud_Linewidth.Value)
            Neuzeichnen(PreviewOptimization.Normal, "")
        End Sub
        Private Sub Save() Handles VR_btn_Save.Click
            If DLG_Save(FileFormat.ART, AppPaths.Dir.Projects, "", "", Nothing) Then
                Save_Vectorimage(D_Save.FileName)
            End If
        End Sub
        Private Sub Set_Back(ByVal e As eInfo) Handles VR_btn_Back.Changed
            For n As Integer = 0 To OBJ.Items.Count - 1
                If OBJ.Items(n).Selected Then
                    OBJ.Move_2_End(n)
                End If
            Next
        End Sub
        ''' <summary>
        ''' An Index or Width of -1 means that value is left unchanged.
        ''' </summary>
        Public Sub Update_Renderinfo(ByVal Line As Boolean, ByVal Index As Integer, ByVal Width As Double)
            For Each I In OBJ.SEL_Items
                With I.Render
                    If Line AndAlso Index <> -1 Then .C_Line = Farben(Index)
                    If Not Line AndAlso Index <> -1 Then .C_Fill = Farben(Index)
                    If Width <> -1 Then .W_Line = Width
                End With
            Next
            Save_Vectorimage(AppPaths.Dir.Cache & "\" & "Temp.art")
        End Sub
        Public Sub Save_Vectorimage(ByVal Datei$)
            Dim BF As New BinaryFile(Datei$, False, False, True, True)
            With BF
                Dim MM As New BoundingBox

                For Each I In OBJ.SEL_Items
                    MM.Check(I.Outline)
                Next

                ' The stored count is the selection size minus one; for example, three selected
                ' items store 2.
                .IOInt(OBJ.Count_Selected - 1)
                For Each I In OBJ.SEL_Items
                    If (New BoundingBox(I.Outline, True)).Size <> MM.Size Then
                        I.Render.LoadFrom(BF)
                        .IOByte(I.Kind)
                        With I.Outline.Copy(False, False)
                            ' The copy is shifted by the negated minimum corner of the combined
                            ' box and scaled by 100 over its height, so a box 25 units high uses a
                            ' factor of 4.
                            .T_Shift_Scale(-MM.MinCorner, 100 / MM.Size.Y)
                            .Simplify_2_Bogen(0.01).Serialize(BF, False, True)
                        End With
                    End If
                Next

                .Close()
            End With
        End Sub
    End Class
End Namespace
