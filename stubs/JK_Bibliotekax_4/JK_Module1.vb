' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the program's shared parameters and what the sign-in tells about the operator.
Public Module JK_Module1

    ''' <summary>Parameters that the program registers for the configuration screen.</summary>
    Public MyApp_Par_Dodatkowe As New JK_Parametry_Dodatkowe

    ''' <summary>Labels of the operators' parameters, in order: one column of dbo.JK_Operatorzy each.</summary>
    Public Operatorzy_Parametry As New List(Of String)

    ''' <summary>The signed-in operator's first and second parameter values.</summary>
    Public Logowanie_ParamT_1 As String = ""
    Public Logowanie_ParamT_2 As String = ""

    ''' <summary>Set by the program; nothing in the stand-in reads them.</summary>
    Public _Wspolpraca_Z_Optima As Boolean
    Public _Wspolpraca_Z_Subiekt As Boolean

    ''' <summary>The signed-in operator's row in dbo.JK_Operatorzy, for the change of password.</summary>
    Friend Zalogowany_Operator_ID As Long

End Module

''' <summary>
''' Parameter name and default value, in the order of registration. A name registered again keeps
''' its place and takes the new default.
''' </summary>
Public Class JK_Parametry_Dodatkowe
    Inherits Dictionary(Of String, String)

    Public Sub AddNew(ByVal Nazwa As String, ByVal Wartosc_Domyslna As String, ByVal Opis As String, ByVal Tag As Object)
        Me(Nazwa) = Wartosc_Domyslna
    End Sub

End Class
