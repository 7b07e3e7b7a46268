' Assorted extension helpers: membership tests for types and characters, restarting a timer, Pen
' and Brush fallbacks, squared distances between points, Graphics quality presets, tracking the
' MachiningItem with the highest or lowest value, writing one byte to a serial port and a
' dictionary read with a default.
Option Infer On

Namespace Calleza
Module Sonstige

    <Runtime.CompilerServices.Extension()>
    Function Is_One_Of(ByVal T As Type, ByVal Items As Type()) As Boolean
        Return Items.Contains(T)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Is_One_Of(ByVal C As Char, ByVal ParamArray Items() As Char) As Boolean
        Return Items.Contains(C)
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Is_None_Of(ByVal C As Char, ByVal ParamArray Items() As Char) As Boolean
        Return Not Items.Contains(C)
    End Function

    <Runtime.CompilerServices.Extension()>
    Sub Reset(ByVal T As Timer, ByVal I As Integer)
        ' Stopping before the Interval change and starting again makes the countdown begin afresh
        ' with the new interval.
        T.Stop()
        T.Interval = I
        T.Start()
    End Sub


    <Runtime.CompilerServices.Extension()>
    Function PenOrDefault(ByVal A As Pen, ByVal B As Pen) As Pen
        ' The receiver A is the fallback: B wins unless it is Nothing.
        If B Is Nothing Then Return A Else Return B
    End Function

    <Runtime.CompilerServices.Extension()>
    Function BrushOrDefault(ByVal A As Brush, ByVal B As Brush) As Brush
        If B Is Nothing Then Return A Else Return B
    End Function

    <Runtime.CompilerServices.Extension()>
    Function SquaredDistance(ByVal P As Point, ByVal Q As Point) As Integer
        ' Leaves out the square root, which is enough for comparing distances; products are
        ' computed in Integer.
        Return (P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y)
    End Function

    <Runtime.CompilerServices.Extension()>
    Function SquaredDistance(ByVal P As PointF, ByVal Q As PointF) As Double
        Return (P.X - Q.X) * (P.X - Q.X) + (P.Y - Q.Y) * (P.Y - Q.Y)
    End Function

    <Runtime.CompilerServices.Extension()>
    Sub Make_HQ(ByRef G As Graphics)
        With G
            .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            .TextRenderingHint = Text.TextRenderingHint.ClearTypeGridFit
        End With
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub Make_LQ(ByRef G As Graphics)
        With G
            .InterpolationMode = Drawing2D.InterpolationMode.Low
            .CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
            .TextRenderingHint = Text.TextRenderingHint.ClearTypeGridFit
        End With
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub SIH(ByRef I As MachiningItem, ByVal V As Double, ByRef M As Double, ByVal S As MachiningItem)
        ' Keeps the largest V seen in M along with its item S; start M low, and because the test
        ' is strict, ties keep the earlier item.
        If V > M Then M = V : I = S
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub SIL(ByRef I As MachiningItem, ByVal V As Double, ByRef M As Double, ByVal S As MachiningItem)
        If V < M Then M = V : I = S
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub Write_Byte(ByVal P As IO.Ports.SerialPort, ByVal B As Byte)
        ' SerialPort.Write takes a buffer with offset and count, so the byte goes into a
        ' one-element array.
        Dim Buf(0) As Byte : Buf(0) = B : P.Write(Buf, 0, 1)
    End Sub


    <Runtime.CompilerServices.Extension()>
    Function GetOrDefault(ByVal L As Dictionary(Of String, Double), ByVal Key As String, Optional ByVal Def As Double = 0) As Double
        ' A missing key gives Def, which is 0 unless given.
        Return If(L.ContainsKey(Key), L(Key), Def)
    End Function

End Module
End Namespace
