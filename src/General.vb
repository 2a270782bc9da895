Module General

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Démarrage : sans argument le désenfumage naturel, avec "mecanique" le désenfumage mécanique
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso args(0) = "mecanique" Then
            System.Windows.Forms.Application.Run(New frmDesenfumageMecanique())
        Else
            System.Windows.Forms.Application.Run(New frmDesenfumage())
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Gestion_Keypress : seuls les chiffres, les touches de contrôle et un séparateur décimal passent
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub Gestion_Keypress(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal Texte As System.Windows.Forms.TextBox)
        Dim sep As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If e.KeyChar Like "[0-9]" Or Char.IsControl(e.KeyChar) Then
            Exit Sub
        End If

        ' Un "." ou une "," devient le séparateur de la culture, s'il n'y en a pas déjà un hors de la sélection
        If (e.KeyChar = "." Or e.KeyChar = ",") And Not Texte.Text.Remove(Texte.SelectionStart, Texte.SelectionLength).Contains(sep) Then
            e.KeyChar = sep
            Exit Sub
        End If

        e.Handled = True
    End Sub

End Module
