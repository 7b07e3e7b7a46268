' Interactive experiments that plot generated geometry as debug output and write it to text files.
' Wave3D samples a height field summed from random cosine ripples. Spiro traces a sum of rotating
' ellipse terms batch by batch until a key restarts or ends it.
Namespace Calleza
Module Spielereien
    Public Sub Wave3D()
        DebugPrint("WAVE 3D")
        Const ZN As Integer = 10
        Dim ZP(ZN) As _Punkt.Point4D
        Dim ZF(ZN) As Double
        Dim ZA(ZN) As Double
        For ZC As Integer = 0 To ZN - 1
            ZP(ZC) = New _Punkt.Point4D(Rnd() * 5000, Rnd() * 5000, 0, 0)
            ZF(ZC) = Rnd() * 5
            ZA(ZC) = Rnd() * 20
        Next
        Debugpunkte.Clear()
        Dim TW As New Textfile_Writer("D:\temp\Pattern" & IntHelpers.Post_Inc(Debugcounter, 1, Integer.MaxValue) & ".xyz", TextEncoding.ASCII)
        ' Samples a 501 by 501 grid because both bounds are inclusive. Example: distance 1, ZF 2
        ' and ZA 10 add cos(2)·10, about -4.16.
        For YC As Double = 0 To 500
            For XC As Double = 0 To 500
                Dim VZ As Double = 0
                Dim P As New _Punkt.Point4D(XC, YC, 0, 0)
                For ZC As Integer = 0 To CNT(ZP)
                    VZ += Cos(_Punkt.Distance2D(ZP(ZC), P) * ZF(ZC)) * ZA(ZC)
                Next
                Debugpunkte.Add(New _Punkt.Point4D(XC, YC, VZ, 0))
                TW.WriteLine(XC & ";" & YC & ";" & VZ)
            Next
        Next
        TW.Close()
    End Sub

    Public Sub Spiro()
        Do
            Debugkonturen.Clear()
            Const ZN As Integer = 4
            Dim PA(ZN), PS(ZN), SF1(ZN), SF2(ZN), SF3(ZN) As Double
            Dim XY As Integer = Rnd() * &H7FFFFFFFL
            DebugPrint()
            DebugPrint(CStr(XY))
            XY = &H7DBB7300
            Dim RG As New Random(XY)
            For ZC As Integer = 0 To ZN - 1
                PA(ZC) = RG.NextDouble * 100 - 50
                ' PS is 0.5 to 1.5 times PA, so each term traces an ellipse.
                PS(ZC) = (0.5 + RG.NextDouble * 1) * PA(ZC)
                SF2(ZC) = 1
                SF3(ZC) = 1
                ' Quantized to steps of 0.05 in -0.5..0.5; e.g. 0.62 gives Round(12.4) = 12, so
                ' 0.6 - 0.5 = 0.1.
                SF1(ZC) = Math.Round(RG.NextDouble * 20) / 20 - 0.5
                DebugPrint(CStr(PA(ZC)), CStr(PS(ZC)), CStr(SF2(ZC)), CStr(SF3(ZC)), CStr(SF1(ZC)))
            Next
            Dim K As New Contour
            Dim TW As New Textfile_Writer("d:\temp\Kontur.csv", TextEncoding.ASCII)
            Debugkonturen.Add(K)
            Dim C As Double = 0
            Dim NW As Integer = 0
            Do
                For ZC As Integer = 0 To 10000
                    C += 1
                    Dim P3 As New _Punkt.Point4D
                    For Z2 As Integer = 0 To ZN - 1
                        P3.X += Cos(C * SF1(Z2)) * PA(Z2)
                        P3.Y += Sin(C * SF1(Z2)) * PS(Z2)
                        PA(Z2) *= SF2(Z2)
                        PS(Z2) *= SF3(Z2)
                    Next
                    K.Add(P3)
                Next
                Neuzeichnen(PreviewOptimization.Normal, "")
                K.Resize()
                Dim NP As Integer = 0
                For Each P3 In K.Points
                    NP += 1
                    ' Skipping the first NW points appends only those not written by earlier
                    ' batches.
                    If NP > NW Then TW.WriteLine(_Punkt.To_Str(P3, "XY_CSV"))
                Next
                NW = NP
30:             If KEY_P(Keys.Space, True, False) Then GoTo 20
                If KEY_P(Keys.Enter, True, False) Then TW.Close() : GoTo 10
                If KEY_P(Keys.Escape, True, False) Then TW.Close() : Exit Sub
                DoEvents()
                GoTo 30
20:         Loop
10:    Loop
    End Sub

End Module
End Namespace
