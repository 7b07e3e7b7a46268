' Checks the running assembly against two numbers stored in its own bytes. IC reads the whole file
' and sums each byte times its offset, leaving out offsets 200 to 300. While scanning, it reads a
' twenty-character number after each of two marker byte sequences: the expected sum and a scan
' limit. A wrong sum, or a file longer than the limit plus 15000 bytes, shows a message and ends
' the program.
Namespace Calleza
Public Module ICM
    Public Sub IC()
        Dim fs = New System.IO.FileStream(
            System.Reflection.Assembly.GetExecutingAssembly().Location,
            System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim br = New System.IO.BinaryReader(fs)

        Dim FL As Integer = CInt(fs.Length)
        Dim BF(FL) As Byte
        br.Read(BF, 0, FL)

        Dim C1 As Long = 0
        Dim C2 As Long = 0
        Dim S2 As Integer = Integer.MaxValue
        For a As Integer = 0 To FL - 1
            If a < 200 OrElse a > 300 Then
                ' Weighting by offset makes moved bytes change the sum, e.g. value 5 at offset 400
                ' adds 2000.
                C1 = C1 + BF(a) * a
                If BF(a) = &H33 AndAlso BF(a - 1) = &H32 AndAlso BF(a - 2) = &H31 Then
                    If BF(a - 3) = &H58 Then
                        Dim Z As String = ""
                        For b As Integer = 1 To 20
                            Z = Z & Chr(BF(a + b))
                        Next
                        ' Jumping past the parsed digits keeps them out of the sum.
                        a = a + 21
                        C2 = CLng(Val(Z))
                    End If
                    If BF(a - 3) = &H59 Then
                        Dim Z As String = ""
                        For b As Integer = 1 To 20
                            Z = Z & Chr(BF(a + b))
                        Next
                        a = a + 21
                        S2 = CInt(Val(Z))
                    End If
                End If
            End If
            ' Until the limit is parsed it stays Integer.MaxValue, so the whole file is scanned.
            If a > S2 Then Exit For
        Next

        br.Close()
        fs.Close()

        If C1 <> C2 OrElse FL > (S2 + 15000) Then
            MsgBox(DS("Fehler, bitte an den Partner weiterleiten, an dem das Programm ging"))
            End
        End If
    End Sub

    ''' <summary>
    ''' The message is given as plain text and is returned as it is.
    ''' </summary>
    Private Function DS(ByVal S As String) As String
        Return S
    End Function
End Module
End Namespace
