Namespace Calleza

''' <summary>
''' Holds one language entry (key ID, text TXT, OWN and RTS flags, hit count, owner USER and TIME
''' stamp) and moves it through a Binaryfile in OS. The Binaryfile constructor calls OS to load an
''' entry. HIT is not transferred by OS.
''' </summary>
Public Class c_Spracheintrag

    '#### Schlüssel ####
    Public ID As String = ""

    '#### Ersetzungstext ####
    Public TXT As String = ""

    '#### Eigener Eintrag ####
    Public OWN As Boolean = False

    '#### RTF ####
    Public RTS As Boolean = False

    '#### HITS ####
    Public HIT As Integer = 0

    '#### USER KEY ####
    Public USER As Integer = 0

    '#### TIME ####
    Public TIME As Integer = 0

    '################################################################################################################################################################################################
    Public Sub New(ID As String, TXT As String)

        '#### ID. ####
        Me.ID = ID

        '#### Text. ####
        Me.TXT = TXT

        '#### Eigener Eintrag. ####
        OWN = True

        '#### OWNER. ####
        USER = Lizenz.Hashcode

        '#### Timestamp. ####
        TIME = CInt(Now.ToOADate)

    End Sub

    '################################################################################################################################################################################################
    Public Sub New(F As Binaryfile)
        ' Loading runs through OS, so fields that OS skips for older file versions keep their
        ' initial values, such as USER and TIME at 0.
        OS(F)
    End Sub

    '################################################################################################################################################################################################
    Public Sub OS(F As Binaryfile)

        With F

            '#### ID key. ####
            .IO_S(ID)

            '#### Text. ####
            .IO_S(TXT)

            ' Files with a version below 12000 carry an extra Int32 after TXT, which goes to
            ' Dummy_I rather than to any field of this entry.
            If F.Version < 12000 Then
                .IO_I(Dummy_I)
            End If

            '#### Eigener Eintrag; RTF. ####
            .IO_B(OWN)
            .IO_B(RTS)

            ' USER and TIME exist only from version 12106 on. F.Version is the value read from the
            ' file header when loading.
            If F.Version >= 12106 Then
                '#### Neu ####
                .IO_I(USER)
            End If

            If F.Version >= 12106 Then
                '#### Neu ####
                .IO_I(TIME)
            End If

        End With

    End Sub

End Class

End Namespace
