' A message dialog that shows translated or raw text and, by DialogType, an OK, Cancel, Yes/No,
' up-down, single-line or multiline edit, or a countdown-gated OK control. Anzeigen sets the type
' and content and then shows or reuses the form, and _SN lays out the matching controls under the
' content. Keys, button Changed events and forwarded global events all go through Schließen, which
' stores the answer in Yes and hides the form. _VC then clears Info_DLG_OPEN. The NG type starts
' CountdownTimer, and Schließen ignores requests until CountdownSeconds reaches zero.
Namespace Calleza
Public Class DLG_Info
    Inherits DialogBase

    ''' <summary>
    ''' Only started for NG in _SN, and each tick counts CountdownSeconds down.
    ''' </summary>
    Public WithEvents CountdownTimer As New Timer
    Public CountdownSeconds As Int32 = 0

    Public DialogType As InputDialogType = InputDialogType.OK
    Public Yes As Boolean = False

    ''' <summary>
    ''' Once the value from Pre_Dec is zero or below, the timer stops and the OK caption is cleared.
    ''' Until then the caption shows CountdownSeconds / 10 rounded up, so 25 displays 3.
    ''' </summary>
    Private Sub _NT(o As Object, e As System.EventArgs) Handles CountdownTimer.Tick
        If IntHelpers.Pre_Dec(CountdownSeconds, 1) <= 0 Then
            CountdownTimer.Stop()
            IN_OK.Text = ""
        Else
            IN_OK.Text = Math.Ceiling(CountdownSeconds / 10)
            If Visible = False Then
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' P is passed to Ü with M only when M exists as a translation ID. Otherwise M is shown as
    ''' given.
    ''' </summary>
    Public Sub Anzeigen(M As String, Typ As InputDialogType, Modal As Boolean, Optional P() As String = Nothing)

        ' The flag is cleared again in _VC when the dialog hides.
        If ReadAndSetFlag(Info_DLG_OPEN) Then
            Return
        End If

        Tip_Wrapper.Tip_Hide(True)

        Me.DialogType = Typ
        ' The answer is reset so that a dialog hidden without Schließen does not report an earlier
        ' Yes.
        Yes = False

        If Sprache_Basis.ID_Exists(M) Then
            If Typ = InputDialogType.TXT_Multiline Then
                IN_CT.DocumentText = "[t]" & Ü(M, P) & "[]"
            Else
                IN_CT.DocumentText = Ü(M, P)
            End If
        Else
            IN_CT.DocumentText = M
        End If


        ' An already visible dialog keeps its window and is only re-laid out for the new type and
        ' text.
        If Visible Then
            BringToFront()
            _SN()
        ElseIf Modal Then
            ' On a repeat showing Shown does not fire, so _SN is queued to run once the dialog is up.
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf _SN))
            ShowDialog()
        Else
            Show()
            BringToFront()
            _SN()
        End If
    End Sub


    Private Sub _KD(o As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In the multiline type Enter does not close the dialog.
        If e.KeyCode = Keys.Enter AndAlso DialogType <> InputDialogType.TXT_Multiline Then
            Schließen(True)
        End If
        If e.KeyCode = Keys.Escape Then
            Schließen(False)
        End If
        If DialogType = InputDialogType.YN Then
            If e.KeyCode = Keys.Y OrElse e.KeyCode = Keys.J Then
                Schließen(True)
            End If
        End If
        If DialogType = InputDialogType.YN AndAlso e.KeyCode = Keys.N Then
            Schließen(False)
        End If
    End Sub


    ''' <summary>
    ''' The parameter shadows the field, hence Me.Yes. For NG, requests are dropped while
    ''' CountdownSeconds is above zero.
    ''' </summary>
    Public Sub Schließen(Yes As Boolean)
        If CountdownSeconds <= 0 OrElse DialogType <> InputDialogType.NG Then
            Me.Yes = Yes
            Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The answer comes from the ControlText of the button pressed.
    ''' </summary>
    Private Sub _C(e As eInfo) Handles IN_Cancel.Changed, IN_No.Changed, IN_OK.Changed, IN_Yes.Changed
        ' Both checks run, so a text matching both groups ends with Yes False.
        If ContainsAnyOf(e.ControlText, "OK", "Yes") Then Schließen(True)
        If ContainsAnyOf(e.ControlText, "Cancel", "No") Then Schließen(False)
    End Sub
    ''' <summary>
    ''' Registered on Global_Events.Forward in DLG_Info_Load. It follows the same Enter and Escape
    ''' rules as _KD.
    ''' </summary>
    Private Sub _F(e As eInfo)
        If e.EVNT = UiEvent.Key_Enter AndAlso DialogType <> InputDialogType.TXT_Multiline Then
            Schließen(True)
        End If
        If e.EVNT = UiEvent.Key_ESC Then
            Schließen(False)
        End If
    End Sub

    ''' <summary>
    ''' Every control is tagged first and only IN_CT is untagged, then Hide_Tagged runs after
    ''' placement.
    ''' </summary>
    Private Sub _SN() Handles Me.Shown
        ControlFactory.Tag(Me)
        IN_CT.Tag = ""

        If DialogType = InputDialogType.PG Then
            ' The progress type gets a fixed content height rather than a height fitted to the
            ' text.
            IN_CT.Adjust_Height(300 * ScaleFactor)
        Else
            IN_CT.Adjust_Width(IN_CT.Suggest_Width())
            IN_CT.Adjust_Height(IN_CT.Suggest_Height())
        End If

        ' Every placement below starts at this row, two margins under the content.
        Dim Y As Int32 = IN_CT.Bottom + 2 * ControlFactory.Rand() * ScaleFactor

        Select Case DialogType
            Case InputDialogType.OK
                ControlFactory.U(IN_OK, Max(IN_CT.Right - IN_OK.Width, ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            Case InputDialogType.PG
                ControlFactory.U(IN_Cancel, Max(IN_CT.Right - IN_Cancel.Width, ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            Case InputDialogType.YN
                ' Yes is aligned to the content's right edge, but it stays far enough right to fit
                ' No plus two margins. For example, Right 300, both widths 80 and margin 10 give
                ' Yes at 220 and No at 130.
                ControlFactory.U(IN_Yes, Max(IN_CT.Right - IN_Yes.Width, IN_No.Width + 2 * ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ControlFactory.U(IN_No, IN_Yes.Left - IN_No.Width - ControlFactory.Rand(), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
            Case InputDialogType.UD
                ControlFactory.U(IN_OK, Max(IN_CT.Right - IN_OK.Width, IN_UD.Width + 2 * ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ControlFactory.U(IN_UD, IN_OK.Left - IN_UD.Width - ControlFactory.Rand(), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                IN_UD.Highlight()
            Case InputDialogType.TXT
                ControlFactory.U(IN_OK, Max(IN_CT.Right - IN_OK.Width, IN_EDT.Width + 2 * ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ' The edit runs from the left margin to one margin before OK.
                ControlFactory.U(IN_EDT, ControlFactory.Rand(), Y, IN_OK.Left - 2 * ControlFactory.Rand(), -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                IN_EDT.Highlight(Nothing)
            Case InputDialogType.TXT_Multiline
                ' The edit and OK share width W. OK goes on its own row under the edit.
                Dim W As Int32 = Max(IN_EDT_Multi.Suggest_Width(Me), IN_CT.Suggest_Width())
                ControlFactory.U(IN_EDT_Multi, ControlFactory.Rand(), Y, W, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                ControlFactory.U(IN_OK, ControlFactory.Rand(), IN_EDT_Multi.Bottom + ControlFactory.Rand() * ScaleFactor, W, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")

            Case InputDialogType.NG
                ControlFactory.U(IN_OK, Max(IN_CT.Right - IN_OK.Width, ControlFactory.Rand()), Y, -1, -1, TriState.True, TriState.UseDefault, Nothing, Nothing, "NONE")
                Sonstige.Reset(CountdownTimer, 100)
        End Select


        ControlFactory.Hide_Tagged(Me)

        ' The client size is fitted last, after every visible control has its final position.
        ControlFactory.Adjust_ClientSize(Me, True)
    End Sub
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible = False Then Info_DLG_OPEN = False
    End Sub

    Private Sub _P(o As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If IN_EDT.Visible Then
            ' Draws a one-pixel black frame just outside the edit box.
            e.Graphics.DrawRectangle(Pens.Black, IN_EDT.Left - 1, IN_EDT.Top - 1, IN_EDT.Width + 2, IN_EDT.Height + 2)
        End If
    End Sub

    Private Sub DLG_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Global_Events.Forward, AddressOf _F
    End Sub
End Class
End Namespace
