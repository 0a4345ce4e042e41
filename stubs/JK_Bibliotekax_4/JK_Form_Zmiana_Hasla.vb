' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' a new password for the signed-in operator.
Public Class JK_Form_Zmiana_Hasla
    Inherits Form

    Public TextBox_Haslo As New TextBox With {.Name = "TextBox_Haslo", .PasswordChar = "*"c, .Location = New Point(110, 14), .Size = New Size(220, 20)}
    Public WithEvents Button_OK As New Button With {.Name = "Button_OK", .Text = "OK", .DialogResult = DialogResult.OK}
    Public Button_Anuluj As New Button With {.Name = "Button_Anuluj", .Text = "Anuluj", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Okno_Dialogowe(Me, "Zmiana hasła", New Size(350, 90))
        Controls.AddRange({New Label With {.Text = "Nowe hasło:", .Location = New Point(12, 17), .AutoSize = True}, TextBox_Haslo,
                           Pasek_Przyciskow(Me, Button_OK, Button_Anuluj)})
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        Polecenie("UPDATE dbo.JK_Operatorzy SET JK_Operatorzy_Haslo = @haslo WHERE JK_Operatorzy_ID = @id",
                  "@haslo", TextBox_Haslo.Text, "@id", Zalogowany_Operator_ID).ExecuteNonQuery()
    End Sub

End Class
