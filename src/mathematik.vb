Namespace Calleza
Friend Module mathematik

#Region "Auf Minimum fragen und ggf. AKT setzen und zurückgeben"

    ''' <summary>
    ''' Returns True only when M was replaced, otherwise the default False. With strict &lt;, an
    ''' equal V leaves M unchanged.
    ''' </summary>
    Function SetIfLower(ByVal V As Double, ByRef M As Double) As Boolean
        If V < M Then
            M = V
            SetIfLower = True
        End If
    End Function

    ''' <summary>
    ''' Only a strictly lower value replaces Merker, so on ties the first contour is kept.
    ''' </summary>
    Sub SetIfLower(ByRef K As Contour, Test As Double, ByRef Merker As Double, Setze As Contour)
        If Test < Merker Then Merker = Test : K = Setze
    End Sub

    Function SetIfHigher(ByVal V As Double, ByRef M As Double) As Boolean
        If V > M Then
            M = V
            SetIfHigher = True
        End If
    End Function

    ''' <summary>
    ''' Var changes only together with M, so it keeps the Wert of the current minimum. Example: V=2,
    ''' M=5 sets M=2 and Var=Wert.
    ''' </summary>
    Sub SetIfLowerInt(ByVal V As Double, ByRef M As Double, ByRef Var As Integer, ByVal Wert As Integer)
        ' IF Less  THen = Minimum von V & M,
        ' und Wert --> VAr, wenn V < M
        If V < M Then
            M = V
            Var = Wert
        End If
    End Sub

    Sub IIF_L(ByVal V As Double, ByRef M As Double, ByRef Var As Double, ByVal Wert As Double)
        ' IF Less  THen = Minimum von V & M,
        ' und Wert --> VAr, wenn V < M
        If V < M Then
            M = V
            Var = Wert
        End If
    End Sub

    Sub IIF_L(ByVal V As Double, ByRef M As Double, ByRef Var As Object, ByVal Wert As Object)
        ' IF Less  THen = Minimum von V & M,
        ' und Wert --> VAr, wenn V < M
        If V < M Then
            M = V
            Var = Wert
        End If
    End Sub

    Sub SetIfHigherInt(ByVal V As Double, ByRef M As Double, ByRef Var As Integer, ByVal Wert As Integer)
        ' IF HIgher THen = Maximum von V & M,
        ' und Wert --> VAr, wenn V > M
        If V > M Then
            M = V
            Var = Wert
        End If
    End Sub

    ''' <summary>
    ''' When C is False, neither M nor Var is touched, whatever V is.
    ''' </summary>
    Sub SetIfLowerConditional(ByVal C As Boolean, ByVal V As Double, ByRef M As Double, ByRef Var As Integer, ByVal Wert As Integer)
        ' IF C AND Less  THen = Minimum von V & M,
        ' und Wert --> VAr, wenn V < M
        ' Condition muss erfüllt sein
        If C AndAlso V < M Then
            M = V
            Var = Wert
        End If
    End Sub


#End Region

#Region "Whats the highest value?"

    Function Max(A As Integer, B As Integer) As Integer

        Max = If(A > B, A, B)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function Max(A As Double, B As Double) As Double

        Max = If(A > B, A, B)
    End Function

    Function Max(A As Double, B As Double, C As Double, Optional ByVal D As Double = Double.MinValue) As Double

        ' The default D is the most negative Double, so it only wins if A, B and C are all that
        ' low. On ties the earlier argument is returned.
        Max = If(A >= B AndAlso A >= C AndAlso A >= D, A, If(B >= A AndAlso B >= C AndAlso B >= D, B, If(C >= A AndAlso C >= B AndAlso C >= D, C, D)))
    End Function

#End Region


#Region "Whats the least value?"

    ''' <summary>
    ''' On equal values A is returned.
    ''' </summary>
    Function Min(A As Byte, B As Byte) As Byte

        Min = If(A > B, B, A)
    End Function

    Function Min(A As Integer, B As Integer) As Integer

        Min = If(A < B, A, B)
    End Function

    Function Min(A As Double, B As Double) As Double

        Min = If(A < B, A, B)
    End Function

    Function Min(A As Double, B As Double, C As Double, Optional ByVal D As Double = Double.MaxValue) As Double

        Min = If(A <= B AndAlso A <= C AndAlso A <= D, A, If(B <= A AndAlso B <= C AndAlso B <= D, B, If(C <= A AndAlso C <= B AndAlso C <= D, C, D)))
    End Function

    Function Min(A As Integer, B As Integer, C As Integer, Optional ByVal D As Integer = Integer.MaxValue) As Integer

        Min = If(A <= B AndAlso A <= C AndAlso A <= D, A, If(B <= A AndAlso B <= C AndAlso B <= D, B, If(C <= A AndAlso C <= B AndAlso C <= D, C, D)))
    End Function

#End Region

#Region "Wert auf einen Bereich begrenzen"

    ''' <summary>
    ''' The bounds are inclusive, and NaN maps to B. With B &gt; C, values below B give B and all
    ''' others give C.
    ''' </summary>
    Function Clamp(A As Double, B As Double, Optional ByVal C As Double = Double.MaxValue) As Double
        ' Return A, if B < A < C
        ' Return B or C, if not --> Hold B < A < C

        Clamp = If(A < B OrElse Double.IsNaN(A), B, If(A > C, C, A))
    End Function

    ''' <summary>
    ''' Inclusive bounds. With the default C, only the lower limit applies.
    ''' </summary>
    Function Clamp(A As Integer, B As Integer, Optional ByVal C As Integer = Integer.MaxValue) As Integer
        ' Return A, if B < A < C
        ' Return B or C, if not --> Hold B < A < C

        Clamp = If(A < B, B, If(A > C, C, A))
    End Function

    ''' <summary>
    ''' The lower limit is applied first, so with B &gt; C the result ends up as C.
    ''' </summary>
    Sub ClampInPlace(ByRef A As Double, ByVal B As Double, Optional ByVal C As Double = Double.MaxValue)
        ' Set A to B or C, if outside of B < A < C
        ' Hold B < A < C

        If A < B OrElse Double.IsNaN(A) Then A = B
        If A > C Then A = C
    End Sub

    Sub ClampInPlace(ByRef A As Integer, ByVal B As Integer, Optional ByVal C As Integer = Integer.MaxValue)
        ' Set A to B or C, if outside of B < A < C
        ' Hold B < A < C

        If A < B Then A = B
        If A > C Then A = C
    End Sub

#End Region

    ''' <summary>
    ''' NaN is replaced by B as well, so A is never NaN afterwards.
    ''' </summary>
    Sub RaiseToAtLeast(ByRef A As Double, ByVal B As Double)
        ' Set A to B, if A < B
        ' Hold B <= A

        If A < B OrElse Double.IsNaN(A) Then A = B
    End Sub

    Sub LowerToAtMost(ByRef A As Double, ByVal B As Double)
        ' Set A to B, if A > B
        ' Hold A <= B

        If A > B OrElse Double.IsNaN(A) Then A = B
    End Sub

#Region "Zwei Werte tauschen"

    Sub Swap(ByRef A As Double, ByRef B As Double)

        Dim VZ As Double = A
        A = B
        B = VZ
    End Sub

    Sub Swap(ByRef A As Object, ByRef B As Object)

        Dim VZ As Object = A
        A = B
        B = VZ
    End Sub

    Sub Swap(ByRef A As Integer, ByRef B As Integer)

        Dim VZ As Integer = A
        A = B
        B = VZ
    End Sub

    Sub Swap(ByRef A As _Punkt.Point4D, ByRef B As _Punkt.Point4D)

        Dim VZ As _Punkt.Point4D = A
        A = B
        B = VZ
    End Sub

#End Region

#Region "abs, sign, Rundungen"

    Function Abs(ByVal V As Double) As Double
        Return Math.Abs(V)
    End Function

    Function Abs_Diff(ByVal V As Double, ByVal W As Double) As Double
        Return Math.Abs(V - W)
    End Function

    Function Sign(ByVal V As Double) As Double
        Return Math.Sign(V)
    End Function

    ''' <summary>
    ''' STP must not be 0. Example: Abrunden(7.3, 0.5) = 7.0 and Aufrunden(7.3, 0.5) = 7.5.
    ''' </summary>
    Function Abrunden(ByVal V As Double, ByVal STP As Double) As Double
        Return Math.Floor(V / STP) * STP
    End Function

    Function Aufrunden(ByVal V As Double, ByVal STP As Double) As Double
        Return Math.Ceiling(V / STP) * STP
    End Function

    ''' <summary>
    ''' Math.Round rounds halves to even: Runden(1.25, 0.5) gives 1.0, while Runden(1.75, 0.5) gives
    ''' 2.0.
    ''' </summary>
    Function Runden(ByVal V As Double, ByVal STP As Double) As Double
        Return Math.Round(V / STP) * STP
    End Function

#End Region

    ''' <summary>
    ''' Circumference for radius V, always non-negative. Example: V = -5 gives about 31.416.
    ''' </summary>
    Function Umfang(ByVal V As Double) As Double

        Umfang = Math.Abs(V * 2 * Math.PI)
    End Function

#Region "Wertebereich linear skalieren"

    ''' <summary>
    ''' There is no clamping, so V outside I_Min to I_Max extrapolates. Example: V=5 on 0..10 mapped
    ''' to 100..200 gives 150, and V=15 gives 250.
    ''' </summary>
    Function Anteil(ByVal V As Double, ByVal I_Min As Double, ByVal I_Max As Double, ByVal O_Min As Double, ByVal O_Max As Double) As Double
        ' V liegt zwischen I_Min und I_Max
        ' lineare Abbildung --> Ausgabewert zwischen O_Min und O_Max
        Dim DI As Double

        ' Return O_Min, if in = 0
        DI = I_Max - I_Min
        If DI = 0 Then Return O_Min

        ' Return O_Min, if out = 0
        Dim DO1 As Double = O_Max - O_Min
        If DO1 = 0 Then Return O_Min

        ' skalieren
        Dim F As Double = (V - I_Min) / DI
        Return O_Min + DO1 * F
    End Function

#End Region

#Region "Loop Anweisungen, Count and Reset"

    ''' <summary>
    ''' Wrapping jumps to the opposite end whatever the overshoot. Example: Von=0, Bis=3, V=3, Dir=2
    ''' gives V=0, not 1.
    ''' </summary>
    Function Loop_Through(ByRef V As Integer, ByVal Von As Integer, ByVal Bis As Integer, Optional ByVal Dir As Integer = 1, Optional ByVal Pre_Count As Boolean = True) As Integer
        ' counts V up or down
        ' if Pre_count = true --> new V is returned
        ' else V is counted, and the value before that was returned

        ' V must be within the given range --> ByRef V

        If Not Pre_Count Then Loop_Through = V

        V += Dir
        If V < Von Then V = Bis
        If V > Bis Then V = Von
        If Pre_Count Then Loop_Through = V
    End Function

    ''' <summary>
    ''' Even passes run ascending and odd passes descending, which gives a zigzag order. If Von &gt;
    ''' Bis, both directions return an empty list.
    ''' </summary>
    Function Toggle_Von_Bis(ByVal Von As Integer, ByVal Bis As Integer, ByVal Durchgang As Integer) As List(Of Integer)
        Dim Y As Integer
        Dim ret As New List(Of Integer)

        If Durchgang Mod 2 = 0 Then
            For Y = Von To Bis
                ret.Add(Y)
            Next
        Else
            For Y = Bis To Von Step -1
                ret.Add(Y)
            Next
        End If

        Return ret
    End Function

    ''' <summary>
    ''' D = 0 or STP = 0 returns only Von, whatever Inc_Von and Inc_Bis say.
    ''' </summary>
    Function Verteilen(ByVal Von As Double, ByVal Bis As Double,
                       Optional ByVal STP As Double = 1.0,
                       Optional ByVal Inc_Von As Boolean = True, Optional ByVal Inc_Bis As Boolean = True) As List(Of Double)

        ' distribute values from Von to Bis, using a constant STP
        ' if Inc_Von --> the value Von is added
        ' if not --> next value for Von+STP

        ' for Inc_Bis --> the value Bis is added
        ' if not --> the last value before bis is added
        Dim ret As New List(Of Double)
        Dim D As Double

        ' set Steps to match Von - Bis
        D = Bis - Von
        If D = 0 OrElse STP = 0 Then
            ret.Add(Von)
            Return ret
        End If

        ' The step is shrunk so that a whole number of steps spans D, and its sign follows D. The
        ' added 0.001 stops a step that divides D exactly from gaining an extra step. Example:
        ' Von=0, Bis=10, STP=3 gives STP=2.5 and the values 0, 2.5, 5, 7.5, 10.
        STP = D / Math.Abs(Math.Ceiling(Math.Abs(D) / (Math.Abs(STP) + 0.001)))

        ' Von & bis
        If Inc_Von Then ret.Add(Von)

        ' Stopping at Bis - 0.9*STP keeps rounding error from adding a value next to Bis, which is
        ' added separately.
        For D = Von + STP To Bis - STP * 0.9 Step STP
            ret.Add(D)
        Next

        If Inc_Bis Then ret.Add(Bis)

        Return ret
    End Function

#End Region

    ''' <summary>
    ''' Returns True and moves War to Ist only after a change of at least Hyst. Smaller steps leave
    ''' War unchanged, so slow drift still triggers once it adds up.
    ''' </summary>
    Function Hysterese(ByVal Ist As Double, ByRef War As Double, ByVal Hyst As Double) As Boolean

        If Math.Abs(Ist - War) >= Hyst Then
            War = Ist
            Hysterese = True
        End If
    End Function

End Module
End Namespace
