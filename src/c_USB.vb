' Wraps a serial port for the controller link. Init opens the port with 8 data bits, no parity and
' one stop bit. Send writes bytes. Read sends a command byte with an optional payload and then
' waits for an exact reply length in the shared Buffer, which Str, Hex, ToDecimal, ReadUInt16 and
' ReadUInt32 decode afterwards. With IsCnc set, errors, short replies and sending in Frei mode
' raise CNC messages or CNC.Shutdown; otherwise failures stay silent. A reply must be decoded
' before the next Read, because a failed Read clears Buffer.
Imports System.Threading

Namespace Calleza

Public Class c_USB

    Friend WithEvents USB As New IO.Ports.SerialPort
    Public PortName As String = ""
    ''' <summary>
    ''' Has 1025 elements, and Read copies at most 1024 of them.
    ''' </summary>
    Public Buffer(1024) As Byte
    Public IsCnc As Boolean = True

    '=============================================

    Public Sub New(IS_CNC As Boolean)
        IsCnc = IS_CNC
    End Sub

    Public Function Init(Port As String, Optional Baud As Integer = 1000000) As Boolean

        PortName = Port

        If IsCnc Then
            CNC_MSG_CLR("", RunState.All)
        End If

        Try

            ' Closing first lets Init reopen an already open port with new settings.
            Close()

            If Not Check_Port(Port) Then
                Return False
            End If

            With USB
                .PortName = Port
                .BaudRate = Baud
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Open()
                ' After a short pause, stale bytes are discarded so the first reply isn't mixed
                ' with old data.
                Sleep(50)
                If Not .IsOpen Then
                    If IsCnc Then
                        CNC_MSG("USB_Blocked", {Port}, RunState.Init, False, 0)
                    End If
                    Return False
                End If
                .DiscardInBuffer()
                .DiscardOutBuffer()
            End With

            If IsCnc Then
                ' Clears the flag so Send and Read work again after an earlier shutdown.
                CNC._Shutdown = False
            End If

            Return True

        Catch ex As Exception
            If IsCnc Then
                CNC_MSG("USB_Blocked", {Port}, RunState.Init, False, 0)
            End If
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns True only if the port is in the system list. Otherwise it returns False, and shows a
    ''' message when IsCnc and MSG are set.
    ''' </summary>
    Public Function Check_Port(Port As String, Optional MSG As Boolean = True) As Boolean

        If IO.Ports.SerialPort.GetPortNames.Contains(Port) Then
            Return True

        ElseIf IsCnc Then
            If MSG Then
                CNC_MSG("USB_NA", {Port}, RunState.Init, False, 0)

            End If

        End If

    End Function

    Private Sub ERR(o As Object, e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles USB.ErrorReceived
        If IsCnc Then
            CNC.Shutdown("USB_Error", Nothing)
        End If
    End Sub

    '-----------------------------------------------

    Public Sub Send(B As Byte)
        Send({B})
    End Sub

    Public Sub Send(B() As Byte, Optional L As Integer = -1)

        If IsCnc Then
            If CNC._Shutdown Then
                Exit Sub
            End If
        End If

        If Not USB.IsOpen Then
            Exit Sub
        End If

        If IsCnc Then
            ' Writing while the machine is in Frei mode shuts it down instead of sending.
            If CNC.Modus(ControlMessage.Frei) Then
                CNC.Shutdown("Unlocked", Nothing)
                Exit Sub
            End If
        End If

        Try
            ' With the default L of -1, the whole array is written.
            USB.Write(B, 0, OrIfNegative(L, B.Length))
        Catch ex As Exception
            If IsCnc Then
                CNC.Shutdown("USB_Error", Nothing)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Polls every 1 ms until Bytes2Read bytes are waiting or Timeout seconds pass. Only an exact
    ''' count succeeds, so more or fewer bytes both count as failure. No_CMD skips sending, to
    ''' collect a reply to an earlier Send.
    ''' </summary>
    Public Function Read(CMD As CMD, Bytes2Read As Integer, Optional Data() As Byte = Nothing, Optional Timeout As Double = 0.5, Optional No_CMD As Boolean = False) As Boolean

        If IsCnc Then
            If CNC._Shutdown Then
                Return False
            End If
        End If

        Try

            If Not No_CMD Then
                Send(Concat_B_A({CByte(CMD)}, Data))
            End If

            Dim T As Date = Now
            While USB.BytesToRead < Bytes2Read AndAlso Sekunden(T) < Timeout
                Sleep(1)
            End While

            Dim A As Integer = USB.BytesToRead

            ' Nothing is read when nothing came: Mono's SerialPort.Read waits for a byte even when none is asked for.
            If A > 0 Then USB.Read(Buffer, 0, Min(A, 1024))

            If A = Bytes2Read Then
                Return True
            Else
                If IsCnc Then
                    ' During Bootloader or Identify a wrong length is tolerated without shutdown.
                    If Enum_Extensions.DoesNotContain(CNC.CM, ControlMessage.Bootloader, ControlMessage.Identify) Then
                        CNC.Shutdown("USB_Error", Nothing)
                    End If
                End If
            End If

        Catch ex As Exception
            If IsCnc Then
                CNC.Shutdown("USB_Error", Nothing)
            End If

        End Try

        ' Clearing on failure keeps an older reply from being decoded as this one.
        Array_Extensions.Init(Buffer, CByte(0), 0, -1)

        Return False

    End Function

    ''' <summary>
    ''' A and E are inclusive Buffer indexes.
    ''' </summary>
    Public Function Str(A As Integer, E As Integer) As String
        Str = ""
        For I As Integer = A To E
            Str &= Chr(Buffer(I))
        Next
    End Function

    Public Function Hex(A As Integer, E As Integer) As String
        Hex = ""
        For I As Integer = A To E
            Hex &= Conversion.Hex(Buffer(I)).PadLeft(2, "0"c)
        Next
    End Function

    Public Function ToDecimal(A As Integer, E As Integer) As String
        ToDecimal = ""
        For I As Integer = A To E
            ToDecimal &= Buffer(I).ToString.PadLeft(3, "0"c) & vbTab
        Next
    End Function

    ''' <summary>
    ''' Little-endian: bytes 52 and 18 give 52+18*256 = 4660.
    ''' </summary>
    Public Function ReadUInt16(Optional A As Integer = 0) As UInteger
        ReadUInt16 = Buffer(A) + Buffer(A + 1) * 256UI
    End Function


    ''' <summary>
    ''' Combines C bytes starting at A, little-endian, reading from the highest byte down, so C of 2
    ''' reads a 16-bit value.
    ''' </summary>
    Public Function ReadUInt32(Optional A As Integer = 0, Optional C As Integer = 4) As UInteger
        ReadUInt32 = 0UI
        For I As Integer = (C - 1) To 0 Step -1
            ReadUInt32 = (ReadUInt32 << 8) + Buffer(I + A)
        Next
    End Function

    ''' <summary>
    ''' Expects a 32-byte reply and returns a string of spaces if the read fails.
    ''' </summary>
    Public Function ReadIdentity() As String

        If Read(CMD.Identify, 32) Then
            ReadIdentity = Str(0, 31)
        Else
            ReadIdentity = "                      "
        End If

    End Function

    Public Sub Close()
        If USB.IsOpen Then
            USB.Close()
        End If
    End Sub

End Class
End Namespace
