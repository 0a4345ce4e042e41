' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' a modal window that takes one number.
Public Class JK_Form_Wprowadz_Liczba
    Inherits Form

    Public Label_Grupy As New Label With {.Name = "Label_Grupy", .Location = New Point(12, 12), .Size = New Size(336, 36)}
    Public NumericUpDown As New NumericUpDown With {.Name = "NumericUpDown", .Location = New Point(12, 52), .Size = New Size(336, 20)}
    Public Button_OK As New Button With {.Name = "Button_OK", .Text = "OK", .DialogResult = DialogResult.OK}
    Public Button_Anuluj As New Button With {.Name = "Button_Anuluj", .Text = "Anuluj", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Okno_Dialogowe(Me, "Wprowadź liczbę", New Size(360, 130))
        Controls.AddRange({Label_Grupy, NumericUpDown, Pasek_Przyciskow(Me, Button_OK, Button_Anuluj)})
    End Sub

End Class
