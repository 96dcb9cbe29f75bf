' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): small helpers.
Imports System.Text

Public Module Module_JK_Funkcje

    ''' <summary>The value, or the default where the value is Nothing or DBNull.</summary>
    Public Function JK_Nothing(ByVal Wartosc As Object, ByVal Domyslna As Object) As Object
        If Wartosc Is Nothing OrElse IsDBNull(Wartosc) Then Return Domyslna
        Return Wartosc
    End Function

    ''' <summary>
    ''' Encodes the text: UTF-8 bytes, each mixed with the key's bytes (and their position), as Base64. The program
    ''' only ever encodes (Szyfruj True); no decoding is provided.
    ''' </summary>
    Public Function JK_Kr(ByVal Tekst As String, ByVal Szyfruj As Boolean, ByVal Klucz As String) As String
        If Not Szyfruj Then Throw New NotSupportedException("JK_Kr: tylko kodowanie")
        Dim Bajty() As Byte = Encoding.UTF8.GetBytes(Tekst)
        Dim Klucz_B() As Byte = Encoding.UTF8.GetBytes(Klucz & "JK")
        For i As Integer = 0 To Bajty.Length - 1
            Bajty(i) = Bajty(i) Xor Klucz_B(i Mod Klucz_B.Length) Xor CByte(i And 255)
        Next
        Return Convert.ToBase64String(Bajty)
    End Function

    ''' <summary>Does nothing: the program calls it where a branch has nothing to do.</summary>
    Public Sub oo()
    End Sub

End Module
