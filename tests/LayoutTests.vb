Imports Calleza

''' <summary>Dialogs laid out by ControlFactory.Grid_Layout, as they are shown.</summary>
Public Class LayoutTests
    <Fact> Public Sub BasicSettingsPlaceEachControlInItsCell()
        ProgramStart.Ensure()
        Dim F As DLG_GE = DefaultForms.Form(Of DLG_GE)()
        ' Moved away from their designer places, so only the layout can put them in their cells.
        For Each C As Control In F.Controls
            C.Location = Point.Empty
        Next
        F.Anzeigen(Nothing, False, False)
        Try
            ' Its layout (Grid_Layout, then Adjust_ClientSize), which runs when it is first shown and on
            ' every change of language.
            GetType(DLG_GE).GetMethod("Trans_Resize", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
            Dim Placed As New List(Of Tuple(Of Control, _Props))
            For Each C As Control In F.Controls
                Dim P As _Props = ControlFactory.Get_Props(CObj(C).LayoutName)
                If C.Visible AndAlso P.X > 0 AndAlso P.Y > 0 Then Placed.Add(Tuple.Create(C, P))
            Next
            Assert.True(Placed.Count >= 30, Placed.Count.ToString)
            For Each A As Tuple(Of Control, _Props) In Placed
                Assert.True(F.ClientRectangle.Contains(A.Item1.Bounds), A.Item1.Name)
                For Each B As Tuple(Of Control, _Props) In Placed
                    If A Is B Then Continue For
                    Dim Pair As String = A.Item1.Name & " / " & B.Item1.Name
                    Assert.False(A.Item1.Bounds.IntersectsWith(B.Item1.Bounds), Pair)
                    ' A cell further right or further down starts after the cells before it end.
                    If A.Item2.X + A.Item2.L - 1 < B.Item2.X Then Assert.True(A.Item1.Right <= B.Item1.Left, Pair)
                    If A.Item2.Y + A.Item2.H - 1 < B.Item2.Y Then Assert.True(A.Item1.Bottom <= B.Item1.Top, Pair)
                    ' Left aligned controls of one column share its left edge, controls of one row its top.
                    If A.Item2.X = B.Item2.X AndAlso A.Item2.Align = Alignment2.L AndAlso B.Item2.Align = Alignment2.L Then Assert.Equal(A.Item1.Left, B.Item1.Left)
                    If A.Item2.Y = B.Item2.Y Then Assert.Equal(A.Item1.Top, B.Item1.Top)
                Next
            Next
        Finally
            F.Visible = False
        End Try
    End Sub

    <Fact> Public Sub StackedSideTabsShowTheirWholeText()
        ProgramStart.Ensure()
        Dim W As mw = DefaultForms.Form(Of mw)()
        Dim B As PictureButton() = {W.MW_BTN_SM_OBJ, W.MW_BTN_SM_DRW, W.MW_BTN_SM_LAYER, W.MW_BTN_SM_FILE}
        ' As Update_MW stacks them beside the selection buttons.
        ControlFactory.Stack_BTNs(B, 100, 50, SelectionScope.OBJ, Integer.MaxValue)
        Try
            ' One column, as wide as its widest text.
            For Each BTN As PictureButton In B
                Assert.True(BTN.Width >= CInt(BTN.Suggest_Width), BTN.Name & " " & BTN.Width)
                Assert.Equal(New Point(100, B(0).Width), New Point(BTN.Left, BTN.Width))
            Next
        Finally
            ControlFactory.U(B, -1, -1, -1, -1, TriState.False)
        End Try
    End Sub

    <Fact> Public Sub DropDownListWindowHoldsTheWholeList()
        ProgramStart.Ensure()
        Dim F As DLG_GE = DefaultForms.Form(Of DLG_GE)()
        Dim L As DropDown2 = F.GE_LST_L_Calleza
        F.Anzeigen(Nothing, False, False)
        Try
            L.Drop_Down()
            ' The pop-up window's inside is as big as the list, so its last row shows whole.
            Assert.Equal(L.ItemList.Size, L.ItemList.Parent.ClientSize)
        Finally
            L.Drop_Up()
            F.Visible = False
        End Try
    End Sub

    <Fact> Public Sub RightAlignedDropDownTextEndsInsideItsBox()
        ProgramStart.Ensure()
        Dim L As New DropDown2 With {.LayoutName = "ALIGN=R", .Font = ControlFactory.Font_Def, .Size = New Size(113, ControlFactory.H_Def()), .Text = "62500Hz"}
        Using B As New Bitmap(L.Width, L.Height)
            L.DrawToBitmap(B, New Rectangle(Point.Empty, B.Size))
            ' The column just inside the box's right border (drawn at Width-2-Height) stays blank.
            Dim X As Integer = L.Width - 3 - L.Height
            For Y As Integer = 1 To L.Height - 2
                Assert.Equal(Color.White.ToArgb, B.GetPixel(X, Y).ToArgb)
            Next
        End Using
    End Sub
End Class
