' Holds the shared constants and shared objects used throughout the namespace: numeric limits,
' boolean and mouse-button aliases, size units, single-bit masks, fixed counts, keyword strings,
' tolerances, Windows message codes, time units and formatting objects. Because it is a Module,
' its members can be used without qualification. The arrays, the culture and the string formats
' are ordinary public fields rather than constants, so one object is shared by every caller and
' changing it affects all of them.
Imports System.Globalization
Namespace Calleza
Public Module Konstanten

    ''' <summary>
    ''' N_DEF has the same value as D_MIN, so a comparison against one also matches the other.
    ''' </summary>
    Public Const N_DEF As Double = Double.MinValue

    'Wertgrenzen und Bereiche
    Public Const D_MIN As Double = Double.MinValue
    Public Const D_MAX As Double = Double.MaxValue
    Public Const S_MIN As Single = Single.MinValue
    Public Const S_MAX As Single = Single.MaxValue
    Public Const B_Max As Byte = Byte.MaxValue
    Public Const I32_MIN As Integer = Integer.MinValue
    Public Const I32_MAX As Integer = Integer.MaxValue
    Public Const I16_MIN As Short = Short.MinValue
    Public Const I16_MAX As Short = Short.MaxValue
    Public Const U16_MAX As UShort = UShort.MaxValue
    Public Const U32_MAX As UInteger = UInteger.MaxValue
    Public Const U64_MAX As ULong = ULong.MaxValue

    'Sonstiges
    Public Const Y As Boolean = True
    Public Const N As Boolean = False

    Public Const YS As Boolean = True 'YES-OBEN; special
    Public Const NO As Boolean = False 'NO-OBEN; special

    Public Const M_L As MouseButtons = MouseButtons.Left    'Maustaste
    Public Const M_R As MouseButtons = MouseButtons.Right   'Maustaste
    Public Const M_C As MouseButtons = MouseButtons.Middle  'Maustaste
    Public Const M_N As MouseButtons = MouseButtons.None    'Maustaste

    ''' <summary>
    ''' The ^ operator returns a Double, which is narrowed here to Integer. GB is 1073741824; the
    ''' next power, 2^31, would exceed the Integer range.
    ''' </summary>
    Public Const KB As Integer = 2 ^ 10
    Public Const MB As Integer = 2 ^ 20
    Public Const GB As Integer = 2 ^ 30

    ''' <summary>
    ''' B_8(i) equals 2^i, a mask with only bit i set. For example, (x And B_8(3)) &lt;&gt; 0 tests
    ''' bit 3, whose value is 8.
    ''' </summary>
    Public B_8() As Byte =
    {
        1, 2, 4, 8, 16, 32, 64, 128
    }
    ''' <summary>
    ''' The last entry, 2147483648, is 2^31. It only fits because the element type is UInteger.
    ''' </summary>
    Public B_32() As UInteger =
    {
        1, 2, 4, 8, 16, 32, 64, 128,
        256, 512, 1024, 2048, 4096, 8192, 16384, 32768,
        65536, 131072, 262144, 524288, 1048576, 2097152, 4194304, 8388608,
        16777216, 33554432, 67108864, 134217728, 268435456, 536870912, 1073741824, 2147483648
    }

    ''' <summary>
    ''' The final entry, 2^63, exceeds the Long range and needs the UL suffix to be read as a ULong
    ''' literal.
    ''' </summary>
    Public B_64() As ULong =
    {
        1, 2, 4, 8, 16, 32, 64, 128,
        256, 512, 1024, 2048, 4096, 8192, 16384, 32768,
        65536, 131072, 262144, 524288, 1048576, 2097152, 4194304, 8388608,
        16777216, 33554432, 67108864, 134217728, 268435456, 536870912, 1073741824, 2147483648,
        4294967296, 8589934592, 17179869184, 34359738368, 68719476736, 137438953472, 274877906944, 549755813888,
        1099511627776, 2199023255552, 4398046511104, 8796093022208, 17592186044416, 35184372088832, 70368744177664, 140737488355328,
        281474976710656, 562949953421312, 1125899906842624, 2251799813685248, 4503599627370496, 9007199254740992, 18014398509481984, 36028797018963968,
        72057594037927936, 144115188075855872, 288230376151711744, 576460752303423488, 1152921504606846976, 2305843009213693952, 4611686018427387904, 9223372036854775808UL
    }

    Public Class ModuleCounts
        Public Const ADC As Integer = 8
        Public Const INP As Integer = 16
        Public Const OUT As Integer = 16
        Public Const MMS As Integer = 5
        Public Const MKR As Integer = 10
    End Class
    Public Const c_Name As String = "NAME"
    Public Const c_Delete As String = "DELETE"
    Public Const c_Decouple As String = "DECOUPLE"
    Public Const c_Hidden As String = "HIDDEN"
    Public Const c_Locked As String = "LOCKED"
    Public Const C_None As String = "NONE"
    Public Const c_Datei As String = "DATEI"
    Public Const c_Yes As String = "YES"
    Public Const c_No As String = "NO"
    Public Const c_Rename As String = "RENAME"
    Public Const c_Suitability As String = "SUITABILITY"
    Public Const c_New_PS As String = "NEW_PS"
    Public Const c_DEF_PS As String = "DEF_PS"
    Public Const c_List_All As String = "LIST_ALL"
    Public Const c_User_Edit As String = "_USER_EDIT"
    Public Const c_Multiselection As String = "MULTI_SELECTION"
    Public Const c_Not_Applicable As String = "NOT_APPLICABLE"

    Public Const c_Bremshöhe As Double = 0.5
    ''' <summary>
    ''' Float accepts leading and trailing whitespace, a sign, a decimal point and an exponent, but
    ''' not thousands separators.
    ''' </summary>
    Public Const Numberstyle As NumberStyles = NumberStyles.Float
    Public Class Tolerances

        ''' <summary>
        ''' 1 / 1000.0 evaluates to 0.001.
        ''' </summary>
        Public Const OFFS_ADD_C As Double = 1 / 1000.0
    End Class
    ''' <summary>
    ''' Toleranz für ein Durchsuchen ohne Filter um einen Wert der einen signifikanten Unterschied hat
    ''' </summary>
    Public Const c_Toleranz_Mehrdeutig As Double = 8
    ''' <summary>
    ''' Evaluates to 0.02, and c_Toleranz_Automatik below evaluates to 0.1.
    ''' </summary>
    Public Const c_Toleranz_Halbautomatik As Double = 1 / 50
    Public Const c_Toleranz_Automatik As Double = 1 / 10
    ''' <summary>
    ''' Evaluates to 1e-10.
    ''' </summary>
    Public Const c_Fractionmarker As Double = 1 / 10000000000
    ''' <summary>
    ''' These are the Win32 WM_SYSCOMMAND (0x0112) and WM_NCLBUTTONDOWN (0x00A1) message codes. The
    ''' &amp; suffix makes each literal a Long, which is then narrowed to Int32.
    ''' </summary>
    Public Const WM_Syscommand As Int32 = &H112&
    Public Const WM_NCLButtonDown As Int32 = &HA1&
    ''' <summary>
    ''' These are 2^16 and 2^15.
    ''' </summary>
    Public Const I_2H16 As Integer = 65536
    Public Const I_2H15 As Integer = 32768
    Public Const c_Day_s As Double = 86400
    Public Const c_Day_h As Double = 24
    ''' <summary>
    ''' 86400 s multiplied by 1000 gives 86,400,000 ms per day.
    ''' </summary>
    Public Const c_Day_ms As Double = c_Day_s * 1000
    ''' <summary>
    ''' Passing False for useUserOverride keeps the user's regional settings out, so "." is always
    ''' the decimal separator.
    ''' </summary>
    Public EN_US As New CultureInfo("en-US", False)
    ''' <summary>
    ''' Far alignment right-aligns left-to-right text, and Center centers it.
    ''' </summary>
    Public Rechtsbündig As New Drawing.StringFormat With {.Alignment = Drawing.StringAlignment.Far}
    Public Zentriert As New Drawing.StringFormat With {.Alignment = Drawing.StringAlignment.Center}

End Module
End Namespace
