' Stand-in for the maker's library JK_Bibliotekax_4 (not to be had): the program's values in the current user's registry.
Imports Microsoft.Win32

Public Module JK_Rejestry

    Private ReadOnly Property Klucz As String
        Get
            Return "Software\JK\" & Application.ProductName
        End Get
    End Property

    ''' <summary>
    ''' The saved value; a parameter never saved reads as its default from DGV_Par_Dodatkowe, anything else as "".
    ''' The program always passes False as the second argument.
    ''' </summary>
    Public Function Rejestr_Odczytaj(ByVal Nazwa As String, Optional ByVal _Opcja As Boolean = False) As Object
        Using K As RegistryKey = Registry.CurrentUser.OpenSubKey(Klucz)
            If K IsNot Nothing AndAlso K.GetValue(Nazwa) IsNot Nothing Then Return K.GetValue(Nazwa)
        End Using
        If DGV_Par_Dodatkowe IsNot Nothing Then
            For Each Parametr As String() In DGV_Par_Dodatkowe
                If Parametr(0) = Nazwa Then Return Parametr(1)
            Next
        End If
        Return ""
    End Function

    Public Sub Rejestr_Zapisz(ByVal Nazwa As String, ByVal Wartosc As Object, Optional ByVal _Opcja As Boolean = False)
        Using K As RegistryKey = Registry.CurrentUser.CreateSubKey(Klucz)
            K.SetValue(Nazwa, Wartosc.ToString)
        End Using
    End Sub

End Module
