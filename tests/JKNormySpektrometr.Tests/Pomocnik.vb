' Helpers of the tests: Form1 made as the program makes it, on a fresh database file, and modal
' windows answered from a timer as a user would answer them.
Imports JK_Bibliotekax_4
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
