' Designer-side part of Form1 that disposes its component container and declares two text boxes, a
' panel and the private string field zalogowany_Oper.
Imports JK_Bibliotekax_4

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal and only when the container was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox_Filtruj_B As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_Filtruj_W As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A class-level Dim makes this a private field, which is Nothing until assigned.
    ''' </summary>
    Dim zalogowany_Oper As String

End Class
