Namespace Calleza
Partial Public Class CncCommands

#Region "Command interpreter"
    ''' <summary>
    ''' Command lines waiting for the interpreter: typed into CNC_EDT_CMD, or sent while the link was busy. CMD_Queue_Run
    ''' or the next CMD_Execute runs them.
    ''' </summary>
    Public CMD_Queue As New List(Of String)
    ''' <summary>
    ''' Asks for the loaded program to be started (RUN, gamepad, start button, tool change); the program runner takes
    ''' it back.
    ''' </summary>
    Public Req_Prog_Start As Boolean = False

    Private Macro_Depth As Integer = 0

    ''' <summary>
    ''' Runs the command lines of S (separated by line breaks) and then the queued ones through the interpreter, holding
    ''' the link as Kommandointerpreter (also from a running program, which gets it back afterwards). While someone else
    ''' holds the link S is queued and the result is False. Started from a free link, an earlier ESC is cleared first;
    ''' ESC drops the rest of the lines and the queue.
    ''' </summary>
    Public Function CMD_Execute(S As String) As Boolean
        Dim Frei As Boolean = Modus(ControlMessage.Frei)
        If Not Lock(ControlMessage.Kommandointerpreter, ControlMessage.Programm) Then
            If S <> "" Then CMD_Queue.Add(S)
            Return False
        End If
        If Frei Then ESC = False
        Run_Lines(S)
        While CMD_Queue.Count > 0
            If ESC Then CMD_Queue.Clear() : Exit While
            Dim Q As String = CMD_Queue(0)
            CMD_Queue.RemoveAt(0)
            Run_Lines(Q)
        End While
        Unlock(ControlMessage.Programm)
        Return True
    End Function

    ''' <summary>
    ''' Runs the queued command lines once the link is free; for a timer of the CNC window.
    ''' </summary>
    Public Sub CMD_Queue_Run()
        If CMD_Queue.Count = 0 OrElse Not Modus(ControlMessage.Frei) Then Exit Sub
        CMD_Execute("")
    End Sub

    ''' <summary>
    ''' Each line of T through CMD_EXEC, until ESC; macros calling macros stop 10 deep.
    ''' </summary>
    Private Sub Run_Lines(T As String)
        If T Is Nothing OrElse Macro_Depth > 10 Then Exit Sub
        Macro_Depth += 1
        For Each Z As String In Split_Str(T.Replace(vbCr, ""), vbLf, False, False)
            If ESC Then Exit For
            CMD_EXEC(Z)
        Next
        Macro_Depth -= 1
    End Sub

    ''' <summary>
    ''' Commands about the interpreter itself, taken before variables are put in: VARS shows the variables, CLEAR VARS
    ''' deletes them.
    ''' </summary>
    Private Function CMD_Intern(S As String) As Boolean
        Select Case S
            Case "VARS", "VARIABLEN"
                MessageDialog.MSG_Modal("CMD_VARS", String.Join(NL, Math_Vars.Select(Function(x) x.Key & " = " & x.Value)))
                Return True
            Case "CLEAR VARS", "VARIABLEN LÖSCHEN"
                Math_Vars.Clear()
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' An output command: "OUTPUT n ON|OFF" (AUSGANG, OUT), or the output's name followed by ON or OFF (AN, AUS); with G
    ''' Output_On/Output_Off (a program's output command) S is the number. Valid when S is one; the output is switched
    ''' unless Test_Only.
    ''' </summary>
    Public Function CMD_Is_Output(S As String, Test_Only As Boolean, G As GCodeCommand) As CMD_Result
        Dim I As Integer = -1
        Dim ON_ As Boolean = CMD_On_Off(S)
        If G = GCodeCommand.Output_On OrElse G = GCodeCommand.Output_Off Then
            I = CInt(Matheval(S, Unit2.None, 0)) - 1
            ON_ = G = GCodeCommand.Output_On
        ElseIf Begins_With(S, {"OUTPUT", "AUSGANG", "OUT"}) Then
            I = CMD_Input_Number(S)
        Else
            For K As Integer = 0 To 15
                If OP.Name(K) <> "" AndAlso Begins_With(S, OP.Name(K) & " ") AndAlso Strings.ContainsAnyOf(S.Substring(OP.Name(K).Length).Trim, "ON", "OFF", "AN", "AUS", "EIN") Then I = K : Exit For
            Next
        End If
        If I < 0 Then Return New CMD_Result(False, False)
        If Not Test_Only Then OUT_SET(I, ON_)
        Return New CMD_Result(True, True)
    End Function

    ''' <summary>
    ''' A spray program command: "MMS n" starts program n (1 to 5), "MMS OFF" or "MMS 0" stops it. Valid when S is one;
    ''' it is carried out unless Test_Only.
    ''' </summary>
    Public Function CMD_is_MMS(S As String, Test_Only As Boolean, G As GCodeCommand) As CMD_Result
        If Not Begins_With(S, "MMS") Then Return New CMD_Result(False, False)
        Dim N As Integer = CMD_Input_Number(S)
        If N = -1 AndAlso Strings.Ends_With(S, " ON", " AN", " EIN") Then N = 0
        If Not CMD_On_Off(S) Then N = -1
        If N > UBound(MMS.Name) Then Return New CMD_Result(False, False)
        If Not Test_Only Then MMS_Set(N)
        Return New CMD_Result(True, True)
    End Function

    ''' <summary>
    ''' Makes spray program N (from 0, -1 none) the running one: the aux outputs of the one before go off, its own on.
    ''' </summary>
    Private Sub MMS_Set(N As Integer)
        If MMS.Channel >= 0 Then
            For K As Integer = 0 To UBound(MMS.AUX_OUTS(MMS.Channel))
                If MMS.AUX_OUTS(MMS.Channel)(K) Then OUT_SET(K, False, False, True)
            Next
        End If
        MMS.Channel = N
        If N >= 0 Then
            For K As Integer = 0 To UBound(MMS.AUX_OUTS(N))
                If MMS.AUX_OUTS(N)(K) Then OUT_SET(K, True, False, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' "MACRO n" (MAKRO, 1 to 10) or a macro's name runs that macro's lines.
    ''' </summary>
    Private Function CMD_is_Macro(S As String) As Boolean
        Dim I As Integer = -1
        If Begins_With(S, {"MACRO", "MAKRO"}) Then
            I = CMD_Input_Number(S)
        Else
            For K As Integer = 0 To UBound(MA.Name)
                If MA.Name(K) <> "" AndAlso Strings.Gleich(S, MA.Name(K)) Then I = K : Exit For
            Next
        End If
        If Not IntHelpers.I_Range(I, MA.Makro) Then Return False
        Run_Lines(MA.Makro(I))
        Return True
    End Function

    ''' <summary>
    ''' The first number in S, counted from 0 ("WAIT INPUT 3 ON" gives 2); -1 without one.
    ''' </summary>
    Public Function CMD_Input_Number(S As String) As Integer
        Dim M As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(S, "\d+")
        If Not M.Success Then Return -1
        Return ParseInteger(M.Value, 0) - 1
    End Function

    ''' <summary>
    ''' False when S ends with OFF, AUS, 0, FALSE or LOW, else True.
    ''' </summary>
    Public Function CMD_On_Off(S As String) As Boolean
        Return Not Strings.ContainsAnyOf(Ab_Last(S.Trim, " "c), "OFF", "AUS", "0", "FALSE", "LOW")
    End Function

    ''' <summary>
    ''' Splits a command line into its commands, each a name followed by its value: "X10 Y-5 F 500" gives "X 10", "Y -5",
    ''' "F 500". A name runs up to the first character of a value (digits, signs, operators, brackets, space).
    ''' </summary>
    Public Function Split_CMDs(S As String) As IEnumerable(Of String)
        Dim L As New List(Of String)
        Dim C As String = "", V As String = ""
        Dim Im_Namen As Boolean = True
        For Each Ch As Char In S
            If Is_Math(Ch) Then
                Im_Namen = False
                V &= Ch
            ElseIf Not Im_Namen AndAlso C.Trim <> "" Then
                L.Add(C.Trim & " " & V.Trim)
                C = Ch : V = "" : Im_Namen = True
            Else
                C &= Ch : Im_Namen = True
            End If
        Next
        If C.Trim <> "" Then L.Add(C.Trim & " " & V.Trim)
        Return L
    End Function

    ''' <summary>
    ''' One command of Split_CMDs: its name (CMD) and value text (VAL), the value as a number, a length (and in steps per
    ''' axis) and a feed.
    ''' </summary>
    Public Function Split_CMD_Value(S As String) As CommandValue2
        Dim R As New CommandValue2
        Dim I As Integer = 0
        While I < S.Length AndAlso Not Is_Math(S(I))
            I += 1
        End While
        R.CMD = S.Substring(0, I).Trim.ToUpperInvariant
        R.VAL = S.Substring(I).Trim
        R.Raw = Matheval(R.VAL, Unit2.None, 0)
        R.Length = Matheval(R.VAL, Unit2.Length, 0)
        R.Feed = Matheval(R.VAL, Unit2.Feed, 0)
        For A As Axis = Axis.X To Axis.Z
            R.Steps(A) = MM2S(R.Length, A)
        Next
        Return R
    End Function

    ''' <summary>
    ''' Goes to the next (Dir 1) or previous (Dir -1) line of the loaded program, from the current one, whose text or
    ''' comment holds one of the keywords; nothing when there is none.
    ''' </summary>
    Public Sub Goto_Keyword(Keywords() As String, Dir As Integer)
        If CncWindow Is Nothing Then Exit Sub
        Dim L As List(Of c_Code_Line) = CncWindow.CNC_LST_Code.Items
        Dim D As Integer = PickInt(Dir < 0, -1, 1)
        Dim I As Integer = Aktuelle_Zeile + D
        While IntHelpers.I_Range(I, 0, L.Count - 1)
            If Strings.Enthält(L(I).CMD & " " & L(I).Comment, Keywords) Then CncWindow.Goto_Codeline(I) : Exit Sub
            I += D
        End While
    End Sub
#End Region

End Class
End Namespace
