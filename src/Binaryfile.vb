Imports System.IO ' Dateizugriffsfunktionen.
Imports System.IO.Compression ' Komprimierung.
Imports System.Security.Cryptography ' Verschlüsselung.

Namespace Calleza

Public Class Binaryfile : Implements IDisposable

    '#### Dateiname. ####
    Public D As String = ""

    '#### Dateistream. ####
    Dim FS As FileStream

    '#### Speicherstream. ####
    Dim MS As MemoryStream

    '#### Komprimierung / Dekomprimierung. ####
    Dim CO As GZipStream

    '#### Verschlüsselungsstream. ####
    Dim CS As CryptoStream

    '#### BinaryWriter. ####
    Dim BW As BinaryWriter

    '#### BinaryReader. ####
    Dim BR As BinaryReader

    '#### Invalid-Flag. ####
    Public Invalid As Boolean = False

    '#### Calleza-version. ####
    Public Version As Int32 = c_Build_Int

    '#### True für Lese-Modus. ####
    Public R As Boolean = True

    '#### True für Schreib-Modus. ####
    Public W As Boolean = False

    '#############################################################################################################################
    '########    SICHERER ZUGRIFF AUF NICHT INITIALISIERTE DATEN.
    Public Function Valid() As Boolean

        '#### Erzeugnis aus Invalidflag. ####
        Return Invalid = False

    End Function

    '#############################################################################################################################
    '########    DATEI ÖFFNEN.
    '########    D: Dateipfad.
    '########    R: Leseoperationen. False für Schreiboperationen.
    '########    C: Datei muss verschlüsselt werden / ist verschlüsselt.
    '########    Ignore_Version: Keine Versionsnummer einlesen.
    '########    No_Compression: Datein nicht komprimieren.
    Public Sub New(D As String, R As Boolean, Optional C As Boolean = False, Optional Ignore_Version As Boolean = False, Optional No_Compression As Boolean = False)

        '#### Dateimodus. ####
        Me.D = D
        Me.R = R
        W = Not R

        '#### Nicht lesbar? ####
        If R AndAlso File_Exists(D) = False Then : Invalid = True : Return : End If

        '#### Fehlschlagtimer. ####
        Dim DT = Now

        '#### Neuer Versuch. ####
Retry:  ' 5 secs for Retry
        Try

            '########    BINÄRDATEI ÖFFNEN.
            If R = True Then
                FS = New System.IO.FileStream(D, System.IO.FileMode.Open, System.IO.FileAccess.Read, FileShare.Read) '#### Lesen. ####
            Else
                FS = New System.IO.FileStream(D, System.IO.FileMode.Create, System.IO.FileAccess.Write, FileShare.None) '#### Erstellen. ####
            End If

            '########    VERSCHLÜSSELTE BINÄRDATEI ÖFFNEN.
            If C Then

                '#### Crypto provider and key. ####
                Dim DES As New DESCryptoServiceProvider
                DES.Key = CK
                DES.IV = CK

                '#### Lesend and writing. ####
                If R Then
                    CS = New CryptoStream(FS, DES.CreateDecryptor, CryptoStreamMode.Read)
                Else
                    CS = New CryptoStream(FS, DES.CreateEncryptor, CryptoStreamMode.Write)
                End If

                '#### BinaryReader/Writer. ####
                If R = True Then
                    BR = New BinaryReader(CS)
                Else
                    BW = New BinaryWriter(CS)
                End If

            Else ' Geöffnet um heraus zu lesen.

                If R Then

                    '#### Check for no compression and TAR. ####
                    Dim Header_First_Three_Bytes = FS.ReadByte + FS.ReadByte + FS.ReadByte
                    FS.Seek(0, SeekOrigin.Begin)

                    '#### Nicht komprimieren? ####
                    If No_Compression = False AndAlso Header_First_Three_Bytes = 617 Then


                        '#### Close ####
                        Close()

                        '#### Invalid. ####
                        Invalid = True

                        '#### TAR Importieren. ####
                        Import_Settings(D)

                        '#### EXIT. ####
                        Exit Sub

                    End If

                    '#### Komprimiert. Fremddatei mit Dateiköpfen 1F | 8B | 08 = 31 | 139 | 8 = 178 ####
                    If No_Compression = False AndAlso Header_First_Three_Bytes = 178 Then
                        CO = New GZipStream(FS, CompressionMode.Decompress) '### Decompress on the fly ####
                        BR = New BinaryReader(CO) ' Der eigentliche Reader arbeitet dann auf den Compress.
                    Else
                        BR = New BinaryReader(FS) '#### Not compressed. ####
                    End If
                Else

                    If No_Compression = False Then
                        CO = New GZipStream(FS, CompressionMode.Compress) '#### Compress on the fly. ####
                        BW = New BinaryWriter(CO) ' Der eigentliche Writer arbeitet dann auf den Compress.
                    Else
                        BW = New BinaryWriter(FS) '#### Not compressed. ####
                    End If
                End If

            End If

            '#### Versionsdatei. ####
            If Not Ignore_Version Then IO_I(Version)

        Catch ex As Exception

            '#### Schließen. ####
            Close()

            '#### Fehlschlagtimer <5 Sekunden. ####
            If Sekunden(DT) < 5 AndAlso Not Prog_Is_Closing Then
                DoEvents_Sleep(100)
                GoTo Retry
            End If

            '#### Unbrauchbar. ####
            Invalid = True

            '#### Hidden file is flag to not save. ####
            Dontsave(D)

            '#### Fehlschlag. ####
            Exit Sub

        End Try

    End Sub

    '#############################################################################################################################
    '########    EINE BINÄRDATEI ÖFFNEN.
    '########    STREAM: Datei.
    '########    IGNORE_VERSION: True um die Version nicht zu lesen.
    Public Sub New(Stream As Byte(), Ignore_Version As Boolean, Optional Datei As String = "")

        Try

            '#### Daten. ####
            R = True
            W = False
            D = Datei

            '#### Speichern. ####
            MS = New MemoryStream(Stream)
            CO = New GZipStream(MS, CompressionMode.Decompress)
            BR = New BinaryReader(CO)

            '#### Versionsdatei. ####
            If Not Ignore_Version Then IO_I(Version)

        Catch ex As Exception

            '#### Geschlossen. ####
            Invalid = True
            Close()

        End Try

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN.
    Protected Overridable Sub Dispose(Disposing As Boolean)

        If Disposing = True Then
            Close()
        End If

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN - FREIGEBEN.
    Public Sub Dispose() Implements IDisposable.Dispose

        Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN.
    Public Sub Close()

        '#### Alle Closing! ####
        Try

            Dim Objects() As Object = {BW, BR, CS, CO, FS, MS}
            For Each Objekt In Objects
                If Objekt IsNot Nothing Then Objekt.Close()
            Next

        Catch ex As Exception
        End Try

    End Sub

    '#############################################################################################################################
    '########    BOOLE.
    Public Sub IO_B(ByRef V As Boolean)
        If R Then V = BR.ReadBoolean() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    BYTE.
    Public Sub IO_8(ByRef V As Byte)
        If R Then V = BR.ReadByte() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    INTEGER32.
    Public Sub IO_I(ByRef V As Integer)
        If R Then V = BR.ReadInt32() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    INTEGER16.
    Public Sub IO_I16(ByRef V As Int16)
        If R Then V = BR.ReadInt16() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    ARRAY_INTEGER32.
    Public Sub IO_I(ByRef A As Integer())
        If R Then A = New Integer(R_I()) {} Else IO_I(UBound(A))
        For NN = 0 To UBound(A) : IO_I(A(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    LIST_INTEGER32.
    Public Sub IO_I(ByRef I As List(Of Integer))
        If R Then
            If R_B() Then
                I = New List(Of Integer)
                For NN = 0 To R_I() - 1 : I.Add(R_I()) : Next NN
            Else
                I = Nothing
            End If
        End If
        If W Then
            IO_B(If(I Is Nothing, False, True))
            If I IsNot Nothing Then
                IO_I(I.Count)
                For Each Z In I : IO_I(Z) : Next Z
            End If
        End If
    End Sub

    '#############################################################################################################################
    '########    DOUBLE.
    Public Sub IO_D(ByRef V As Double)
        If R Then V = BR.ReadDouble() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    STRING.
    Public Sub IO_S(ByRef V As String)
        If R Then V = BR.ReadString() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    LIST_STRING.
    Public Sub IO_S(ByRef L As List(Of String))
        If R Then
            For N = 0 To R_I() - 1 : L.Add(R_S()) : Next N
        Else
            IO_I(L.Count)
            For Each Z In L : BW.Write(Z) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    ENUM. TYPE SAFE.
    Public Sub IO_E(ByRef E As [Enum], Optional Def As [Enum] = Nothing)
        If Def Is Nothing Then Def = E
        If R Then E = To_E(BR.ReadString, Def) Else BW.Write(E.ToString)
    End Sub

    '#############################################################################################################################
    '########    UNSIGNED_INTEGER64.
    Public Sub IO_U64(ByRef V As ULong)
        If R Then V = BR.ReadUInt64() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    SINGLE.
    Public Sub IO_Single(ByRef V As Single)
        If R Then V = BR.ReadSingle() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    COLOR.
    Public Sub IO_Color(ByRef V As Color)
        If R Then
            V = Color.FromArgb(R_8, R_8, R_8, R_8)
        Else
            Dim E As Byte = V.A : IO_8(E)
            E = V.R : IO_8(E)
            E = V.G : IO_8(E)
            E = V.B : IO_8(E)
        End If
    End Sub

    '#############################################################################################################################
    '########    PUNKT.
    Public Sub IO_P(ByRef P As _Punkt._P)
        IO_D(P.X)
        IO_D(P.Y)
        IO_D(P.Z)
        IO_D(P.R)
    End Sub

    '#############################################################################################################################
    '########    PUNKT. SMALL.
    Public Sub IO_P_Small(ByRef P As _Punkt._P)

        IO_Single(P.X)
        IO_Single(P.Y)

    End Sub

    '#############################################################################################################################
    '########    ARRAY_PUNKT.
    Public Sub IO_P(ByRef P As _Punkt._P(), ByRef Count As Integer)
        IO_I(Count)
        If R Then P = New _Punkt._P(Count + 1) {}
        For NN = 0 To Count - 1 : IO_P(P(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    ARRAY_PUNKT. SMALL.
    Public Sub IO_P_Small(ByRef P As _Punkt._P(), ByRef Count As Integer)
        IO_I(Count)
        If R Then P = New _Punkt._P(Count + 1) {}
        For NN = 0 To Count - 1 : IO_P_Small(P(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    LINIE.
    Public Function IO_L(ByRef L As _Linie._L) As _Linie._L

        '#### Verbindungen. ####
        IO_P(L.P)
        IO_P(L.Q)

        '#### Objekt #Zug/#LOD/#DR; Layer; Tag-Objekt. ####
        IO_I(L.OBJ)
        IO_I(L.Layer)
        IO_I(L.Tag_I)

        '#### Kreisinfo. ####
        IO_I(L.Kreis)

        '#### Darstellen. ####
        IO_B(L.Paint)
        IO_B(L.Aktiv)
        IO_B(L.Visible)

        '#### Gruppierungen. ####
        IO_I(L.Gruppierungen)

        Return L

    End Function

    '#############################################################################################################################
    '########    LIST_LINIE.
    Public Sub IO_L(ByRef L As List(Of _Linie._L))
        If R Then
            For N = 0 To R_I() - 1 : L.Add(IO_L(New _Linie._L)) : Next N
        Else
            IO_I(L.Count)
            For Each Z In L : IO_L(Z) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    KONTUR_K.
    Public Sub IO_K(ByRef K As _K)
        If R Then K = New _K(Me) Else K.OS(Me)
    End Sub

    '#############################################################################################################################
    '########    LIST_KONTUR_K.
    Public Sub IO_K(ByRef L As List(Of _K))
        If R Then
            For N = 0 To R_I() - 1 : L.Add(New _K(Me)) : Next N
        End If
        If W Then
            IO_I(L.Count)
            For Each Z In L : Z.OS(Me) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    LIST_LIST_KONTUR_K.
    Public Sub IO_K(L As List(Of List(Of _K)))
        If R Then
            For N = 0 To R_I() - 1
                L.Add(New List(Of _K))
                IO_K(L(L.Count - 1))
            Next
        End If

        If W Then
            IO_I(L.Count)
            For Each Z In L
                IO_K(Z)
            Next
        End If
    End Sub

    '#############################################################################################################################
    '########    KREISBOGEN.
    Public Sub IO(ByRef L As List(Of c_Bogenkontur), Optional Small As Boolean = False)
        If R Then
            For N = 0 To R_I() - 1 : L.Add(New c_Bogenkontur(Me, False, Small)) : Next N
        End If
        If W Then
            IO_I(L.Count)
            For Each Z In L : Z.OS(Me, False, Small) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    RAEUMKONTUREN.
    Public Sub IO(ByRef L As List(Of c_Räumkontur))
        If R Then
            For N = 0 To R_I() - 1 : L.Add(New c_Räumkontur(Me)) : Next N
        End If
        If W Then
            IO_I(L.Count)
            For Each Z In L : Z.OS(Me) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    BITMAP.
    Public Sub IO_IMG(ByRef BMP As Bitmap)

        '#### Dateiendung. ####
        Dim EXT As String = ""

        '############################################################################

        '#### Lesen. ####
        If R Then

            '#### TYP; NOTHING, JPG, PNG ####
            Select Case BR.ReadString
                Case "NOTHING" : Exit Sub
                Case "JPG" : EXT = Datei.JPG_Test
                Case "PNG" : EXT = Datei.PNG_Test
            End Select

            '#### Write to disk. ####
            Write_Binaryfile(EXT, BR.ReadBytes(BR.ReadInt32))

            '#### Read Bitmap back in. #####
            Dim BMB = New Bitmap(EXT)
            BMP = New Bitmap(BMB)
            BMB.Dispose()

            '############################################################################

            '#### Schreiben. ####
        Else

            '#### Bild ist valid. ####
            If BMP Is Nothing Then BW.Write("NOTHING") : Exit Sub
            BMP.Save(Datei.JPG_Test, Imaging.ImageFormat.Jpeg)
            BMP.Save(Datei.PNG_Test, Imaging.ImageFormat.Png)

            '#### Nehme die kleinsten Daten. ####
            If File_Size(Datei.JPG_Test) * 1.5 < File_Size(Datei.PNG_Test) Then
                '#### Jepgs sind normalerweise sau gut. ####
                EXT = Datei.JPG_Test
                BW.Write("JPG")
            Else
                '#### Aber es gibt auch PNG's mit transparenten Informationen und auch Webbased HTML grafiken. ####
                EXT = Datei.PNG_Test
                BW.Write("PNG")
            End If

            '#### Write to binaryfile. ####
            BW.Write(File_Size(EXT))
            BW.Write(Read_Binaryfile(EXT))

        End If

        '#### Delete temporary files. ####
        File_Delete(Datei.JPG_Test)
        File_Delete(Datei.PNG_Test)

    End Sub

    Public Function R_B() As Boolean
        Return BR.ReadBoolean()
    End Function

    Public Function R_8() As Byte
        Return BR.ReadByte()
    End Function

    Public Function R_I() As Integer
        Return BR.ReadInt32
    End Function

    Public Function R_U64() As ULong
        Return BR.ReadUInt64
    End Function

    Public Function R_D() As Double
        Return BR.ReadDouble()
    End Function

    Public Function R_S() As String
        Return BR.ReadString()
    End Function

End Class

End Namespace
