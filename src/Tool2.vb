' Holds a tool as an ordered list of parameter sets. The first set is the base and stores the
' tool's name, number, type and lock flag. Later named sets hold values for properties that TP
' does not mark as base. Lookups fall back to the base: Get_PS does so for unknown names,
' Selected_PS when TLS.ActiveParamSet is empty or unknown, and Relevant_PS for base-marked
' properties. Load both reads and writes a BinaryFile in one fixed order. Base_PS uses
' Items.First, so Items must be non-empty before most members run, and the parameterless
' constructor leaves it empty.
Option Explicit On
Option Strict On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace Calleza
Public Class Tool2
    ''' <summary>
    ''' Add_IMG scales this so its longer side is 250 pixels, Copy clones the bitmap, and Load
    ''' passes it through I_IMG after the sets.
    ''' </summary>
    Public Image As Bitmap = Nothing
    Public Is_Leftover As Boolean = False
    ''' <summary>
    ''' Index 0 is the base set, which Base_PS, Copy and Load all rely on.
    ''' </summary>
    Public Items As New List(Of ParameterSet)

#Region " PS-Stuff "
    ''' <summary>
    ''' Names are compared with Strings.Gleich, so a duplicate name adds nothing, and each new set
    ''' gets the base set as its base.
    ''' </summary>
    Public Sub PS_Add(ByVal S As String)
        If Not PS_Exists(S) Then Items.Add(New ParameterSet(Base_PS, S))
    End Sub
    ''' <summary>
    ''' When Alt is not found, Get_PS returns the base, and the DEF_PS check keeps the base from
    ''' being renamed. An empty Alt renames the selected set.
    ''' </summary>
    Public Sub PS_Rename(ByVal S As String, ByVal Alt As String)
        If Not PS_Exists(S) Then
            If Get_PS(Alt).Name <> "DEF_PS" Then Get_PS(Alt).Name = S
        End If
    End Sub
    Public Sub PS_Delete(ByVal S As String)
        Items.RemoveAll(Function(ByVal x As ParameterSet) Strings.Gleich(x.Name, S))
    End Sub
    ''' <summary>
    ''' For every property not marked as base, a Double.MinValue in this set is replaced with the
    ''' base set's value, so the set carries its own number.
    ''' </summary>
    Public Sub PS_Decouple(ByVal S As String)
        If Not PS_Exists(S) Then Exit Sub
        Dim X As ParameterSet = Get_PS(S)
        ' The base has no base of its own to take values from.
        If X.Is_Base Then Exit Sub
        Dim _B As ParameterSet = Base_PS()
        For P As ToolProperty = ToolProperty.None To ToolProperty.Last
            If Not TP(CInt(P)).Is_Base Then
                If X.Items(P).Number = Double.MinValue Then
                    X.Items(P).Number = _B.Items(P).Number
                End If
            End If
        Next P
    End Sub
    Public Function PS_List() As List(Of String)
        Dim L As New List(Of String)
        For Each X As ParameterSet In Items
            L.Add(X.Name)
        Next
        Return L
    End Function
    Public Function PS_Exists(ByVal S As String) As Boolean
        Return (Items.Any(Function(ByVal x As ParameterSet) Strings.Gleich(x.Name, S)))
    End Function
    ''' <summary>
    ''' For example, if TP marks Suitability as base, the value is read from and written to the base
    ''' set, whatever set is active.
    ''' </summary>
    Public Function Relevant_PS(ByVal E As ToolProperty) As ParameterSet
        If TP(CInt(E)).Is_Base Then
            Return Base_PS()
        Else
            Return Selected_PS()
        End If
    End Function
    Public Function Selected_PS() As ParameterSet
        ' A stale or empty active name falls back to the base instead of failing.
        If TLS.ActiveParamSet <> "" AndAlso Items.Any(Function(ByVal x As ParameterSet) Strings.Gleich(x.Name, TLS.ActiveParamSet)) Then
            Return Get_PS(TLS.ActiveParamSet)
        Else
            Return Base_PS()
        End If
    End Function
    Public Function Base_PS() As ParameterSet
        Return Items.First
    End Function
    ''' <summary>
    ''' The result is Nothing only if Items holds no set whose name matches "DEF_PS" under Gleich,
    ''' because every miss falls back to Selected_PS or Base_PS.
    ''' </summary>
    Public Function Get_PS(ByVal S As String) As ParameterSet
        If S = "" Then
            Return Selected_PS()
        Else
            Dim Found As ParameterSet = Items.Find(Function(ByVal x As ParameterSet) Strings.Gleich(x.Name, S))
            If Found Is Nothing Then
                Return Base_PS()
            Else
                Return Found
            End If
        End If
    End Function
    ''' <summary>
    ''' List.FindIndex returns -1 when no set matches.
    ''' </summary>
    Public Function Get_PS_Index(ByVal S As String) As Integer
        Return Items.FindIndex(Function(ByVal x As ParameterSet) Strings.Gleich(x.Name, S))
    End Function
#End Region
    Public Function Name() As String
        Return Base_PS.Items(ToolProperty.Name).Text
    End Function
    Public Function GetNumber() As Integer
        Return CInt(Base_PS.Items(ToolProperty.Number).Number)
    End Function
    Public Function Locked() As Boolean
        ' Only an exact value of 1 counts as locked.
        Return Base_PS.Items(ToolProperty.Locked).Number = 1
    End Function
    Public Function GetKind() As ToolType
        ' The stored text goes through Strings.To_E, with ToolType.Normal passed as the fallback.
        Return CType(Strings.To_E(Base_PS.Items(ToolProperty.Type).Text, ToolType.Normal), ToolType)
    End Function
    Public Function Suitability(Optional ByVal PS As String = "") As Integer
        ' An empty PS reads the selected set. The value is clamped to between 0 and TP's maximum,
        ' so a stored 7 with a maximum of 5 gives 5, and a negative value gives 0.
        Return CInt(mathematik.Clamp(Get_PS(PS).Items(ToolProperty.Suitability).Number, 0, TP(CInt(ToolProperty.Suitability)).Max))
    End Function
#Region " Konstruktoren "
    ''' <summary>
    ''' Leaves Items empty; Copy fills it right away.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal Name As String, Optional ByVal Nr As Integer = 1)
        ' The base is created with no base of its own, under the name DEF_PS that PS_Rename
        ' refuses to rename.
        Dim N As New ParameterSet(Nothing, "DEF_PS")
        Strings.Set_IE(N.Items(ToolProperty.Type).Text, ToolType.Normal.ToString)
        N.Items(ToolProperty.Name).Text = Name
        N.Items(ToolProperty.Number).Number = Nr
        Items.Add(N)
    End Sub
    Public Function Copy(ByVal Name As String, ByVal Nr As Integer, ByVal All_PS As Boolean) As Tool2
        Copy = New Tool2
        If Image IsNot Nothing Then Copy.Image = New Bitmap(Image)
        ' The base is added first so it stays at index 0.
        Copy.Items.Add(Items.First.Copy)
        If All_PS Then
            For i As Integer = 1 To Items.Count - 1
                ' Later sets are copied with their own values and re-pointed at the copied base below.
                Copy.Items.Add(Items(i).Copy)
            Next
        End If
        Copy.Items(0).Items(ToolProperty.Name).Text = Name
        Copy.Items(0).Items(ToolProperty.Number).Number = Nr
        ' Without this, the copied sets would still point at the original tool's base set.
        For i As Integer = 1 To Copy.Items.Count - 1
            Copy.Items(i).Base = Copy.Items(0)
        Next
    End Function
    Public Sub New(ByVal F As BinaryFile)
        Load(F)
    End Sub
    ''' <summary>
    ''' In reading mode the sets are appended to Items; in writing mode they are saved. Both paths
    ''' keep the same order, with the count first, then each set, then the image.
    ''' </summary>
    Public Sub Load(ByVal F As BinaryFile)
        If F.IsReading Then
            ' The upper bound is read once. The first set gets Nothing as its base, and each later
            ' set gets the first set.
            For i As Integer = 0 To F.ReadInt - 1
                Items.Add(New ParameterSet(F, Items.FirstOrDefault))
            Next
        End If
        If F.IsWriting Then
            F.IOInt(Items.Count)
            For Each I As ParameterSet In Items
                I.Serialize(F)
            Next
        End If
        ' Comes after the sets in both directions, so reading and writing stay aligned.
        F.I_IMG(Image)
    End Sub
#End Region
    Public Function Set_D(ByVal E As ToolProperty, ByVal V As Double) As Boolean
        Return Relevant_PS(E).Set_D(E, V)
    End Function
    Public Sub Add_IMG(ByVal D As String)
        Try
            If IO_funktionen.File_Exists(D) Then
                Image = Bitmapfunktionen.BMP_Load(D)
                ' A 1000x500 image becomes 250x125, and a 400x800 image becomes 125x250.
                If Image.Width > Image.Height Then
                    Image = Bitmapfunktionen.BMP_Copy(Image, 250, CInt(Image.Height / Image.Width * 250), InterpolationMode.HighQualityBicubic, True)
                Else
                    Image = Bitmapfunktionen.BMP_Copy(Image, CInt(Image.Width / Image.Height * 250), 250, InterpolationMode.HighQualityBicubic, True)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function Set_S(ByVal E As ToolProperty, ByVal S As String) As Boolean
        ' The value is stored first; a change to Type then adjusts every set, not just the
        ' relevant one.
        Set_S = Relevant_PS(E).Set_S(E, S)
        If E = ToolProperty.Type Then
            ' For drills, each empty _D value is seeded from its main value. The _D value is then
            ' copied into the main and _F fields, and Fz_D also goes into F and F_F.
            If Strings.Gleich(S, ToolType.Bohrer.ToString) Then
                For Each P As ParameterSet In Items
                    If P.Items(ToolProperty.Dpp_D).Number = Double.MinValue Then P.Items(ToolProperty.Dpp_D).Number = P.Items(ToolProperty.Dpp).Number
                    P.Items(ToolProperty.Dpp).Number = P.Items(ToolProperty.Dpp_D).Number
                    P.Items(ToolProperty.Dpp_F).Number = P.Items(ToolProperty.Dpp_D).Number
                    If P.Items(ToolProperty.Fz_D).Number = Double.MinValue Then P.Items(ToolProperty.Fz_D).Number = P.Items(ToolProperty.Fz).Number
                    P.Items(ToolProperty.Fz).Number = P.Items(ToolProperty.Fz_D).Number
                    P.Items(ToolProperty.Fz_F).Number = P.Items(ToolProperty.Fz_D).Number
                    P.Items(ToolProperty.F).Number = P.Items(ToolProperty.Fz_D).Number
                    P.Items(ToolProperty.F_F).Number = P.Items(ToolProperty.Fz_D).Number
                    If P.Items(ToolProperty.Rpm_D).Number = Double.MinValue Then P.Items(ToolProperty.Rpm_D).Number = P.Items(ToolProperty.Rpm).Number
                    P.Items(ToolProperty.Rpm).Number = P.Items(ToolProperty.Rpm_D).Number
                    P.Items(ToolProperty.Rpm_F).Number = P.Items(ToolProperty.Rpm_D).Number
                Next
            Else
                For Each P As ParameterSet In Items
                    ' S is matched with ContainsAnyOf. A T_D("") of 10 gives a stepover of 10, and
                    ' 3 gives round(33.3) = 33, which is clamped to 20.
                    If Strings.ContainsAnyOf(S, {ToolType.Gravur.ToString, ToolType.Fase.ToString}) Then P.Items(ToolProperty.Stepover).Number = mathematik.Clamp(Math.Round(1 / T_D("") * 100), 1, 20)
                    ' For other types, any _F or _D value equal to its main value is reset to
                    ' Double.MinValue.
                    If P.Items(ToolProperty.Dpp).Number = P.Items(ToolProperty.Dpp_F).Number Then P.Items(ToolProperty.Dpp_F).Number = Double.MinValue
                    If P.Items(ToolProperty.Dpp).Number = P.Items(ToolProperty.Dpp_D).Number Then P.Items(ToolProperty.Dpp_D).Number = Double.MinValue
                    If P.Items(ToolProperty.F).Number = P.Items(ToolProperty.F_F).Number Then P.Items(ToolProperty.F_F).Number = Double.MinValue
                    If P.Items(ToolProperty.Fz).Number = P.Items(ToolProperty.Fz_F).Number Then P.Items(ToolProperty.Fz_F).Number = Double.MinValue
                    If P.Items(ToolProperty.Fz).Number = P.Items(ToolProperty.Fz_D).Number Then P.Items(ToolProperty.Fz_D).Number = Double.MinValue
                    If P.Items(ToolProperty.Rpm).Number = P.Items(ToolProperty.Rpm_F).Number Then P.Items(ToolProperty.Rpm_F).Number = Double.MinValue
                    If P.Items(ToolProperty.Rpm).Number = P.Items(ToolProperty.Rpm_D).Number Then P.Items(ToolProperty.Rpm_D).Number = Double.MinValue
                Next
            End If
        End If
    End Function
    Public Sub Export(ByVal F As Textfile_Writer, ByVal Index As Integer)
        Dim D As String = ""
        If Image IsNot Nothing Then
            ' The image file goes next to the output file and is named from the index padded to
            ' four digits, so an index of 7 gives Tool_IMG_0007.
            D = Strings.File_Dir(F.Datei) & "Tool_IMG_" & Format(Index, "0000")
            Image.Save(AppPaths.Datei.JPG_Test, ImageFormat.Jpeg)
            Image.Save(AppPaths.Datei.PNG_Test, ImageFormat.Png)
            ' JPEG wins only when 1.5 times its size is still below the PNG size. A 40 KB JPEG
            ' gives 60, which is under a 100 KB PNG, so the JPEG is used.
            If File_Size(AppPaths.Datei.JPG_Test) * 1.5 < File_Size(AppPaths.Datei.PNG_Test) Then
                D &= ".jpg"
                File_Copy(AppPaths.Datei.JPG_Test, D)
            Else
                D &= ".png"
                File_Copy(AppPaths.Datei.PNG_Test, D)
            End If
            File_Delete(AppPaths.Datei.JPG_Test)
            File_Delete(AppPaths.Datei.PNG_Test)
        End If
        ' Each set is exported with the tool name and the image path, which stays empty when there
        ' is no image.
        For Each PS As ParameterSet In Items
            PS.Export(F, Name, D)
        Next
    End Sub

End Class
End Namespace
