' Picture chooser dialog: on load it adds one 80x80 button per fixed name and per SVG file found
' in the top level of the SVG folder, placing them in a grid with the import button below.
' Choosing closes the dialog by hiding it with SelectedPicture set, either from a global Change
' event raised by one of its prefixed buttons or after importing a new SVG file. The global
' handler is attached only while the dialog is visible.
Namespace Calleza
Public Class SvgPictureDialog
    Inherits DialogBase

    Public SelectedPicture As String = ""
    Public IdPrefix As String = "BS_"


    Private Sub _L() Handles Me.Load
        Dim SX As Integer = 1
        Dim SY As Integer = 1
        Dim Liste As New List(Of String) From {"None", "", "Spindle", "Compressor", "Clamp", "Cylinder", "Flood", "Light", "Mist", "Vac", "Ventil", "Toolchange"}
        Liste.AddRange(List_Files(AppPaths.Dir.SVG, "*.svg", False, False, IO.SearchOption.TopDirectoryOnly))

        For Each F As String In Liste
            Dim BASS = New PictureButton(IdPrefix & F, F, "", New Size(80, 80), "X=" & IntHelpers.Post_Inc(SX, 1, Integer.MaxValue) & ";Y=" & SY & ";NO_TEXT;NO_TIP", F, SY, Me)
            ' The first row wraps once SX reaches 3, and later rows wrap once SX exceeds 5.
            If (SX = 3 AndAlso SY = 1) OrElse SX > 5 Then SX = 1 : SY += 1
        Next
        Btn_Add_SVG_Pic.LYO = "X=1;Y=" & SY + 1 & ";L=5"
        ' Removing before adding keeps the handler from being attached twice.
        RemoveHandler Global_Events.Change, AddressOf _C
        AddHandler Global_Events.Change, AddressOf _C
    End Sub


    Private Sub _VC() Handles Me.VisibleChanged
        RemoveHandler Global_Events.Change, AddressOf _C
        If Me.Visible Then AddHandler Global_Events.Change, AddressOf _C
    End Sub


    Private Sub _SN() Handles Me.Shown
        Grid_Layout(Me, "RS", Nothing)
    End Sub


    Private Sub _C(E As eInfo)
        ' Only events whose name carries this dialog's prefix are handled; the event's ControlText
        ' becomes the selection.
        If E.Name.StartsWith(IdPrefix) Then
            SelectedPicture = E.ControlText
            Me.Visible = False
        End If
    End Sub


    Private Sub Add(E As eInfo) Handles Btn_Add_SVG_Pic.Changed
        Const IDD = FileFormat.SVG
        Dim FN As String = ""
        If DLG_Open(IDD, FN, "", Me, False) Then
            ' The chosen file is copied into the SVG folder, and the selection becomes its file
            ' name as returned by File_Name.
            File_Copy(D_Open.FileName, AppPaths.Dir.SVG & "\" & File_Name_Ext(D_Open.FileName))
            SelectedPicture = File_Name(D_Open.FileName)
            Me.Visible = False
        End If
    End Sub
End Class
End Namespace
