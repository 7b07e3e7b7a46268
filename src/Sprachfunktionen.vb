' Chooses and switches the program's language: LNG_Change stores a code in Sprache or
' Sprache_Basis and then calls Send_Translate, LNG_DEF derives a default from the UI culture, and
' LNG_Name maps a two-letter code to a display name.
Imports System.Globalization
Imports System.Windows.Forms

Namespace Calleza
Module Sprachfunktionen

    Public Sub LNG_Change(S As String, Optional Base As Boolean = False)

        If Base Then
            Sprache_Basis.LNG = S
        Else
            Sprache.LNG = S
        End If

        Send_Translate()

    End Sub

    Public Function LNG_DEF(Base As Boolean) As String ' Bestimmt die Sprache
        Dim SYS As String = CultureInfo.CurrentUICulture.Name
        Dim S As String = "en"
        ' Base picks which c_Sprache list is scanned; each code is matched with a hyphen appended,
        ' so "de" fits "de-AT".
        For Each ll In Boolean_Extensions.PickStrings(Base, c_Sprache.Base, c_Sprache.Full)
            SIT(S, Strings.Enthält(SYS, ll & "-"), ll)
        Next
        Return S
    End Function
    Public Function LNG_Inch() As Boolean
        Return Strings.Enthält(System.Globalization.CultureInfo.CurrentCulture.Name, "-US")
    End Function


    Public Function LNG_Name(LNG As String) As String
        Dim Culture As String = ""

        For Each CC As CultureInfo In CultureInfo.GetCultures(CultureTypes.AllCultures)
            ' Keeps the shortest matching display name; an unknown code gives "".
            SIT(Culture, CC.TwoLetterISOLanguageName = LNG AndAlso (Culture = "" OrElse CC.DisplayName.Length < Culture.Length), CC.DisplayName)
        Next

        Return Culture
    End Function

    Public Function Translatorservice(o As Object, E As MouseEventArgs) As Boolean

        ' ST is read late-bound from o.
        If E.Button = MouseButtons.Right AndAlso o.ST <> "" AndAlso KEY_P(Keys.F3, True, False) Then
            TranslationDialog.Find_Translation(o.ST)
            Return True
        End If

        Return False

    End Function




End Module
End Namespace
