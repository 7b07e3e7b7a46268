Namespace Calleza
''' <summary>
''' Sets the cutting order of the objects; however the dialog closes, the program returns to
''' selection mode.
''' </summary>
Public Class dlg_Order


    Public Modus As ReferenceFrom = ReferenceFrom.Von_Start
    ''' <summary>The number Von_Start and Von_Ende give the next clicked item.</summary>
    Private Nr As Double


    Private Sub _KD(s As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter and Escape both just close the dialog.
        If e.KeyCode.Contains(Keys.Enter, Keys.Escape) Then
            Close()
        End If
    End Sub

    'schliessen von Außen
    Private Sub _FC(o As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        AM_Start(MachiningMode.Selektieren)

    End Sub
	
    Private Sub _L(o As Object, e As EventArgs) Handles Me.Load
        ' Every load starts at Von_Start, whatever was chosen last time.
        Modus = ReferenceFrom.Von_Start
        Nr = Erste_Nr()
        Update_Btns()
    End Sub
	
    Private Sub _C1(e As eInfo) Handles OR_BTN_To_Start.Changed, OR_BTN_From_Start.Changed, OR_BTN_Auto.Changed, OR_BTN_Fom_End.Changed, OR_BTN_To_End.Changed

        ' The pressed button's ControlText becomes the new mode.
        Modus = e.ControlText.To_E(ReferenceFrom.Von_Start)
        Nr = Erste_Nr()
        Update_Btns()
    End Sub
	
    Private Sub _C2(e As eInfo) Handles OR_BTN_Reset.Changed, OR_BTN_As_Created.Changed, OR_BTN_Optimize.Changed, OR_BTN_OK.Changed

        Select Case e.ControlText
            Case "Reset"
                For Each O In OBJ.Items
                    ' Double.MinValue is written to every object's order.
                    O.Order_Soll = Double.MinValue
                Next
                Nr = Erste_Nr()

            Case "As Created"

                Dim P = 1
                'Einzelne Objekte zuweisen
                For Each O In OBJ.Items.Where(Function(x) x.Is_Insel_Of = -1)
                    ' Objects that are not islands are numbered first, in list order.
                    O.Order_Soll = P.Post_Inc(1, Int32.MaxValue)
                Next
                'Inseln für Einzelnen Objekte zuweisen 
                For Each O In OBJ.Items.Where(Function(x) x.Is_Insel_Of > -1)
                    ' Is_Insel_Of indexes OBJ.Items; this must run after the loop above so islands
                    ' copy their parent's new order.
                    O.Order_Soll = OBJ.Items(O.Is_Insel_Of).Order_Soll
                Next

            Case "Optimize"
                OBJ.Reihenfolgeoptimierung()
                modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
            Case "OK"
                Me.Close()
        End Select
        ' Runs after every button, including OK.
        modul_paint.Neuzeichnen(PreviewOptimization.Normal, "")
		
    End Sub

    Private Function Erste_Nr() As Double
        Return PickDouble(Modus = ReferenceFrom.Von_Ende, OBJ.Items.Where(Function(x) x.Is_Insel_Of = -1).Count, 1)
    End Function
    ''' <summary>
    ''' The order of an item clicked in order mode, as Modus says: from the start 1, 2, 3 …, from
    ''' the end counting down from the number of items, to the start before and to the end after
    ''' all set orders, Auto back to automatic.
    ''' </summary>
    Public Function Next_Order() As Double
        Dim Gesetzt = OBJ.Items.Where(Function(x) x.Order_Soll <> Double.MinValue).Select(Function(x) x.Order_Soll)
        Select Case Modus
            Case ReferenceFrom.Von_Start : Return Nr.Post_Inc()
            Case ReferenceFrom.Von_Ende : Return Nr.Post_Dec()
            Case ReferenceFrom.An_Start : Return Gesetzt.DefaultIfEmpty(2).Min - 1
            Case ReferenceFrom.An_Ende : Return Gesetzt.DefaultIfEmpty(0).Max + 1
            Case Else : Return Double.MinValue
        End Select
    End Function

    Sub Update_Btns()

        ControlFactory.UPD({OR_BTN_To_Start, OR_BTN_From_Start, OR_BTN_Auto, OR_BTN_Fom_End, OR_BTN_To_End}, Modus)
    End Sub
	
    Private Sub _SN() Handles Me.Shown
        ' Grid layout comes first because the widths below use its positions.
        ControlFactory.Grid_Layout(Me, "RS", Nothing)

        ' Two margins fit between three buttons, e.g. a 400 px span with a margin of 5 gives 130
        ' each.
        ControlFactory.Adjust_Width({OR_BTN_Reset, OR_BTN_As_Created, OR_BTN_Optimize}, (OR_BTN_To_End.Right - OR_BTN_To_Start.Left - 2 * ControlFactory.Rand()) / 3) 'setzt alle Buttons gleich breit und passt sie dem Rastermass an
        ' Placed from the neighbour's Right, so widths must already be set.
        ControlFactory.U(OR_BTN_As_Created, OR_BTN_Reset.Right + ControlFactory.Rand(), -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ControlFactory.U(OR_BTN_Optimize, OR_BTN_As_Created.Right + ControlFactory.Rand(), -1, -1, -1, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
		
    End Sub
	
	
End Class
End Namespace
