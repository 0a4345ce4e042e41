' Stand-in for the maker's library JK_Bibliotekax_4, which can't be had (see README.md):
' the empty main window that the program's Form1 inherits, with its menu and status bar.
Public Class Form_Pusta
    Inherits Form

    Public MenuStrip_Glowne As New MenuStrip With {.Name = "MenuStrip_Glowne"}
    Public WithEvents TSMI_Konfiguracja As New ToolStripMenuItem("Konfiguracja") With {.Name = "TSMI_Konfiguracja", .Visible = False}
    Public WithEvents TSMI_Operatorzy As New ToolStripMenuItem("Operatorzy") With {.Name = "TSMI_Operatorzy", .Visible = False}
    Public WithEvents TSMI_ZmianaHasla As New ToolStripMenuItem("Zmiana hasła") With {.Name = "TSMI_ZmianaHasla", .Visible = False}
    Public StatusStrip_Glowny As New StatusStrip With {.Name = "StatusStrip_Glowny"}
    Public TSL_Status As New ToolStripStatusLabel With {.Name = "TSL_Status"}
    Public _Form_Opcje As New Panel With {.Name = "_Form_Opcje", .Size = New Size(0, 0)}

    Public Sub New()
        MenuStrip_Glowne.Items.AddRange({TSMI_Konfiguracja, TSMI_Operatorzy, TSMI_ZmianaHasla})
        StatusStrip_Glowny.Items.Add(TSL_Status)
        Controls.Add(_Form_Opcje)
        Controls.Add(MenuStrip_Glowne)
        Controls.Add(StatusStrip_Glowny)
        MainMenuStrip = MenuStrip_Glowne
    End Sub

    Private Sub TSMI_Konfiguracja_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMI_Konfiguracja.Click
        Using Okno As New JK_Form_Konfiguracja
            Okno.ShowDialog(Me)
        End Using
    End Sub

    Private Sub TSMI_Operatorzy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMI_Operatorzy.Click
        Using Okno As New JK_Form_Operatorzy
            Okno.ShowDialog(Me)
        End Using
    End Sub

    Private Sub TSMI_ZmianaHasla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMI_ZmianaHasla.Click
        Using Okno As New JK_Form_Zmiana_Hasla
            Okno.ShowDialog(Me)
        End Using
    End Sub

End Class
