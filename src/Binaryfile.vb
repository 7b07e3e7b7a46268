Imports System.IO ' Dateizugriffsfunktionen.
Imports System.IO.Compression ' Komprimierung.
Imports System.Security.Cryptography ' Verschlüsselung.

Namespace Calleza

''' <summary>
''' Reads or writes a binary data file through paired IO methods. Each method takes its value ByRef.
''' Depending on IsReading, it either fills the value from the BinaryReader BR or writes it with the
''' BinaryWriter BW, so one routine can serve both load and save if both sides make the same calls
''' in the same order. The constructors build a stream chain: a file or memory stream, then either a
''' DES CryptoStream or a GZipStream. Unless told otherwise, they then transfer the Int32 Version as
''' the first value, so callers can branch on the version the file was written with. A failed open
''' sets Invalid instead of throwing, and Close takes the chain down from the reader or writer
''' inward.
''' </summary>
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
    Public IsReading As Boolean = True

    '#### True für Schreib-Modus. ####
    Public IsWriting As Boolean = False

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
        ' Exactly one mode flag is true. Every IO method checks IsReading (some also IsWriting) to
        ' choose BR or BW, and Close rethrows only when IsWriting.
        IsReading = R
        IsWriting = Not R

        '#### Nicht lesbar? ####
        If R AndAlso File_Exists(D) = False Then : Invalid = True : Return : End If

        '#### Fehlschlagtimer. ####
        Dim DT = Now

        '#### Neuer Versuch. ####
Retry:  ' 5 secs for Retry
        ' Retry target: if any step below throws, the catch closes what was opened and jumps back
        ' here for up to about five seconds since DT, so a briefly locked file can still be
        ' opened. A missing file in read mode returns earlier with Invalid set and never reaches
        ' this point.
        Try

            '########    BINÄRDATEI ÖFFNEN.
            If R = True Then
                ' Read mode opens an existing file and lets other readers share it.
                FS = New System.IO.FileStream(D, System.IO.FileMode.Open, System.IO.FileAccess.Read, FileShare.Read) '#### Lesen. ####
            Else
                ' Write mode creates or truncates the file and keeps others out until Close.
                FS = New System.IO.FileStream(D, System.IO.FileMode.Create, System.IO.FileAccess.Write, FileShare.None) '#### Erstellen. ####
            End If

            '########    VERSCHLÜSSELTE BINÄRDATEI ÖFFNEN.
            If C Then

                '#### Crypto provider and key. ####
                Dim DES As New DESCryptoServiceProvider
                ' KeyBytes serve as both Key and IV, so a file can only be decrypted with the same
                ' KeyBytes that encrypted it.
                DES.Key = KeyBytes
                DES.IV = KeyBytes

                '#### Lesend and writing. ####
                If R Then
                    ' Encrypted files skip the compression branch below: the reader or writer sits
                    ' directly on the CryptoStream over FS, with no GZipStream.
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

                ' Unencrypted reading sums the first three bytes to choose a format.
                ' FileStream.ReadByte returns -1 at end of file, so an empty or very short file
                ' gives a small or negative sum and falls through to the uncompressed reader.
                If R Then

                    '#### Check for no compression and TAR. ####
                    Dim Header_First_Three_Bytes = FS.ReadByte + FS.ReadByte + FS.ReadByte
                    ' Rewinds after sniffing so the version Int32 and the data are read from
                    ' offset 0. The next check sends a byte sum of 617 to Import_Settings(D) and
                    ' returns with Invalid set, so callers must test Valid even when the file
                    ' exists.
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
                        ' On a match, BR reads through a decompressing GZipStream. Any other sum,
                        ' or No_Compression, reads the file bytes directly, so uncompressed files
                        ' stay readable without a flag.
                        CO = New GZipStream(FS, CompressionMode.Decompress) '### Decompress on the fly ####
                        BR = New BinaryReader(CO) ' Der eigentliche Reader arbeitet dann auf den Compress.
                    Else
                        BR = New BinaryReader(FS) '#### Not compressed. ####
                    End If
                Else

                    ' Write mode compresses by default. GZipStream output starts with 1F 8B 08, so
                    ' the read path recognises these files by their header sum without
                    ' No_Compression being passed.
                    If No_Compression = False Then
                        CO = New GZipStream(FS, CompressionMode.Compress) '#### Compress on the fly. ####
                        BW = New BinaryWriter(CO) ' Der eigentliche Writer arbeitet dann auf den Compress.
                    Else
                        BW = New BinaryWriter(FS) '#### Not compressed. ####
                    End If
                End If

            End If

            '#### Versionsdatei. ####
            If Not Ignore_Version Then IOInt(Version)

        Catch ex As Exception

            '#### Schließen. ####
            Try
                ' Close may throw in write mode, and the inner Try keeps that from escaping the
                ' catch so the retry or Invalid path still runs.
                Close()
            Catch
            End Try

            '#### Fehlschlagtimer <5 Sekunden. ####
            If Sekunden(DT) < 5 AndAlso Not Prog_Is_Closing Then
                ' Between attempts DoEvents_Sleep(100) pauses. Once Sekunden(DT) reaches 5 or
                ' Prog_Is_Closing is set, the loop ends, Invalid is set and Dontsave receives the
                ' path.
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

        ' Opens a byte array for reading only. The bytes are always treated as GZip data, with no
        ' header sniffing and no decryption, and Datei only fills D.
        Try

            '#### Daten. ####
            IsReading = True
            IsWriting = False
            D = Datei

            '#### Speichern. ####
            MS = New MemoryStream(Stream)
            ' GZipStream checks its header when first read, so bad data usually surfaces at the
            ' Version read below, or with Ignore_Version at the caller's first IO call.
            CO = New GZipStream(MS, CompressionMode.Decompress)
            BR = New BinaryReader(CO)

            '#### Versionsdatei. ####
            If Not Ignore_Version Then IOInt(Version)

        Catch ex As Exception

            '#### Geschlossen. ####
            Invalid = True
            ' Close cannot rethrow here because IsWriting was set False before any stream was
            ' created.
            Close()

        End Try

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN.
    Protected Overridable Sub Dispose(Disposing As Boolean)

        ' Closing happens only on the explicit Dispose path. A writer that is never closed or
        ' disposed does not push its remaining GZip or crypto data to the file.
        If Disposing = True Then
            Close()
        End If

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN - FREIGEBEN.
    Public Sub Dispose() Implements IDisposable.Dispose

        ' Dispose ends in Close, so in write mode it can throw the first close error, for example
        ' one raised while pending compressed data is flushed into FS.
        Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

    '#############################################################################################################################
    '########    DATEI SCHLIEßEN.
    Public Sub Close()

        '#### Alle Closing! ####
        Dim Fehler As Exception = Nothing
        ' The order matters. Writer and reader close first so buffered data passes through the
        ' CryptoStream or GZipStream into FS before FS itself closes. Closing an inner stream that
        ' is already closed again does no harm.
        Dim Objects() As Object = {BW, BR, CS, CO, FS, MS}
        For Each Objekt In Objects
            Try
                If Objekt IsNot Nothing Then Objekt.Close()
            Catch ex As Exception
                ' Every object still gets closed after an error. Only the first exception is kept,
                ' and it is rethrown in write mode, where it means data may not have reached the
                ' file; read-mode errors are dropped.
                If Fehler Is Nothing Then Fehler = ex
            End Try
        Next

        '#### Schreibfehler melden. ####
        If IsWriting AndAlso Fehler IsNot Nothing Then Throw Fehler

    End Sub

    '#############################################################################################################################
    '########    BOOLE.
    Public Sub IOBool(ByRef V As Boolean)
        ' Each scalar method is one call for both directions. Reading overwrites V from BR and
        ' writing emits V with BW, so save and load must issue the same sequence of calls.
        If IsReading Then V = BR.ReadBoolean() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    BYTE.
    Public Sub IOByte(ByRef V As Byte)
        If IsReading Then V = BR.ReadByte() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    INTEGER32.
    Public Sub IOInt(ByRef V As Integer)
        ' IOInt also carries the Version header that the path and stream constructors transfer
        ' first.
        If IsReading Then V = BR.ReadInt32() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    INTEGER16.
    Public Sub IO_I16(ByRef V As Int16)
        If IsReading Then V = BR.ReadInt16() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    ARRAY_INTEGER32.
    Public Sub IOIntArray(ByRef A As Integer())
        ' The stored Int32 is the upper bound, not the length, and the reader allocates with it as
        ' the upper bound. Example: three elements store 2 and then three values; an empty array
        ' stores -1 and reads back empty.
        If IsReading Then A = New Integer(ReadInt()) {} Else IOInt(UBound(A))
        For NN = 0 To UBound(A) : IOInt(A(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    LIST_INTEGER32.
    Public Sub IOIntList(ByRef I As List(Of Integer))
        If IsReading Then
            ' The layout is a presence Boolean, then Count, then the values, so Nothing comes back
            ' as Nothing and an empty list as an empty list. The ReadInt in the For bound is
            ' evaluated once, before the first pass.
            If ReadBool() Then
                I = New List(Of Integer)
                For NN = 0 To ReadInt() - 1 : I.Add(ReadInt()) : Next NN
            Else
                I = Nothing
            End If
        End If
        If IsWriting Then
            IOBool(If(I Is Nothing, False, True))
            If I IsNot Nothing Then
                IOInt(I.Count)
                For Each Z In I : IOInt(Z) : Next Z
            End If
        End If
    End Sub

    '#############################################################################################################################
    '########    DOUBLE.
    Public Sub IODouble(ByRef V As Double)
        If IsReading Then V = BR.ReadDouble() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    LIST_DOUBLE.
    Public Sub IODoubleList(ByRef L As List(Of Double))
        If IsReading Then
            ' Unlike IOIntList there is no presence flag. Reading always produces a new list, and
            ' writing needs L to be set.
            L = New List(Of Double)
            For NN = 0 To ReadInt() - 1 : L.Add(ReadDouble()) : Next NN
        End If
        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L : IODouble(Z) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    STRING.
    Public Sub IOString(ByRef V As String)
        If IsReading Then V = BR.ReadString() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    LIST_STRING.
    Public Sub IO_S(ByRef L As List(Of String))
        If IsReading Then
            ' Reading appends to the list passed in, so the caller supplies an instance and
            ' existing items stay. BW.Write(String) is length-prefixed and matches BR.ReadString.
            For N As Integer = 0 To ReadInt() - 1 : L.Add(ReadString()) : Next N
        Else
            IOInt(L.Count)
            For Each Z In L : BW.Write(Z) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    ENUM. TYPE SAFE.
    Public Sub IOEnum(ByRef E As [Enum], Optional Def As [Enum] = Nothing)
        If Def Is Nothing Then Def = E
        ' Enums are stored by member name, not by numeric value, so renaming a member changes how
        ' old files map. To_E receives Def, which defaults to the incoming E.
        If IsReading Then E = To_E(BR.ReadString, Def) Else BW.Write(E.ToString)
    End Sub

    '#############################################################################################################################
    '########    UNSIGNED_INTEGER64.
    Public Sub IO_U64(ByRef V As ULong)
        If IsReading Then V = BR.ReadUInt64() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    SINGLE.
    Public Sub I_Single(ByRef V As Single)
        If IsReading Then V = BR.ReadSingle() Else BW.Write(V)
    End Sub

    '#############################################################################################################################
    '########    COLOR.
    Public Sub I_Color(ByRef V As Color)
        If IsReading Then
            ' Bytes are stored in the order A, R, G, B. VB evaluates the FromArgb arguments left
            ' to right, which matches the alpha, red, green, blue parameter order.
            V = Color.FromArgb(ReadByte, ReadByte, ReadByte, ReadByte)
        Else
            Dim E As Byte = V.A : IOByte(E)
            E = V.R : IOByte(E)
            E = V.G : IOByte(E)
            E = V.B : IOByte(E)
        End If
    End Sub

    '#############################################################################################################################
    '########    PUNKT.
    Public Sub IOPoint(ByRef P As Point4D)
        ' A full point is four Doubles (32 bytes): X, Y, Z, Radius.
        IODouble(P.X)
        IODouble(P.Y)
        IODouble(P.Z)
        IODouble(P.Radius)
    End Sub

    '#############################################################################################################################
    '########    PUNKT. SMALL.
    Public Sub I_P_Small(ByRef P As Point4D)

        ' The small form stores only X and Y as Singles. Z and Radius are not transferred and keep
        ' whatever the point already held.
        I_Single(P.X)
        I_Single(P.Y)

    End Sub

    '#############################################################################################################################
    '########    ARRAY_PUNKT.
    Public Sub IOPointArray(ByRef P As Point4D(), ByRef Count As Integer)
        IOInt(Count)
        ' Reading allocates upper bound Count+1, giving Count+2 slots. Only the first Count slots
        ' are transferred and the rest stay default, so the writer must pass the number of valid
        ' entries in Count.
        If IsReading Then P = New Point4D(Count + 1) {}
        For NN = 0 To Count - 1 : IOPoint(P(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    ARRAY_PUNKT. SMALL.
    Public Sub I_P_Small(ByRef P As Point4D(), ByRef Count As Integer)
        IOInt(Count)
        ' Same layout as IOPointArray, but each point uses the two-Single small form.
        If IsReading Then P = New Point4D(Count + 1) {}
        For NN = 0 To Count - 1 : I_P_Small(P(NN)) : Next NN
    End Sub

    '#############################################################################################################################
    '########    LINIE.
    Public Function IOLine(ByRef L As Segment2) As Segment2

        '#### Verbindungen. ####
        IOPoint(L.StartPoint)
        ' The order of these calls is the record layout. Inserting or reordering one shifts every
        ' later field for existing files.
        IOPoint(L.EndPoint)

        '#### Objekt #Zug/#LOD/#DR; Layer; Tag-Objekt. ####
        IOInt(L.OBJ)
        IOInt(L.Layer)
        IOInt(L.Tag_I)

        '#### Kreisinfo. ####
        IOInt(L.Kreis)

        '#### Darstellen. ####
        IOBool(L.Paint)
        IOBool(L.Aktiv)
        IOBool(L.Visible)

        '#### Gruppierungen. ####
        IOIntList(L.Groups)

        ' Returning L lets IOLines add a freshly read Segment2 in one expression: IOLine(New
        ' Segment2) fills the ByRef argument and hands it back.
        Return L

    End Function

    '#############################################################################################################################
    '########    LIST_LINIE.
    Public Sub IOLines(ByRef L As List(Of Segment2))
        If IsReading Then
            ' Reading appends count-prefixed segments to the supplied list, which must already
            ' exist.
            For N As Integer = 0 To ReadInt() - 1 : L.Add(IOLine(New Segment2)) : Next N
        Else
            IOInt(L.Count)
            For Each Z In L : IOLine(Z) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    KONTUR_K.
    Public Sub IOContour(ByRef K As Contour)
        ' Both directions are handed to Contour: reading builds it through its Binaryfile
        ' constructor, and writing passes this file to K.Load.
        If IsReading Then K = New Contour(Me) Else K.Load(Me)
    End Sub

    '#############################################################################################################################
    '########    LIST_KONTUR_K.
    Public Sub IOContours(ByRef L As List(Of Contour))
        If IsReading Then
            For N As Integer = 0 To ReadInt() - 1 : L.Add(New Contour(Me)) : Next N
        End If
        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L : Z.Load(Me) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    LIST_LIST_KONTUR_K.
    Public Sub IOContourGroups(L As List(Of List(Of Contour)))
        If IsReading Then
            ' Nested layout: an outer count, then for each group an IOContours block with its own
            ' count. L is ByVal, so the caller's list is filled in place.
            For N As Integer = 0 To ReadInt() - 1
                L.Add(New List(Of Contour))
                IOContours(L(L.Count - 1))
            Next
        End If

        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L
                IOContours(Z)
            Next
        End If
    End Sub

    '#############################################################################################################################
    '########    KREISBOGEN.
    Public Sub IOArcContours(ByRef L As List(Of c_Bogenkontur), Optional Small As Boolean = False)
        If IsReading Then
            ' Small goes unchanged to the c_Bogenkontur constructor on reading and to Serialize on
            ' writing, together with a fixed False.
            For N As Integer = 0 To ReadInt() - 1 : L.Add(New c_Bogenkontur(Me, False, Small)) : Next N
        End If
        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L : Z.Serialize(Me, False, Small) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    RAEUMKONTUREN.
    Public Sub IOClearingContours(ByRef L As List(Of c_Räumkontur))
        If IsReading Then
            For N As Integer = 0 To ReadInt() - 1 : L.Add(New c_Räumkontur(Me)) : Next N
        End If
        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L : Z.Serialize(Me) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    VERTICES.
    Public Sub IOVertices(ByRef L As List(Of _Vertex))
        If IsReading Then
            ' Same count-then-items pattern as the other list methods; each item's layout is left
            ' to _Vertex and its Serialize.
            For N As Integer = 0 To ReadInt() - 1 : L.Add(New _Vertex(Me)) : Next N
        End If
        If IsWriting Then
            IOInt(L.Count)
            For Each Z In L : Z.Serialize(Me) : Next Z
        End If
    End Sub

    '#############################################################################################################################
    '########    OBJEKT. EXPORTIERBAR, DARF NOTHING SEIN.
    Friend Sub IOObject(Of T As Interfaces.IExportable)(ByRef O As T, Template As T, Parent As Object)
        If IsReading Then
            ' A presence Boolean comes first. On reading, the Template object itself becomes O and
            ' its Export fills it from the stream; Export receives this file and Parent in both
            ' directions.
            If ReadBool() Then
                O = Template
                O.Export(Me, Parent)
            Else
                O = Nothing
            End If
        End If
        If IsWriting Then
            IOBool(If(O Is Nothing, False, True))
            If O IsNot Nothing Then O.Export(Me, Parent)
        End If
    End Sub

    '#############################################################################################################################
    '########    BITMAP.
    Public Sub I_IMG(ByRef BMP As Bitmap)

        '#### Bilddaten im Speicher. ####
        Dim JPG As New MemoryStream, PNG As New MemoryStream, IMS As MemoryStream

        '############################################################################

        '#### Lesen. ####
        If IsReading Then

            '#### TYP; NOTHING, JPG, PNG ####
            Select Case BR.ReadString
                ' On NOTHING the method returns without assigning BMP, so the caller's value is
                ' kept. The JPG and PNG tags are not told apart on reading, and the Bitmap
                ' constructor detects the format from the bytes.
                Case "NOTHING" : Exit Sub
            End Select

            '#### Into memory. ####
            IMS = New MemoryStream(BR.ReadBytes(BR.ReadInt32))

            '#### Read Bitmap back in. #####
            Dim BMB = New Bitmap(IMS)
            ' The copy detaches the result from IMS: a Bitmap built from a stream depends on that
            ' stream, so BMB is disposed and only the copy is returned.
            BMP = New Bitmap(BMB)
            BMB.Dispose()

            '############################################################################

            '#### Schreiben. ####
        Else

            '#### Bild ist valid. ####
            If BMP Is Nothing Then BW.Write("NOTHING") : Exit Sub
            ' JPEG is stored only when 1.5 times its size is still below the PNG size. Example:
            ' JPG 10,000 and PNG 20,000 bytes gives 15,000 < 20,000, so JPG is written; with PNG
            ' at 14,000, PNG is written.
            BMP.Save(JPG, Imaging.ImageFormat.Jpeg)
            BMP.Save(PNG, Imaging.ImageFormat.Png)

            '#### Nehme die kleinsten Daten. ####
            If JPG.Length * 1.5 < PNG.Length Then
                '#### Jepgs sind normalerweise sau gut. ####
                IMS = JPG
                BW.Write("JPG")
            Else
                '#### Aber es gibt auch PNG's mit transparenten Informationen und auch Webbased HTML grafiken. ####
                IMS = PNG
                BW.Write("PNG")
            End If

            '#### Write to binaryfile. ####
            BW.Write(CInt(IMS.Length))
            ' The stored layout is tag string, Int32 length, then the raw bytes, matching
            ' BR.ReadBytes(BR.ReadInt32) on reading.
            BW.Write(IMS.ToArray)

        End If

        '#### Free memory streams. ####
        JPG.Dispose()
        PNG.Dispose()

    End Sub

    ''' <summary>
    ''' These plain readers serve the list loops above. They use BR, which only the reading paths
    ''' create, so they apply in read mode only.
    ''' </summary>
    Public Function ReadBool() As Boolean
        Return BR.ReadBoolean()
    End Function

    Public Function ReadByte() As Byte
        Return BR.ReadByte()
    End Function

    Public Function ReadInt() As Integer
        Return BR.ReadInt32
    End Function

    Public Function R_U64() As ULong
        Return BR.ReadUInt64
    End Function

    Public Function ReadDouble() As Double
        Return BR.ReadDouble()
    End Function

    Public Function ReadString() As String
        Return BR.ReadString()
    End Function

End Class

End Namespace
