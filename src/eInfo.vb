' Records one user-interface event: the sending control, its name and texts, the new and old value
' with their difference, and optional index, tag, column and mouse data. Each instance takes its
' ID from EVID.Event_Counter and adds itself to Errorhandling.Event_History while it is
' constructed.
Imports System.Windows.Forms

Namespace Calleza
Public Class eInfo
    Public ID As Integer = 0
    Public Sender As Object = Nothing
    Public Name As String = ""
    Public ControlText As String = ""
    Public SubType As String = ""
    Public Value As Double = 0.0
    Public Value_Old As Double = 0.0
    Public Value_Delta As Double = 0.0
    Public Index As Integer = -1
    Public Text As String = ""
    Public Tag_S As String = ""
    Public Tag_I As Integer = -1
    Public Tag_O As Object = Nothing
    Public Aktiv As Boolean = False
    Public Spalte As Integer = 0
    Public Spalte_Tag_S As String = ""
    Public Button As MouseButtons
    Public EVNT As UiEvent = UiEvent.None
    ''' <summary>
    ''' O is read late-bound through Name, CT and ST, so it must expose all three members or
    ''' construction fails at run time. Value_Delta is fixed here and does not follow later changes
    ''' to Value.
    ''' </summary>
    Public Sub New(ByVal O As Object, Optional ByVal Value As Double = 0.0, Optional Old_Value As Double = 0.0, Optional ByVal Text As String = "")
        ID = IntHelpers.Post_Inc(EVID.Event_Counter, 1, Integer.MaxValue)
        Sender = O
        Name = O.Name
        ControlText = O.CT
        SubType = O.ST
        Me.Value = Value
        Value_Old = Old_Value
        Value_Delta = Value - Old_Value
        Me.Text = Text
        Errorhandling.Event_History.Add(Me)
    End Sub
    Public Sub New(ByVal O As Object, ByVal EVNT As UiEvent)
        Me.New(O, 0.0, 0.0, "")
        Me.EVNT = EVNT
    End Sub

    Public Overrides Function ToString() As String
        Return Stringfunktionen.Verketten({"EVENT:", Name, ControlText, EVNT.ToString, Stringfunktionen.FormatValue(Value, Unit2.Float_4, "", True, -1, False, False, ""), Index, Text}, ";", True, 0, -1)
    End Function

End Class
End Namespace
