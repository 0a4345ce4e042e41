' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the sign-in window, a plain stand-in of the maker's sign-in service. One tile for each operator of
' dbo.JK_Operatorzy; the tile signs the operator in when the password fits.
Public Class JK_Form_Logowanie_Kafelki
    Inherits Form

    Public Wybrany_Operator As String = ""
    Public TextBox_Haslo As New TextBox With {.Name = "TextBox_Haslo", .PasswordChar = "*"c, .Location = New Point(60, 10), .Size = New Size(200, 20)}

    Public Sub New()
        Text = "Logowanie"
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(540, 300)
        Dim Kafelki As New FlowLayoutPanel With {.Name = "Panel_Kafelki", .Dock = DockStyle.Fill, .AutoScroll = True}
        For Each Wiersz As DataRow In Tabela_Select("*", "dbo.JK_Operatorzy", "", "JK_Operatorzy_ID", False, 0).Rows
            Dim Kafelek As New Button With {.Name = "Kafelek_" & Wiersz("JK_Operatorzy_Nazwa"), .Text = Wiersz("JK_Operatorzy_Nazwa"), .Tag = Wiersz, .Size = New Size(120, 80)}
            AddHandler Kafelek.Click, AddressOf Kafelek_Click
            Kafelki.Controls.Add(Kafelek)
        Next
        Dim Pasek As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        Pasek.Controls.AddRange({New Label With {.Text = "Hasło:", .Location = New Point(10, 13), .AutoSize = True}, TextBox_Haslo})
        Controls.AddRange({Kafelki, Pasek})
    End Sub

    Private Sub Kafelek_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Wiersz As DataRow = sender.Tag
        If TextBox_Haslo.Text <> Wiersz("JK_Operatorzy_Haslo").ToString Then
            JK_Komunikat(_Tlo.Czerwone, _Ikona.Blad, "Logowanie", "|Błędne hasło operatora " & Wiersz("JK_Operatorzy_Nazwa") & ".")
            Exit Sub
        End If
        Wybrany_Operator = Wiersz("JK_Operatorzy_Nazwa")
        Zalogowany_Operator_ID = Wiersz("JK_Operatorzy_ID")
        Logowanie_ParamT_1 = Parametr(Wiersz, 1)
        Logowanie_ParamT_2 = Parametr(Wiersz, 2)
        DialogResult = DialogResult.OK
    End Sub

    Private Function Parametr(ByVal Wiersz As DataRow, ByVal Numer As Integer) As String
        If Not Wiersz.Table.Columns.Contains("JK_Operatorzy_Param" & Numer) Then Return ""
        Return Wiersz("JK_Operatorzy_Param" & Numer).ToString
    End Function

End Class
