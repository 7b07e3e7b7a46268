' Resolves register and port names to numeric addresses for the connected controller. ADDR looks
' the name up in one of two address tables, picked by the firmware family, and returns -1 when
' there is no firmware, the name is empty or "NONE", or the lookup reports nothing. B_CONST and
' PRT_REG build on ADDR.
Namespace Calleza
Public Class AVR
    Private Shared M328 As New c_Setting("", True, Get_Res_Str("AVR_IO_M328"), "", False)
    Private Shared DB64 As New c_Setting("", True, Get_Res_Str("AVR_IO_DB64"), "", False)
    Public Shared Function ADDR(ByVal S As String) As Integer
        If CNC Is Nothing OrElse CNC.FW Is Nothing Then
            Return -1
        End If

        ' Upper-cased before the empty and NONE checks and the table lookup.
        S = S.ToUpperInvariant
        If S = "" OrElse Strings.Gleich(S, "NONE") Then
            Return -1
        End If

        ' Firmware of the DB64 family selects which address table is searched.
        If CNC.FW.IsDb64Family() Then
            ADDR = DB64.ReadNumberWithBase(S)
        Else
            ADDR = M328.ReadNumberWithBase(S)
        End If

        If ADDR = -1 Then DebugPrint("AVR ADDR NOT FOUND", S, "", "", "", "", "", "", "", "", "", "")
    End Function
    Public Shared Function B_CONST(ByVal S As String) As Byte
        ' A missing name gives -1, which masks to &HFF, so an unknown constant yields 255 instead
        ' of failing.
        Return CByte(ADDR(S) And &HFF)
    End Function
    Public Shared Function PRT_REG(ByVal P As String, ByVal R As PORT_REG) As Integer
        If P = "" Then Return -1

        Dim B As Integer = ADDR("PORT" & P.Trim)
        If B = -1 Then Return -1
        ' Example: P " B " is trimmed, so "PORTB" is looked up, and then "PORT_OFFSET_" plus the
        ' enum member name of R is added to that base.
        Return B + ADDR("PORT_OFFSET_" & R.ToString)
    End Function
End Class
End Namespace
