''' <summary>
''' Computes a mechanical smoke-extraction hourly flow for a zone from its height, width and length
''' text boxes. A click on the calculate button reads the three boxes into the form's fields,
''' rejects a length or width over 60 m, and only then calls Calcul followed by Affichage. Calcul
''' leaves its result in the shared fields Dh, R1 and R2, which Affichage reads, so the two must run
''' in that order. A failed read or check clears Text1 instead of showing a result.
''' </summary>
Public Class frmDesenfumageMecanique
    ''' <summary>
    ''' R1 marks that the flow was raised to the minimum and R2 that it was capped by floor area;
    ''' Calcul resets both on each run.
    ''' </summary>
    Dim R1 As Boolean
    Dim R2 As Boolean
    Dim H As Double
    Dim Larg As Double
    Dim Longueur As Double
    Dim Dh As Double

    ''' <summary>
    ''' Selecting the whole content on entry lets a newly typed value replace the old one.
    ''' </summary>
    Private Sub Texth_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextH.Enter
        TextH.SelectionStart = 0
        TextH.SelectionLength = TextH.Text.Length
    End Sub
    Private Sub Texth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextH.KeyPress
        Gestion_Keypress(e, TextH)
    End Sub

    Private Sub Textlarg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textlarg.Enter
        Textlarg.SelectionStart = 0
        Textlarg.SelectionLength = Textlarg.Text.Length
    End Sub
    Private Sub Textlarg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textlarg.KeyPress
        Gestion_Keypress(e, Textlarg)
    End Sub
    Private Sub Textlong_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextLong.Enter
        TextLong.SelectionStart = 0
        TextLong.SelectionLength = TextLong.Text.Length
    End Sub
    Private Sub Textlong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextLong.KeyPress
        Gestion_Keypress(e, TextLong)
    End Sub
    Private Sub BtnCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        Dim verif As Boolean = True
        ' Lecture stops at the first empty or non-numeric field, and later fields keep their previous
        ' values, so verif must block the calculation.
        Lecture(verif)
        If verif = False Then
            Text1.Text = ""
        Else
            Verification_generale(verif)
            If verif = False Then
                Text1.Text = ""
            Else
                Calcul()
                Affichage()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The checks are nested, so each box is converted only after the previous one passed
    ''' IsNumeric. Success never sets verif, so the caller must start it at True.
    ''' </summary>
    Private Sub Lecture(ByRef verif As Boolean)
        Dim msg As String

        If Not IsNumeric(TextH.Text) Then
            msg = "Vous avez oublié d'indiquer la hauteur du canton"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
        Else
            H = CDbl(TextH.Text)
            If Not IsNumeric(Textlarg.Text) Then
                msg = "Vous avez oublié d'indiquer la largeur du canton"
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                verif = False
            Else
                Larg = CDbl(Textlarg.Text)
                If Not IsNumeric(TextLong.Text) Then
                    msg = "Vous avez oublié d'indiquer la longueur du canton"
                    MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                    verif = False
                Else
                    Longueur = CDbl(TextLong.Text)
                End If
            End If
        End If

    End Sub
    Private Sub Verification_generale(ByRef verif As Boolean)
        Dim msg As String
        ' Width is checked only when length passes, so at most one message appears per click.
        ' Exactly 60 m is accepted.
        If Longueur > 60 Then
            msg = "La longueur du canton est supérieure à 60 m ce qui" + vbNewLine + _
                  "ne respecte pas les prescriptions de l'IT 246." + vbNewLine + _
                  "Veuillez modifiez la dimension !"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
        Else
            If Larg > 60 Then
                msg = "La largeur du canton est supérieure à 60 m ce qui" + vbNewLine + _
                      "ne respecte pas les prescriptions de l'IT 246." + vbNewLine + _
                      "Veuillez modifiez la dimension !"
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                verif = False
            Else

            End If
        End If
    End Sub
    Private Sub Calcul()
        R2 = False
        R1 = False
        Dim Dmax As Double
        Dim Sm As Double
        Dim S As Double
        Dim V As Double
        ' Example: H=4, Longueur=30 and Larg=20 give V=2400 m3 and Dh=28800 m3/h.
        V = H * Longueur * Larg
        Dh = 12 * V
        ' Floor of 5400 m3/h. For example, V=300 gives 3600, which is raised to 5400.
        If Dh < 5400 Then
            Dh = 5400
            R1 = True
        End If
        ' The floor area is counted in whole 100 m² slices, rounded up. For example, 600 m² gives
        ' S=6 and Dmax=64800, while 650 m² gives 6.5, rounded to 7, and Dmax=75600.
        Sm = Longueur * Larg
        S = Sm / 100
        If (S = Int(Sm / 100)) Then
            Dmax = 10800 * S
        Else
            S = Int(S) + 1
            Dmax = 10800 * S
        End If
        ' The cap applies after the floor. A zero length or width gives Sm=0 and Dmax=0, so Dh
        ' ends at 0 with both R1 and R2 set.
        If (Dh > Dmax) Then
            Dh = Dmax
            R2 = True
        End If

    End Sub
    Private Sub Affichage()
        Dim NombreChaine As String
        Dim T(10) As String
        Dim affichage As String
        ' The format shows one or two decimals, e.g. 28800.0.
        NombreChaine = Format(Dh, "#####0.0#")
        T(1) = "Le débit horaire d'extraction du canton sera de " + NombreChaine + " m3/h."
        ' R2 is tested first, so a capped flow reports the cap even when R1 is also set.
        If R2 = True Then
            T(2) = "Le débit a été limité à 3 m3/s par tranche de 100m² de surface de local."
        Else
            If R1 = True Then
                T(2) = "Le débit a été porté à 1,5 m3/s, le débit de 12 volume/heure du local étant insuffisant" + _
                    " suivant les prescriptions de l'IT 246."
            Else
                T(2) = "Le débit horaire a été calculé suivant la règle générale de 12 volume/heure"
            End If
        End If
        affichage = (T(1)) + vbCrLf + (T(2))
        Text1.Text = affichage
    End Sub
End Class
