' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the configuration screen. Every parameter registered with MyApp_Par_Dodatkowe, its value editable;
' OK stores the values in the registry, Anuluj stores nothing.
Public Class JK_Form_Konfiguracja
    Inherits Form

    Public DGV_Parametry As New DataGridView With {.Name = "DGV_Parametry", .Dock = DockStyle.Fill, .AllowUserToAddRows = False,
                                                   .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                                   .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Public WithEvents Button_OK As New Button With {.Name = "Button_OK", .Text = "OK", .DialogResult = DialogResult.OK}
    Public Button_Anuluj As New Button With {.Name = "Button_Anuluj", .Text = "Anuluj", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Konfiguracja"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(700, 260)
        DGV_Parametry.Columns.Add("Nazwa", "Parametr")
        DGV_Parametry.Columns.Add("Wartosc", "Wartość")
        DGV_Parametry.Columns("Nazwa").ReadOnly = True
        For Each Nazwa As String In MyApp_Par_Dodatkowe.Keys
            DGV_Parametry.Rows.Add(Nazwa, Rejestr_Odczytaj(Nazwa, False))
        Next
        Controls.AddRange({DGV_Parametry, Pasek_Przyciskow(Me, Button_OK, Button_Anuluj)})
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        DGV_Parametry.EndEdit()
        For Each Wiersz As DataGridViewRow In DGV_Parametry.Rows
            Rejestr_Zapisz(Wiersz.Cells("Nazwa").Value, JK_Null(Wiersz.Cells("Wartosc").Value, "").ToString)
        Next
    End Sub

End Class
