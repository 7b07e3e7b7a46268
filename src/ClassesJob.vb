' Holds motion records and probe points. c_NC_Data stores a target position with feed, speed and
' interpreter flags, and derives an axis feed and a start point from its Delta. c_Probe_Point
' pairs two points, and its file constructor goes through the same IO method.
Namespace Calleza
Public Class c_NC_Data
    Public Progzeile As Integer
    Public Pos As New _Punkt._P
    Public Delta As New _Punkt._P
    Public Steps As Integer
    Public F As Single                          'Vorschub
    Public S As Single                          'Drehzahl
    Public G00 As Boolean                       'Eilgang aktiv?
    Public R_Soll As Short
    Public R_End As Short
    Public Interpreterbedarf As Boolean         'Voraussichtlicher Interpreterbedarf
    Public User_Interrupt As Boolean
    Public Additional_Delay As Single           'Vom User eingetragene Verzögerung
    Public Section As Integer                   'Sectionnummer eines Code Section Durchlaufes
    Public Restzeit As Single                   'Noch nicht verbrauchte Zeit
    Public Pen_Index As Byte
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Steps, R_Soll, R_End, Restzeit, Pen_Index and Delta are not set here and keep their
    ''' defaults.
    ''' </summary>
    Public Sub New(P As _Punkt._P, F As Double, S As Double, Zeile As Integer, Interpreterbedarf As Boolean, Section As Integer, User_Interrupt As Boolean, Additional_Delay As Double, G00 As Boolean)
        Me.Pos = P
        Me.F = CSng(F)
        Me.S = CSng(S)
        Me.Progzeile = Zeile
        Me.Interpreterbedarf = Interpreterbedarf
        Me.G00 = G00
        Me.Section = Section
        Me.Additional_Delay = CSng(Additional_Delay)
        Me.User_Interrupt = User_Interrupt
    End Sub
    ''' <summary>
    ''' Takes everything but the position from I, so a new point inherits feed, speed and flags.
    ''' </summary>
    Public Sub New(P As _Punkt._P, I As c_NC_Data)
        Me.New(P, I.F, I.S, I.Progzeile, I.Interpreterbedarf, I.Section, I.User_Interrupt, I.Additional_Delay, I.G00)
    End Sub
    ''' <summary>
    ''' Axis share of the feed; with Delta (3,4) and F 100, the first axis gets 3/5*100 = 60.
    ''' </summary>
    Public Function F_Axis(A As _A) As Double
        Return Me.Delta.MM(A) / _Punkt.Vektorlänge(Me.Delta.MM) * Me.F
    End Function
    ''' <summary>
    ''' Start of the move, found by stepping back by Delta from Pos.
    ''' </summary>
    Public Function L_Pos() As _Punkt._P
        Return Me.Pos - Me.Delta.MM
    End Function
End Class
Public Class c_Probe_Point
    Public P As _Punkt._P
    Public D As _Punkt._P
    Public Sub New(P As _Punkt._P, D As _Punkt._P)
        Me.P = P
        Me.D = D
    End Sub
    Public Sub New(F As Binaryfile)
        Me.IO(F)
    End Sub
    ''' <summary>
    ''' Handles P before D, so stored probe data keeps that order.
    ''' </summary>
    Public Sub IO(F As Binaryfile)
        F.IO_P(P)
        F.IO_P(D)
    End Sub
End Class

End Namespace
