' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' parameter values kept in HKEY_CURRENT_USER\Software under the program's own key.
Imports Microsoft.Win32

Public Module JK_Rejestry

    Private Function Klucz() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\" & Application.ProductName)
    End Function

    ''' <summary>The stored value of the parameter, else its default from MyApp_Par_Dodatkowe.</summary>
    Public Function Rejestr_Odczytaj(ByVal Nazwa As String, ByVal _Opcja As Boolean) As String
        Dim Domyslna As String = ""
        MyApp_Par_Dodatkowe.TryGetValue(Nazwa, Domyslna)
        Using K As RegistryKey = Klucz()
            Return K.GetValue(Nazwa, Domyslna).ToString
        End Using
    End Function

    Public Sub Rejestr_Zapisz(ByVal Nazwa As String, ByVal Wartosc As String)
        Using K As RegistryKey = Klucz()
            K.SetValue(Nazwa, Wartosc)
        End Using
    End Sub

End Module
