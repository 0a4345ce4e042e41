' Helpers of the tests: Form1 made as the program makes it, on a fresh database file, and modal
' windows answered from a timer as a user would answer them.
Imports System.Reflection
Imports JK_Bibliotekax_4
Imports Mono.Data.Sqlite
Imports JK_Normy_Spektrometr

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Pomocnik

    ''' <summary>
    ''' Form1 as a new start of the program makes it: on a fresh database file, named as the
    ''' configuration names it, or on the database of the start before.
    ''' </summary>
    Public Function Nowy_Form1(Optional ByVal Nowa_Baza As Boolean = True) As Form1
        If Nowa_Baza Then JK_Rejestry.Rejestr_Zapisz("Baza danych", IO.Path.Combine(IO.Path.GetTempPath(), "JK_Normy_test_" & Guid.NewGuid.ToString("N") & ".db"))
        JK_Module1.Operatorzy_Parametry.Clear()
        Return New Form1
    End Function

    ''' <summary>Once a window that fits is open, a timer hands it to the answer.</summary>
    Public Sub Odpowiedz(ByVal Czy As Func(Of Form, Boolean), ByVal Odpowiedz_ As Action(Of Form))
        Dim Zegar As New Timer With {.Interval = 50}
        AddHandler Zegar.Tick, Sub()
                                   Dim Okno As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Czy)
                                   If Okno Is Nothing Then Exit Sub
                                   Zegar.Dispose()
                                   Odpowiedz_(Okno)
                               End Sub
        Zegar.Start()
    End Sub

    Public Function Kontrolka(ByVal Okno As Control, ByVal Nazwa As String) As Control
        Return Okno.Controls.Find(Nazwa, True).FirstOrDefault
    End Function

    ''' <summary>Answers the next message window with its button, keeping its text.</summary>
    Public Sub Odpowiedz_Komunikat(ByVal Przycisk As String, Optional ByVal Teksty As List(Of String) = Nothing)
        Odpowiedz(Function(o) o.Name = "JK_Komunikat",
                  Sub(o)
                      If Teksty IsNot Nothing Then Teksty.Add(Kontrolka(o, "Label_Tekst").Text)
                      CType(Kontrolka(o, Przycisk), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Answers the next file dialog (Mono's own window) with the file, or cancels it where there is none.</summary>
    Public Sub Wybierz_Plik(ByVal Plik As String)
        Odpowiedz(Function(o) o.GetType.Name = "DialogForm",
                  Sub(o)
                      Dim Kontrolki = o.Controls.Cast(Of Control)
                      If Plik IsNot Nothing Then Kontrolki.OfType(Of ComboBox).First(Function(k) k.Text = "*.csv").Text = Plik
                      Kontrolki.OfType(Of Button).First(Function(k) k.Text = If(Plik Is Nothing, "Cancel", "Open")).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Answers the next number entry with the value, keeping the value that it offered.</summary>
    Public Sub Wprowadz_Liczbe(ByVal Wartosc As Decimal, ByVal Proponowana As List(Of Decimal))
        Odpowiedz(Function(o) TypeOf o Is JK_Form_Wprowadz_Liczba,
                  Sub(o)
                      Dim Okno = CType(o, JK_Form_Wprowadz_Liczba)
                      Proponowana.Add(Okno.NumericUpDown.Value)
                      Okno.NumericUpDown.Value = Wartosc
                      Okno.Button_OK.PerformClick()
                  End Sub)
    End Sub

    ''' <summary>A user's click, or double-click, on a cell of a grid.</summary>
    Public Sub Kliknij(ByVal Siatka As DataGridView, ByVal Kolumna As String, ByVal Wiersz As Integer, Optional ByVal Podwojnie As Boolean = False)
        GetType(DataGridView).GetMethod(If(Podwojnie, "OnCellDoubleClick", "OnCellClick"), BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(Siatka, {New DataGridViewCellEventArgs(Siatka.Columns(Kolumna).Index, Wiersz)})
    End Sub

    Public Function Komorki(ByVal Siatka As DataGridView, ByVal Kolumna As String) As String()
        Return Siatka.Rows.Cast(Of DataGridViewRow).Select(Function(w) w.Cells(Kolumna).Value.ToString).ToArray
    End Function

    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "JK_Normy_pliki_" & Guid.NewGuid.ToString("N"))).FullName

    ''' <summary>
    ''' A standard's file: three descriptive fields, then name, lower limit, a field not read, upper
    ''' limit and a field not read for each element, given as name, lower, upper.
    ''' </summary>
    Public Function Plik_Normy(ByVal Nazwa As String, ByVal ParamArray Pierwiastki() As String) As String
        Dim Linia As String = "CuZn39Pb3;Mosiądz;EN 12164"
        For i As Integer = 0 To Pierwiastki.Length - 1 Step 3
            Linia &= ";" & Pierwiastki(i) & ";" & Pierwiastki(i + 1) & ";x;" & Pierwiastki(i + 2) & ";x"
        Next
        IO.File.WriteAllText(IO.Path.Combine(Folder, Nazwa), Linia & vbCrLf)
        Return IO.Path.Combine(Folder, Nazwa)
    End Function

    ''' <summary>
    ''' A test result's file: a header line and one data line of 25 fields, then two columns for each
    ''' element, given as name, value, both headed by its name, and a closing ";".
    ''' </summary>
    Public Function Plik_Badania(ByVal Nazwa As String, ByVal ParamArray Pierwiastki() As String) As String
        Dim Naglowek As String = "Date;Program Name;Grade;" & String.Join(";", Enumerable.Range(1, 20).Select(Function(i) "ID " & i)) & ";Mode;Burn"
        Dim Dane As String = "2026-12-01 10:00;Brass;CuZn39Pb3" & New String(";"c, 20) & ";Average;3"
        For i As Integer = 0 To Pierwiastki.Length - 1 Step 2
            Naglowek &= ";" & Pierwiastki(i) & ";" & Pierwiastki(i)
            Dane &= ";;" & Pierwiastki(i + 1)
        Next
        IO.File.WriteAllText(IO.Path.Combine(Folder, Nazwa), Naglowek & ";" & vbCrLf & Dane & ";" & vbCrLf)
        Return IO.Path.Combine(Folder, Nazwa)
    End Function

    ''' <summary>A row of JK_Normy in the database file, as the program writes it; the rest are pairs of column and value.</summary>
    Public Sub Wstaw(ByVal Typ As String, ByVal Plik As String, ByVal Data As String, ByVal ParamArray Kolumny() As String)
        Dim Pary As New List(Of String) From {"Typ", Typ, "NazwaPliku", Plik, "Data", Data}
        Pary.AddRange(Kolumny)
        Using Baza As New SqliteConnection("Data Source=" & JK_Rejestry.Rejestr_Odczytaj("Baza danych", False)), Polecenie As SqliteCommand = Baza.CreateCommand
            Baza.Open()
            Dim Nazwy As New List(Of String)
            For i As Integer = 0 To Pary.Count - 1 Step 2
                Nazwy.Add("JK_Normy_" & Pary(i))
                Polecenie.Parameters.AddWithValue("@p" & i, Pary(i + 1))
            Next
            Polecenie.CommandText = "INSERT INTO JK_Normy (" & String.Join(", ", Nazwy) & ") VALUES (" & String.Join(", ", Nazwy.Select(Function(n, i) "@p" & 2 * i)) & ")"
            Polecenie.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Shows Form1 and signs the operator in on the tiles.</summary>
    Public Sub Zaloguj(ByVal F As Form1, Optional ByVal Operator_ As String = "Administrator", Optional ByVal Haslo As String = "")
        Odpowiedz(Function(o) TypeOf o Is JK_Form_Logowanie_Kafelki,
                  Sub(o)
                      CType(o, JK_Form_Logowanie_Kafelki).TextBox_Haslo.Text = Haslo
                      CType(Kontrolka(o, "Kafelek_" & Operator_), Button).PerformClick()
                  End Sub)
        F.Show()
    End Sub

End Module
