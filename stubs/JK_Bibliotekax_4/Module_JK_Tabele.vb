' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the program's database. The database server that the program speaks T-SQL to is stood in for
' by one SQLite file, attached AS dbo, so that dbo.JK_Normy resolves.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Module Module_JK_Tabele

    Private Polaczenie As SqliteConnection

    Sub New()
        SqliteFunction.RegisterFunction(GetType(Funkcja_Format))
    End Sub

    ''' <summary>
    ''' Opens the database file named by the parameter "Baza danych" and creates the operators table
    ''' when it is missing. Tag of the form is True when the database can be used, else False.
    ''' </summary>
    Public Sub Ustal_Connection(ByVal _Form As Form, ByVal _Tekst As String, ByVal _Opcja As Boolean)
        MyApp_Par_Dodatkowe.AddNew("Baza danych", IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "JK_Normy_Spektrometr", "JK_Normy.db"), "", Nothing)
        Dim Plik As String = Rejestr_Odczytaj("Baza danych", False)
        Try
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(Plik)))
            If Polaczenie IsNot Nothing Then Polaczenie.Dispose()
            Polaczenie = New SqliteConnection("Data Source=:memory:")
            Polaczenie.Open()
            Polecenie("ATTACH DATABASE @plik AS dbo", "@plik", Plik).ExecuteNonQuery()

            Dim Nowa As Boolean = Tabela_Select("name", "dbo.sqlite_master", "type = 'table' and name = 'JK_Operatorzy'", "", False, 0).Rows.Count = 0
            Dim Operatorzy As New Tabele_Baza_Tabela_Kolumny_Dodaj_Class("dbo", "JK_Operatorzy", "JK_Operatorzy_ID", "JK_Operatorzy")
            Operatorzy.Dodaj_Kolumne("JK_Operatorzy_Nazwa", "nvarchar(50)", False, "''")
            Operatorzy.Dodaj_Kolumne("JK_Operatorzy_Haslo", "nvarchar(50)", False, "''")
            Dim Kolumny As String = "JK_Operatorzy_Nazwa", Wartosci As String = "@nazwa"
            For i As Integer = 1 To Operatorzy_Parametry.Count
                Operatorzy.Dodaj_Kolumne("JK_Operatorzy_Param" & i, "nvarchar(50)", False, "''")
                Kolumny &= ", JK_Operatorzy_Param" & i
                Wartosci &= ", @tak"
            Next
            Operatorzy.Wykonaj()
            If Nowa Then
                Polecenie("INSERT INTO dbo.JK_Operatorzy (" & Kolumny & ") VALUES (" & Wartosci & ")", "@nazwa", "Administrator", "@tak", "Tak").ExecuteNonQuery()
            End If
            _Form.Tag = True
        Catch ex As Exception
            JK_Komunikat(_Tlo.Czerwone, _Ikona.Blad, "Baza danych", "Nie można otworzyć bazy danych:|" & Plik & "||" & ex.Message)
            _Form.Tag = False
        End Try
    End Sub

    ''' <summary>SELECT columns FROM table [WHERE ...] [ORDER BY ...]</summary>
    Public Function Tabela_Select(ByVal Kolumny As String, ByVal Tabela As String, ByVal Warunek As String, ByVal Sortowanie As String, ByVal _Opcja As Boolean, ByVal _Numer As Integer) As DataTable
        Dim SQL As String = "SELECT " & Kolumny & " FROM " & Tabela
        If Warunek.Trim <> "" Then SQL &= " WHERE " & Warunek
        If Sortowanie.Trim <> "" Then SQL &= " ORDER BY " & Sortowanie
        Return Tabela_WykonajPolecenie_ExecuteReader(SQL, _Opcja, _Numer)
    End Function

    Public Sub Tabela_WykonajPolecenie(ByVal SQL As String, ByVal _Opcja As Boolean, ByVal _Numer As Integer)
        Using Cmd As SqliteCommand = Polecenie(SQL)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Tabela_WykonajPolecenie_ExecuteReader(ByVal SQL As String, ByVal _Opcja As Boolean, ByVal _Numer As Integer) As DataTable
        Dim Wynik As New DataTable
        Using Adapter As New SqliteDataAdapter(Polecenie(SQL))
            Adapter.Fill(Wynik)
        End Using
        Return Wynik
    End Function

    ''' <summary>A command on the database; the rest are pairs of parameter name and value.</summary>
    Friend Function Polecenie(ByVal SQL As String, ParamArray Parametry() As Object) As SqliteCommand
        Dim Cmd As New SqliteCommand(Na_SQLite(SQL), Polaczenie)
        For i As Integer = 0 To Parametry.Length - 2 Step 2
            Cmd.Parameters.AddWithValue(Parametry(i), Parametry(i + 1))
        Next
        Return Cmd
    End Function

    ''' <summary>The T-SQL forms of the program's SQL, carried over to SQLite.</summary>
    Private Function Na_SQLite(ByVal SQL As String) As String
        SQL = Regex.Replace(SQL, "\bisnull\s*\(", "ifnull(", RegexOptions.IgnoreCase)
        SQL = Regex.Replace(SQL, "\bgetdate\s*\(\s*\)", "(datetime('now','localtime'))", RegexOptions.IgnoreCase)
        Dim Top As Match = Regex.Match(SQL, "^\s*select\s+top\s*\(\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
        If Top.Success Then SQL = "SELECT " & SQL.Substring(Top.Length) & " LIMIT " & Top.Groups(1).Value
        Return SQL
    End Function

    ''' <summary>T-SQL's format(date, '.NET format'), with the invariant culture.</summary>
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class Funkcja_Format
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return Convert.ToDateTime(args(0), CultureInfo.InvariantCulture).ToString(args(1).ToString, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>
    ''' Creates a table with an autoincrement integer id and the given columns when it is missing, else
    ''' adds the columns that are missing.
    ''' </summary>
    Public Class Tabele_Baza_Tabela_Kolumny_Dodaj_Class

        Private ReadOnly Schemat As String, Tabela As String, Kolumna_ID As String
        Private ReadOnly Kolumny As New Dictionary(Of String, String)

        Public Sub New(ByVal Schemat As String, ByVal Tabela As String, ByVal Kolumna_ID As String, ByVal Nazwa As String)
            Me.Schemat = Schemat
            Me.Tabela = Tabela
            Me.Kolumna_ID = Kolumna_ID
        End Sub

        Public Sub Dodaj_Kolumne(ByVal Nazwa As String, ByVal Typ As String, ByVal Czy_Null As Boolean, ByVal Domyslna As String)
            Kolumny(Nazwa) = Nazwa & " " & Typ & If(Czy_Null, "", " NOT NULL") & " DEFAULT " & Domyslna
        End Sub

        Public Sub Wykonaj()
            Dim Istniejace As DataTable = Tabela_WykonajPolecenie_ExecuteReader("PRAGMA " & Schemat & ".table_info(" & Tabela & ")", False, 0)
            If Istniejace.Rows.Count = 0 Then
                Tabela_WykonajPolecenie("CREATE TABLE " & Schemat & "." & Tabela & " (" & Kolumna_ID & " integer PRIMARY KEY AUTOINCREMENT, " & String.Join(", ", Kolumny.Values) & ")", False, 0)
            Else
                For Each Kolumna In Kolumny
                    If Istniejace.Select("name = '" & Kolumna.Key & "'").Length = 0 Then
                        Tabela_WykonajPolecenie("ALTER TABLE " & Schemat & "." & Tabela & " ADD COLUMN " & Kolumna.Value, False, 0)
                    End If
                Next
            End If
        End Sub

    End Class

End Module
