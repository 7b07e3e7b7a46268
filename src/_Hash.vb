Namespace Calleza
''' <summary>
''' 64-Bit-Mischhash: Zustand M(7), jeder Eingabewert wird als 8 Bytes über die Tabelle HM in
''' alle acht Zustandsbytes gemischt. Dient für Cache-Dateinamen, Prüfsummen und IDs.
''' </summary>
Public Class _Hash
    Public M() As Byte

    ''' <summary>
    ''' Mischtabelle: eine feste Permutation von 0..255, bei jedem Lauf gleich erzeugt
    ''' (Fisher-Yates mit einem festen linearen Kongruenzgenerator).
    ''' </summary>
    Private Shared HM(255) As Byte

    Shared Sub New()
        For I As Integer = 0 To 255 : HM(I) = CByte(I) : Next I
        Dim S As ULong = 20111UL
        For I As Integer = 255 To 1 Step -1
            S = (S * 1664525UL + 1013904223UL) And &HFFFFFFFFUL
            Dim J As Integer = CInt((S >> 16) Mod CULng(I + 1))
            Dim T As Byte = HM(I) : HM(I) = HM(J) : HM(J) = T
        Next I
    End Sub

    <DebuggerNonUserCode()>
    Public Sub New()
        M = New Byte(7) {}
    End Sub

    ''' <summary>
    ''' Jedes Zustandsbyte wird mit allen acht Eingabebytes über HM gemischt; V muss also
    ''' mindestens 8 Bytes haben. V(0) wird nach jedem Zustandsbyte erhöht, damit jede der acht
    ''' Runden eine andere Eingabe sieht.
    ''' </summary>
    Private Sub HF(V() As Byte)
        For X As Integer = 0 To 7
            For Z As Integer = 0 To 7
                M(X) = HM(M(X) Xor V(Z))
            Next Z
            V(0) = CByte((V(0) + 1) And &HFF)
        Next X
    End Sub

    Public Sub H(V As Boolean)
        HF(BitConverter.GetBytes(If(V, 1L, 0L)))
    End Sub
    Public Sub H(V As Integer)
        HF(BitConverter.GetBytes(CLng(V)))
    End Sub
    Public Sub H(V As Double)
        HF(BitConverter.GetBytes(V))
    End Sub
    Public Sub H(V As String)
        ' Jedes Zeichen geht als UTF-16-Codeeinheit durch H(Integer).
        For Each C As Char In V : H(AscW(C)) : Next C
    End Sub
    Public Sub H(ParamArray V() As Double)
        For Each D As Double In V : H(D) : Next D
    End Sub
    Public Sub H(V() As Integer)
        For Each I As Integer In V : H(I) : Next I
    End Sub
    Public Sub H(V() As Byte)
        ' Jedes Byte wird zu Integer erweitert, ein Byte kostet also eine volle Runde.
        For Each B As Byte In V : H(CInt(B)) : Next B
    End Sub
    Public Sub H(V As List(Of Integer))
        For Each I As Integer In V : H(I) : Next I
    End Sub
    Public Sub H(P As _Punkt.Point4D)
        H(P.X)
        H(P.Y)
        H(P.Z)
        H(P.Radius)
    End Sub
    Public Sub H(L As _Linie.Segment2)
        H(L.StartPoint)
        H(L.EndPoint)
    End Sub
    Public Sub H(K As Contour)
        K.Hash(Me)
    End Sub
    Public Sub H(KL As List(Of Contour))
        For Each K As Contour In KL : H(K) : Next K
    End Sub

    ''' <summary>
    ''' 16 Hex-Ziffern, M(7) zuerst.
    ''' </summary>
    Public Function To_Str() As String
        Dim S As String = ""
        For X As Integer = 7 To 0 Step -1
            S &= Hex(M(X)).PadLeft(2, "0"c)
        Next X
        Return S
    End Function
    ''' <summary>
    ''' Bytes 1..8, in Zweiergruppen mit "_" getrennt ("AAAA_BBBB_CCCC_DDDD" bei 8). Checksum hängt
    ''' "_" und das niedrigste Byte eines frischen Hashs des gruppierten Textes an.
    ''' </summary>
    Public Function To_R_Str(Optional Bytes As Integer = 8, Optional Checksum As Boolean = False) As String
        Dim S As String = ""
        For X As Integer = Bytes - 1 To 0 Step -1
            S &= Hex(M(X)).PadLeft(2, "0"c) & If(X Mod 2 = 0 AndAlso X <> 0, "_", "")
        Next X
        If Checksum Then
            Dim C As New _Hash
            C.H(S)
            S &= "_" & C.To_R_Str(1)
        End If
        Return S
    End Function
    ''' <summary>
    ''' Der Text wird zum aktuellen Zustand hinzugefügt, der vorher nicht zurückgesetzt wird.
    ''' </summary>
    Public Function H_R_Str(S As String, Optional Bytes As Integer = 8, Optional Checksum As Boolean = False) As String
        H(S)
        Return To_R_Str(Bytes, Checksum)
    End Function
    Public Function To_U64() As ULong
        Return BitConverter.ToUInt64(M, 0)
    End Function
    Public Function Cachefile() As String
        ' Dir.Cache endet bereits mit dem Trennzeichen.
        Return AppPaths.Dir.Cache & To_Str() & ".dat"
    End Function
End Class
End Namespace
