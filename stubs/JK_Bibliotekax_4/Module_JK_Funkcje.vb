' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' small helpers.
Public Module Module_JK_Funkcje

    ''' <summary>The value, or the substitute where it is Nothing or DBNull.</summary>
    Public Function JK_Null(ByVal Wartosc As Object, ByVal Zamiennik As Object) As Object
        If Wartosc Is Nothing OrElse IsDBNull(Wartosc) Then Return Zamiennik
        Return Wartosc
    End Function

    Public Function JK_Split(ByVal Tekst As String, ByVal Separator As String, ByVal Opcje As StringSplitOptions) As String()
        Return Tekst.Split({Separator}, Opcje)
    End Function

    ''' <summary>The text ending in the character, which is appended when missing.</summary>
    Public Function JK_LastChar(ByVal Tekst As String, ByVal Znak As String) As String
        If Tekst.EndsWith(Znak) Then Return Tekst
        Return Tekst & Znak
    End Function

    ''' <summary>An empty anchor for a debugger's breakpoint.</summary>
    Public Sub oo()
    End Sub

End Module
