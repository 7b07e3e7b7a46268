' Collects diagnostic output in the in-memory log Debug_Text, newest line first. Variants print
' only when a flag or condition holds, set a message off with marker lines, count calls, print
' arrays or lay out aligned tables. All printing ends in DBG_OUT, which adds a timestamp and trims
' the log. DebugPrintReport also files each line in Debug_Report. Table output needs DP_T_Start,
' then DP_T_Add calls, then DP_T_Print.
Imports System.Drawing.Drawing2D
Namespace Calleza
Module Debugging

    Public Debug_Window_Open As Boolean = False
    Public Debug_Text As String = ""
    Public Debug_Disable As Boolean = False

    Public Markerstr As String = "########################################################################"
    Public Debug_Report As New List(Of String)

#Region "Debugging"

    Public Sub DebugPrintReport(Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "", Optional ByVal S6 As String = "", Optional ByVal S7 As String = "", Optional ByVal S8 As String = "", Optional ByVal S9 As String = "", Optional ByVal S10 As String = "", Optional ByVal S11 As String = "", Optional ByVal S12 As String = "")
        ' The twelve parts are joined with tabs and passed to String_Lists.AddIfUnique for
        ' Debug_Report; the same parts are then printed like DebugPrint.
        String_Lists.AddIfUnique(Debug_Report, Verketten(New String() {S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12}, vbTab, True, 0, -1), True)
        DebugPrint(S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12)
    End Sub
    Public Sub DebugPrintIfVersion(Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "", Optional ByVal S6 As String = "", Optional ByVal S7 As String = "", Optional ByVal S8 As String = "", Optional ByVal S9 As String = "", Optional ByVal S10 As String = "", Optional ByVal S11 As String = "", Optional ByVal S12 As String = "")
        If c_Debugversion Then
            DBG_OUT(Verketten(New String() {S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12}, vbTab, True, 0, -1))
        End If
    End Sub
    Public Sub DebugPrint(Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "", Optional ByVal S6 As String = "", Optional ByVal S7 As String = "", Optional ByVal S8 As String = "", Optional ByVal S9 As String = "", Optional ByVal S10 As String = "", Optional ByVal S11 As String = "", Optional ByVal S12 As String = "")
        DBG_OUT(Verketten(New String() {S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12}, vbTab, False, 0, -1))
    End Sub
    Public Sub DebugPrintIfFlagged(Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "", Optional ByVal S6 As String = "", Optional ByVal S7 As String = "", Optional ByVal S8 As String = "", Optional ByVal S9 As String = "", Optional ByVal S10 As String = "", Optional ByVal S11 As String = "", Optional ByVal S12 As String = "")
        If Modul_Paint_Debug.Debugflag Then
            DBG_OUT(Verketten(New String() {S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12}, vbTab, False, 0, -1))
        End If
    End Sub
    Public Sub DebugPrintEmphasized(Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "", Optional ByVal S6 As String = "", Optional ByVal S7 As String = "", Optional ByVal S8 As String = "", Optional ByVal S9 As String = "", Optional ByVal S10 As String = "", Optional ByVal S11 As String = "", Optional ByVal S12 As String = "")
        ' The Markerstr lines above and below set the message apart in the log.
        DebugPrint(Markerstr)
        DebugPrint(S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12)
        DebugPrint(Markerstr)
    End Sub
    Public Sub DebugPrintIfCondition(ByVal C As Boolean, Optional ByVal S1 As String = "", Optional ByVal S2 As String = "", Optional ByVal S3 As String = "", Optional ByVal S4 As String = "", Optional ByVal S5 As String = "")
        ' Only the first five strings are forwarded, unlike the twelve-part variants.
        If C Then DebugPrint(S1, S2, S3, S4, S5)
    End Sub
    Public Sub DebugPrintIfEnabled(Optional ByVal A As String = "", Optional ByVal B As String = "", Optional ByVal C As String = "", Optional ByVal D As String = "", Optional ByVal E As String = "", Optional ByVal F As String = "", Optional ByVal G As String = "")
        If Debug_Disable = False Then DebugPrint(A, B, C, D, E, F, G)
    End Sub

    Dim _DCS As String = "", _DCC As Integer = 0
    Public Sub DebugCount(Optional ByVal s As String = "")
        ' Both statements after the colon belong to the Else branch. A new label is stored and its
        ' counter restarts, while an empty argument continues counting under the previous label.
        If s = "" Then s = _DCS Else _DCS = s : _DCC = 0
        DebugPrint(_DCS, IntHelpers.Pre_Inc(_DCC, 1))
    End Sub

    Dim DP_Table As New List(Of String())
    Public Sub DP_T_Start()
        DP_Table.Clear()
    End Sub
    Public Sub DP_T_Add(S() As String)
        DP_Table.Add(S)
    End Sub
    Public Sub DP_T_Add(C As Boolean, S() As String)
        If C Then DP_Table.Add(S)
    End Sub
    ''' <summary>
    ''' DP_Table is not cleared here, so rows keep building up until DP_T_Start runs again.
    ''' </summary>
    Public Sub DP_T_Print()

        ' Widths cover up to 21 columns (indices 0 to 20). Each cell is right-aligned to its
        ' column's widest entry plus one space, so widths 3 and 5 give fields of 4 and 6
        ' characters.
        Dim L(20) As Integer
        For Each S As String() In DP_Table
            For I As Integer = 0 To UBound(S)
                L(I) = Max(L(I), S(I).Length)
            Next
        Next
        For Each S As String() In DP_Table
            Dim O As String = ""
            For I As Integer = 0 To UBound(S)
                O &= S(I).PadLeft(L(I) + 1)
            Next
            DBG_OUT(O)
        Next

    End Sub
    ''' <summary>
    ''' Prints a blank line, then a header with the item count, then each item moved into the second
    ''' tab column by an empty first part.
    ''' </summary>
    Public Sub DebugPrint(ByVal S() As String)
        DebugPrint()
        DebugPrint("String Array print / " & UBound(S) + 1 & " Items:")
        For Each SI In S
            DebugPrint("", SI)
        Next
    End Sub
    Private Sub DBG_OUT(ByVal S As String)
        ' Each entry is put in front of the log with a seconds:hundredths stamp, so Debug_Text
        ' reads newest first.
        Debug_Text = Now.ToString("ss:ff") & " " & S & vbNewLine & Debug_Text
        ' Once the log passes 50000 characters it is cut to its first 2500, which keeps only the
        ' most recent entries.
        If Debug_Text.Length > 50000 Then Debug_Text = Debug_Text.Substring(0, 2500)

    End Sub

    Public Sub Print(ByVal A() As Boolean)

        ' The field width is the digit count of the highest index plus one. For example, 12
        ' entries give UBound 11 and width 3, so the index row and the Y/_ row line up column by
        ' column.
        Dim L As Integer = UBound(A).ToString.Length + 1

        Dim S As New Text.StringBuilder
        For X As Integer = 0 To UBound(A) : S.Append(X.ToString.PadLeft(L)) : Next
        DBG_OUT(S.ToString)
        S = New Text.StringBuilder
        For X As Integer = 0 To UBound(A) : S.Append(A(X).PickString("Y", "_").PadLeft(L)) : Next
        DBG_OUT(S.ToString)

    End Sub
#End Region

End Module
End Namespace
