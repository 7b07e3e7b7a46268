' Models triangular mesh facets and tool records made of parameter sets. c_Vertex holds three
' corners and a normal, which it reads or writes through BIN_F. It also slices the triangle at a
' height, computes its area and emits it as an ASCII STL facet. c_TI keeps a list of c_PS sets
' whose first entry acts as the base set that every other set links to. Lookups by name fall back
' to the selected set or the base set, and writes are routed by Tool_Init's Is_Base flag. A
' preview bitmap travels with the record through serialization, copying and export.
Namespace Calleza
Public Class c_Vertex

  Public P As _Punkt._P
  Public Q As _Punkt._P
  Public R As _Punkt._P
  Public N As _Punkt._P

  Public Sub New(N As _Punkt._P, P As _Punkt._P, Q As _Punkt._P, R As _Punkt._P)
    Me.N = N
    Me.P = P
    Me.Q = Q
    Me.R = R
  End Sub

  Public Sub New(F As BIN_F)
    OS(F)
  End Sub

  ''' <summary>
  ''' The constructor taking BIN_F runs this same routine, so the fixed order P, Q, R, N is the
  ''' stream layout and must not change.
  ''' </summary>
  Public Sub OS(F As BIN_F)
    F.IO_P(P)
    F.IO_P(Q)
    F.IO_P(R)
    F.IO_P(N)
  End Sub

  ''' <summary>
  ''' Collects the edges that Cuts_Z reports as crossing height Z and interpolates each one to its
  ''' crossing point. It returns the first two points as a segment, or a segment built from
  ''' Double.MinValue when fewer than two points were found.
  ''' </summary>
  Public Function Cut(Z As Double) As _Linie._L
    Dim L As New List(Of _Linie._L)
    Dim P As New List(Of _Punkt._P)

    For Each Item In Lines()
      Lists.AIT(L, _Linie.Cuts_Z(Item, Z), Item)
    Next Item

    For Each Item In L
      ' Edges with no height change are skipped, which also keeps the divisor below from being
      ' zero.
      If Math.Abs(_Linie.DZ(Item)) > 0 Then
        Item.P.R = 0
        Item.Q.R = 0
        ' The interpolation parameter is (Z - P.Z) / DZ, so with P.Z = 0, DZ = 10 and Z = 4 it is
        ' 0.4.
        P.Add(_Linie.Interp_3D(Item, (Z - Item.P.Z) / _Linie.DZ(Item)))
      End If
    Next

    ' Only the first two collected points are used; any further ones are ignored.
    If P.Count > 1 Then
      Return New _Linie._L(P(0), P(1))
    Else
      Return New _Linie._L(Double.MinValue)
    End If
  End Function

  ''' <summary>
  ''' Edges run P→Q, Q→R, R→P, so the last one closes the triangle.
  ''' </summary>
  Public Function Lines() As List(Of _Linie._L)
    Return {New _Linie._L(P, Q), New _Linie._L(Q, R), New _Linie._L(R, P)}.ToList
  End Function

  ''' <summary>
  ''' Heron's formula in product form applied to the lengths A2D returns; sides 3, 4, 5 give
  ''' sqrt(12·2·6·4)/4 = 24/4 = 6, and any zero-length side gives 0.
  ''' </summary>
  Public Function Fläche() As Double
    Dim A = _Punkt.A2D(P, Q)
    Dim B = _Punkt.A2D(Q, R)
    Dim C = _Punkt.A2D(P, R)

    If A > 0 AndAlso B > 0 AndAlso C > 0 Then
      Return Math.Sqrt((A + B + C) * (A + B - C) * (B + C - A) * (C + A - B)) / 4
    Else
      Return 0
    End If
  End Function

  Public Sub Calc_N()
    ' The result is not normalized here, and its direction depends on the corner order P, Q, R, so
    ' swapping two corners flips it.
    N = -_Punkt.Kreuzprodukt(P - Q, P - R)
  End Sub

  Public Function Copy() As c_Vertex
    Return New c_Vertex(N, P, Q, R)
  End Function

  ''' <summary>
  ''' Two decimals per value, with commas replaced by dots so the output keeps a dot separator under
  ''' locales that format with a comma.
  ''' </summary>
  Public Sub Export(T As Textfile_Writer)
    T.WL($"facet normal {N.X.ToString("0.00").Replace(",", ".")} {N.Y.ToString("0.00").Replace(",", ".")} {N.Z.ToString("0.00").Replace(",", ".")}")
    T.WL("outer loop")
    T.WL($"vertex {P.X.ToString("0.00").Replace(",", ".")} {P.Y.ToString("0.00").Replace(",", ".")} {P.Z.ToString("0.00").Replace(",", ".")}")
    T.WL($"vertex {Q.X.ToString("0.00").Replace(",", ".")} {Q.Y.ToString("0.00").Replace(",", ".")} {Q.Z.ToString("0.00").Replace(",", ".")}")
    T.WL($"vertex {R.X.ToString("0.00").Replace(",", ".")} {R.Y.ToString("0.00").Replace(",", ".")} {R.Z.ToString("0.00").Replace(",", ".")}")
    T.WL("endloop")
    T.WL("endfacet")
  End Sub
End Class

''' <summary>
''' Items(0) is the base set; Base_PS uses First, so every lookup needs at least one set, which the
''' named constructor or OS supplies.
''' </summary>
Public Class c_TI
  Public BMP As Bitmap = Nothing

  Public Is_Leftover As Boolean = False

  Public Items As New List(Of c_PS)
  Public Sub PS_Add(S As String)
    If PS_Exists(S) = False Then
      ' New sets are linked to the base set; names already present under Strings.Gleich are
      ' ignored.
      Items.Add(New c_PS(Base_PS, S))
    End If
  End Sub

  Public Sub PS_Rename(S As String, Alt As String)
    ' An unknown Alt resolves to the base set through Get_PS, so the "DEF_PS" check blocks
    ' renaming the base set either way.
    If PS_Exists(S) = False AndAlso Get_PS(Alt).Name <> "DEF_PS" Then Get_PS(Alt).Name = S
  End Sub

  Public Sub PS_Delete(S As String)
    Items.RemoveAll(Function(x As c_PS) Strings.Gleich(x.Name, S))
  End Sub

  Public Sub PS_Decouple(S As String)
    ' Make all values of the specified PS an own dimension (if equal to base PS)
    If PS_Exists(S) = True Then
      ' In the loop below, Double.MinValue counts as no own value, and those entries take the base
      ' set's current value; the base set itself is never changed.
      Dim B2 = Get_PS(S)

      If B2.Is_Base = False Then
        Dim B1 = Base_PS()
        For TP_Item As _TP = _TP.None To CType(48, _TP)
          If Tool_Init.TP(TP_Item).Is_Base = False AndAlso B2.Items(TP_Item).D = Double.MinValue Then B2.Items(TP_Item).D = B1.Items(TP_Item).D
        Next TP_Item
      End If
    End If
  End Sub

  Public Function PS_List() As List(Of String)
    Dim Result As New List(Of String)

    For Each Item In Items
      Result.Add(Item.Name)
    Next Item

    Return Result
  End Function

  Public Function PS_Exists(S As String) As Boolean
    Return Items.Any(Function(x As c_PS) Strings.Gleich(x.Name, S))
  End Function

  Public Function Relevant_PS(E As _TP) As c_PS
    ' Parameters flagged Is_Base in Tool_Init always live in the base set, and all others live in
    ' the selected set; Set_D and Set_S depend on this routing.
    If Tool_Init.TP(E).Is_Base = True Then Return Base_PS() Else Return Selected_PS()
  End Function

  Public Function Selected_PS() As c_PS
    ' Falls back to the base set when TLS.PS is empty or names no existing set.
    If TLS.PS <> "" AndAlso Items.Any(Function(x As c_PS) Strings.Gleich(x.Name, TLS.PS)) Then Return Get_PS(TLS.PS) Else Return Base_PS()
  End Function

  Public Function Base_PS() As c_PS
    Return Items.First
  End Function

  Public Function Get_PS(S As String) As c_PS
    ' An empty name yields the selected set and an unknown name yields the base set.
    If S = "" Then Return Selected_PS()
    Dim Result = Items.Find(Function(x As c_PS) Strings.Gleich(x.Name, S))
    If Result Is Nothing = True Then Result = Base_PS()
    Return Result
  End Function

  Public Function Get_PS_Index(S As String) As Integer
    ' Returns -1 when no set matches.
    Return Items.FindIndex(Function(x As c_PS) Strings.Gleich(x.Name, S))
  End Function

  Public Function Name() As String
    Return Base_PS().Items(_TP.Name).S
  End Function

  Public Function Nr() As Integer
    ' The stored Double is implicitly converted to Integer, which rounds half to even, so 2.5
    ' gives 2.
    Return Base_PS().Items(_TP.Number).D
  End Function

  Public Function Locked() As Boolean
    Return Base_PS().Items(_TP.Locked).D = 1
  End Function

  Public Function Typ() As _TT
    ' PS.Items(_TP...) darf nicht verwendet werden, weil das zu Endlosschleifen führt.
    Return Strings.To_E(Base_PS().Items(_TP.Type).S, _TT.Normal)
  End Function

  Public Function Suitability(Optional PS As String = "") As Integer
    ' Clamped to 0..Max; a NaN value also becomes 0 through Lim.
    Return Min_Max_Limit.Lim(Get_PS(PS).Items(_TP.Suitability).D, 0, Tool_Init.TP(_TP.Suitability).Max)
  End Function

  Public Sub New()

  End Sub

  Public Sub New(Name As String, Optional Nr As Integer = 1)
    ' The base set has no base of its own (Nothing) and starts as type Normal.
    Dim A As c_PS = New c_PS(Nothing, "DEF_PS")
    Strings.Set_IE(A.Items(_TP.Type).S, _TT.Normal.ToString)
    A.Items(_TP.Name).S = Name
    A.Items(_TP.Number).D = Nr
    Items.Add(A)
  End Sub
  Public Function Copy(Name As String, Nr As Integer, All_PS As Boolean) As c_TI
    Dim Result As c_TI = New c_TI

    If BMP Is Nothing = False Then Result.BMP = New Bitmap(BMP)

    ' Extra sets are rebuilt from their names against the new base, and the loop below points each
    ' one's Base at Result.Items(0).
    Result.Items.Add(Items.First.Copy)
    If All_PS = True Then
      For PSi = 1 To Items.Count - 1
        Result.Items.Add(New c_PS(Result.Items.First, Items(PSi).Name))
      Next

    End If

    Result.Items(0).Items(_TP.Name).S = Name
    Result.Items(0).Items(_TP.Number).D = Nr
    ' Zugehörigkeit des Basis-PS anpassen
    For Pi = 1 To Result.Items.Count - 1
      Result.Items(Pi).Base = Result.Items(0)
    Next Pi
    Return Result
  End Function

  Public Sub New(F As BIN_F)
    OS(F)
  End Sub


  Public Sub OS(F As BIN_F)
    If F.R = True Then
      ' FirstOrDefault is Nothing on the first pass, so the first set read becomes the base and
      ' the following ones link to it.
      For PS = 0 To F.R_I - 1 : Items.Add(New c_PS(F, Items.FirstOrDefault)) : Next
    End If

    ' On write, the set count precedes the sets so that reading knows how many to create; the
    ' bitmap follows in both directions.
    If F.W = True Then F.IO_I(Items.Count) : Items.ForEach(Sub(x As c_PS) x.OS(F))

    F.IO_Img(BMP)
  End Sub

  Public Function Set_D(E As _TP, V As Double) As Boolean
    Return Relevant_PS(E).Set_D(E, V)
  End Function

  Public Sub Add_IMG(D As String)
    Try
      If IO_funktionen.File_Exists(D) = False Then Exit Sub

      BMP = Bitmapfunktionen.BMP_Load(D)

      ' The longer side is scaled to 250 with the aspect ratio kept, so 1000×500 becomes 250×125.
      If BMP.Width > BMP.Height Then
        BMP = Bitmapfunktionen.BMP_Copy(BMP, 250, (BMP.Height / BMP.Width) * 250, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic, True)
      Else
        BMP = Bitmapfunktionen.BMP_Copy(BMP, (BMP.Width / BMP.Height) * 250, 250, Drawing.Drawing2D.InterpolationMode.HighQualityBicubic, True)
      End If
    Catch ex As Exception
    End Try
  End Sub

  Public Function Set_S(E As _TP, S As String) As Boolean
    Set_S = Relevant_PS(E).Set_S(E, S)

    ' For Bohrer, each set's _D value is seeded from the current value if unset, then copied into
    ' the plain and _F entries. For other types, _F and _D values equal to the plain value are
    ' reset to Double.MinValue.
    If E = _TP.Type Then
      If Strings.Gleich(S, _TT.Bohrer.ToString) Then
        For Each Item In Items
          If Item.Items(_TP.Dpp_D).D = Double.MinValue Then Item.Items(_TP.Dpp_D).D = Item.Items(_TP.Dpp).D

          Item.Items(_TP.Dpp).D = Item.Items(_TP.Dpp_D).D
          Item.Items(_TP.Dpp_F).D = Item.Items(_TP.Dpp_D).D

          If Item.Items(_TP.Fz_D).D = Double.MinValue Then Item.Items(_TP.Fz_D).D = Item.Items(_TP.Fz).D

          Item.Items(_TP.Fz).D = Item.Items(_TP.Fz_D).D
          Item.Items(_TP.Fz_F).D = Item.Items(_TP.Fz_D).D
          Item.Items(_TP.F).D = Item.Items(_TP.Fz_D).D
          Item.Items(_TP.F_F).D = Item.Items(_TP.Fz_D).D

          If Item.Items(_TP.Rpm_D).D = Double.MinValue Then Item.Items(_TP.Rpm_D).D = Item.Items(_TP.Rpm).D

          Item.Items(_TP.Rpm).D = Item.Items(_TP.Rpm_D).D
          Item.Items(_TP.Rpm_F).D = Item.Items(_TP.Rpm_D).D
        Next
      Else
        For Each Item In Items
          ' With T_D = 10 the stepover is round(1/10·100) = 10; with T_D = 2 it is 50, clamped to
          ' 20.
          If Strings.OO(S, _TT.Gravur.ToString, _TT.Fase.ToString) Then Item.Items(_TP.Stepover).D = Min_Max_Limit.Lim(Math.Round(1 / Tool_Wrapper.T_D("") * 100), 1, 20)

          If Item.Items(_TP.Dpp).D = Item.Items(_TP.Dpp_F).D Then Item.Items(_TP.Dpp_F).D = Double.MinValue

          If Item.Items(_TP.Dpp).D = Item.Items(_TP.Dpp_D).D Then Item.Items(_TP.Dpp_D).D = Double.MinValue

          If Item.Items(_TP.F).D = Item.Items(_TP.F_F).D Then Item.Items(_TP.F_F).D = Double.MinValue

          If Item.Items(_TP.Fz).D = Item.Items(_TP.Fz_F).D Then Item.Items(_TP.Fz_F).D = Double.MinValue

          If Item.Items(_TP.Fz).D = Item.Items(_TP.Fz_D).D Then Item.Items(_TP.Fz_D).D = Double.MinValue

          If Item.Items(_TP.Rpm).D = Item.Items(_TP.Rpm_F).D Then Item.Items(_TP.Rpm_F).D = Double.MinValue

          If Item.Items(_TP.Rpm).D = Item.Items(_TP.Rpm_D).D Then Item.Items(_TP.Rpm_D).D = Double.MinValue
        Next
      End If
    End If
  End Function

  Public Sub Export(F As Textfile_Writer, Index As Integer)
    Dim Path As String = ""

    If BMP Is Nothing = False Then
      Path = Strings.File_Dir(F.Datei) & "Tool_IMG_" & Format(Index, "0000")

      ' Both formats are written to temporary files, and JPG is kept only when the PNG is over 1.5
      ' times larger, for example JPG 20 KB against PNG 40 KB (30 < 40).
      BMP.Save(cd.Datei.JPG_Test, Drawing.Imaging.ImageFormat.Jpeg)
      BMP.Save(cd.Datei.PNG_Test, Drawing.Imaging.ImageFormat.Png)

      If IO_funktionen.File_Size(cd.Datei.JPG_Test) * 1.5 < IO_funktionen.File_Size(cd.Datei.PNG_Test) Then
        Path += ".jpg"
        IO_funktionen.File_Copy(cd.Datei.JPG_Test, Path)
      Else
        Path += ".png"
        IO_funktionen.File_Copy(cd.Datei.PNG_Test, Path)
      End If

      IO_funktionen.File_Delete(cd.Datei.JPG_Test)
      IO_funktionen.File_Delete(cd.Datei.PNG_Test)
    End If

    ' Without a bitmap, Path stays empty for every set's export.
    For Each Item In Items
      Item.Export(F, Name, Path)
    Next Item
  End Sub
End Class
End Namespace
