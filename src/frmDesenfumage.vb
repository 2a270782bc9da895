''' <summary>
''' Sizes smoke exhaust for one canton from a reference height, a smoke-free height, a floor area, a
''' class, a rule and an exhaust coefficient, then writes a five-line French report into Text1. A
''' click on BtnCalcul runs the steps in a fixed order. Lecture parses the inputs into the form's
''' fields, and Verification_generale checks the heights against each other. Calcul derives smoke
''' thickness, alpha, useful exhaust area, vent count and free area, and Affichage formats them. The
''' steps share data only through these fields, so each must run after the one before it, and a
''' failed read or check stops the chain and blanks the report.
''' </summary>
Public Class frmDesenfumage


    ' Déclaration des variables
    Dim Classe As Integer
    ''' <summary>
    ''' Regle selects the sizing branch in Calcul and the fourth report line in Affichage, while
    ''' Classe selects the vent geometry. Each keeps its earlier value (0 before the first click)
    ''' when none of its radio buttons is checked.
    ''' </summary>
    Dim Regle As Integer
    Dim NbExu As Integer
    Dim Nbcanton As Integer
    ''' <summary>
    ''' Hr, Hl, S and K are inputs written by Lecture, and Sue, Ef, alpha, Slibre, NbExu and R200
    ''' are results written by Calcul and read by Affichage.
    ''' </summary>
    Dim Hr As Double
    Dim Hl As Double
    Dim S As Double
    Dim Sue As Double
    Dim alpha As Double
    Dim Ef As Double
    Dim Slibre As Double
    Dim K As Double
    Dim R200 As Boolean

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Déclaration des évènements sur les textes ''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Texthr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextHr.Enter
        ' Selecting the whole content on entry lets a typed value replace the old one instead of
        ' being appended to it. The other three boxes do the same.
        TextHr.SelectionStart = 0
        TextHr.SelectionLength = TextHr.Text.Length
    End Sub

    Private Sub Texthr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextHr.KeyPress
        ' Keystrokes in all four inputs are handed to General.Gestion_Keypress together with their
        ' box, so any change to accepted keys belongs there.
        General.Gestion_Keypress(e, TextHr)
    End Sub

    Private Sub Texthl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextHl.Enter
        TextHl.SelectionStart = 0
        TextHl.SelectionLength = TextHl.Text.Length
    End Sub

    Private Sub Texthl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextHl.KeyPress
        General.Gestion_Keypress(e, TextHl)
    End Sub

    Private Sub Texts_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextS.Enter
        TextS.SelectionStart = 0
        TextS.SelectionLength = TextS.Text.Length
    End Sub

    Private Sub Texts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextS.KeyPress
        General.Gestion_Keypress(e, TextS)
    End Sub

    Private Sub Textk_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextK.Enter
        TextK.SelectionStart = 0
        TextK.SelectionLength = TextK.Text.Length
    End Sub

    Private Sub Textk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextK.KeyPress
        General.Gestion_Keypress(e, TextK)
    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Bouton Calcul ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub BtnCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        ' verif is passed by reference and can only be set to False. The first False ends the
        ' click with an empty report, so results from an earlier click do not stay on screen.
        Dim verif As Boolean = True ' Verification que toutes les données saisies
        Call Lecture(verif)
        If verif = False Then
            Text1.Text = ""
            Exit Sub
        Else
            Call Verification_generale(verif)
            If verif = False Then
                Text1.Text = ""
                Exit Sub
            Else
                Call Calcul()
                Call Affichage()
            End If
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Lecture : Lecture des données à l'écran et vérification qu'elles sont bien saisies
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Lecture(ByRef verif As Boolean)
        ' Fields are read in screen order and the method stops at the first non-numeric one, so
        ' the user gets one message per click. Fields read before that failure have already been
        ' overwritten.
        Dim msg As String

        ' Vérifier que les données sont bien saisies --> Champ hauteur de référence
        If Not IsNumeric(TextHr.Text) Then
            msg = "Vous avez oublié d'indiquer la hauteur de référence"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
            Exit Sub
        Else
            ' An empty field, or text that does not read as a number in the current culture (a lone
            ' separator, two separators), is rejected above, so CDbl does not throw.
            Hr = CDbl(TextHr.Text)
        End If

        ' Vérifier que les données sont bien saisies --> Champ hauteur libre
        If Not IsNumeric(TextHl.Text) Then
            msg = "Vous avez oublié d'indiquer la hauteur libre"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
            Exit Sub
        Else
            Hl = CDbl(TextHl.Text)
        End If

        ' Vérifier que les données sont bien saisies --> Surface
        If Not IsNumeric(TextS.Text) Then
            msg = "Vous avez oublié d'indiquer la surface du canton"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
            Exit Sub
        Else
            S = CDbl(TextS.Text)
        End If

        ' Vérifier que le classement soit bien saisie
        If Rbtn1.Checked = True Then
            Classe = 1
        End If
        If Rbtn2.Checked = True Then
            Classe = 2
        End If
        If Rbtn3.Checked = True Then
            Classe = 3
        End If

        ' Vérifier que les données sont bien saisies --> Radio boutons
        If RbtnR1.Checked = True Then
            Regle = 1
        End If
        If RbtnR2.Checked = True Then
            Regle = 2
        End If

        'Vérifier que la condtiion exutoire soit saisie
        If RbtnExu03.Checked = True Then
            K = 0.3
        End If
        If RbtnExu08.Checked = True Then
            If Not IsNumeric(TextK.Text) Then
                msg = "Vous avez oublié d'indiquer le coefficient d'efficacité de l'exutoire"
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                verif = False
                Exit Sub
            Else
                K = CDbl(TextK.Text)
            End If
        End If

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Verification generale : Vérification des hauteurs entre elles et des surfaces
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Verification_generale(ByRef verif As Boolean)
        Dim msg As String
        Dim chfmt As String

        ' Vérifier que les données saisies sont logique
        If Hl < Hr / 2 Then
            msg = "La hauteur libre de fumée doit être supérieure " & vbCrLf _
            & "à la moitié de la hauteur de référence"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
            Exit Sub

        ElseIf Hl < 1.8 Then
            msg = "La hauteur libre de fumée doit être supérieure 1,80m."
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            verif = False
            Exit Sub

        ElseIf Hl < 2.04 Then
            msg = "La hauteur libre de fumée doit être plus haute que le linteau des portes." & vbCrLf _
            & "A contôler sur votre projet"
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)

        End If

        ' Thickness Hr - Hl must be at least 2 when Hr exceeds 8 and at least Hr/4 otherwise. For
        ' example, Hr = 6 and Hl = 5 gives 1 against 1.5 and is rejected, while Hl = 4 gives 2 and
        ' passes. Together with Hl ≥ 1.8, this forces Hr ≥ 2.4 and a thickness of at least 0.6.
        If Hr > 8 Then
            If Hr - Hl < 2 Then
                msg = "L'épaisseur de fumée doit être supérieure 2m " & vbCrLf _
                & "quand la hauteur de référence dépasse 8m."
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                verif = False
                Exit Sub
            End If
        Else
            If Hr - Hl < 0.25 * Hr Then
                ' The pattern pads to two integer digits, so 1.5 appears as 01.5.
                chfmt = Format(0.25 * Hr, "00.0##")

                msg = "L'épaisseur de fumée doit être supérieure ou égale à " & chfmt & " m" & vbCrLf _
                & "quand la hauteur de référence est inférieure ou égale à 8m."
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                verif = False
                Exit Sub
            End If
        End If

    End Sub


    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Calcul : Calcul du désenfumage
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Calcul()
        ' Déclaration des variables pour le calcul
        Dim Slan As Double
        Dim alp8 As Double
        Dim alp9 As Double
        Dim SueE As Double
        Dim dia As Double
        Dim SueC As Double

        ' Ef is Hr - Hl capped at Hr/2. After the checks, Hl ≥ Hr/2 already keeps Ef within that
        ' cap and Ef is strictly positive, so the Math.Sqrt(Ef) divisors below are non-zero.
        Ef = 0          ' Avec Ef = épaisseur de fumee en m
        alpha = 0      ' Avec alpha = corfficient alpha
        Ef = Hr - Hl


        If Ef > Hr / 2 Then
            Ef = Hr / 2
        End If

        ' Calcul de la surface utile d'exutoire d'un canton (SUE)
        Select Case Regle
            Case 1
                ' Règle en vigueur avant Juin 2008
                ' SUE = 1/200 S avec SUE part du principe que Pl = 0 puis possibilité de décompter la surface pleine 
                SueE = S / 200

                '-- Calcul via le coefficient alpha
                ' Géometrie des lanterneaux
                Select Case Classe
                    ' Each class fixes a vent area Slan of 9, 18 or 36, and dia is the diameter of
                    ' a circle with that area (about 3.39 for 9 and 4.79 for 18). Classes 1 and 2
                    ' use alp8 when Hl exceeds 2·dia (about 6.77 or 9.57) and alp9 otherwise,
                    ' while class 3 always uses alp9. A Classe outside 1 to 3 matches no case and
                    ' leaves alpha at 0.
                    Case 1
                        Slan = 9
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        If Hl > 2 * dia Then
                            alp8 = 0.043 * (Hr + 1.5 * Math.Sqrt(Slan) - Ef) ^ 2.5 / (16 * Math.Sqrt(Ef))
                            alpha = alp8
                        Else
                            ' Math.Sqrt((Hr - Ef) ^ 3) is (Hr - Ef) to the power 1.5. For example,
                            ' Hr = 6, Hl = 4 and class 1 give Ef = 2 with Hl below 6.77, so alpha
                            ' = 0.52·3·8·0.6 / (16·1.414) ≈ 0.331.
                            alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                            alpha = alp9
                        End If

                    Case 2
                        Slan = 18
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        If Hl > 2 * dia Then
                            alp8 = 0.043 * (Hr + 1.5 * Math.Sqrt(Slan) - Ef) ^ 2.5 / (16 * Math.Sqrt(Ef))
                            alpha = alp8
                        Else
                            alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                            alpha = alp9
                        End If

                    Case 3
                        Slan = 36
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                        alpha = alp9

                End Select

                ' SueC applies alpha to a fixed 1000 instead of S (that is, alpha·10), and the
                ' smaller of S/200 and SueC is kept. R200 is True only when S/200 is strictly
                ' smaller, so a tie keeps SueC. For example, alpha ≈ 0.331 and S = 1000 give SueE
                ' = 5 and SueC ≈ 3.31, so Sue ≈ 3.31 and R200 is False.
                SueC = alpha * 1000 / 100

                If SueE < SueC Then
                    Sue = SueE
                    R200 = True
                Else
                    Sue = SueC
                    R200 = False
                End If

            ' Class and alpha are chosen as in rule 1, but alpha is applied as a percentage of the
            ' real area S, which gives 3.31 in the example above. R200 is not set here, and
            ' Affichage does not read it for this rule.
            Case 2
                ' Règle en vigueur depuis Juin 2008
                ' SUE = 1% S, S étant la surface du canton
                ' Géometrie des lanterneaux
                Select Case Classe
                    Case 1
                        Slan = 9
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        If Hl > 2 * dia Then
                            alp8 = 0.043 * (Hr + 1.5 * Math.Sqrt(Slan) - Ef) ^ 2.5 / (16 * Math.Sqrt(Ef))
                            alpha = alp8
                        Else
                            alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                            alpha = alp9
                        End If

                    Case 2
                        Slan = 18
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        If Hl > 2 * dia Then
                            alp8 = 0.043 * (Hr + 1.5 * Math.Sqrt(Slan) - Ef) ^ 2.5 / (16 * Math.Sqrt(Ef))
                            alpha = alp8
                        Else
                            alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                            alpha = alp9
                        End If

                    Case 3
                        Slan = 36
                        dia = Math.Sqrt(4 * Slan / Math.PI)

                        alp9 = 0.52 * Math.Sqrt(Slan) * Math.Sqrt((Hr - Ef) ^ 3) * 0.6 / (16 * Math.Sqrt(Ef))
                        alpha = alp9

                End Select

                Sue = alpha * S / 100


        End Select

        ' Calcul du nombre d'exutoire
        Dim nbe As Double
        ' NbExu is S/300 rounded up, so 900 gives 3, 901 gives 4 and 0 gives 0. Int returns a
        ' Double, which is converted to Integer on assignment.
        nbe = S / 300
        If nbe = Int((S / 300)) Then
            NbExu = Int((S / 300)) ' Calcul du nombre d'exutoire en 1 exutoire pour 300 m²
        Else
            NbExu = Int((S / 300)) + 1 ' Calcul du nombre d'exutoire en 1 exutoire pour 300 m²
        End If


        ' Calcul de la surface libre d'un exutoire
        Slibre = Sue / K

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Affichage : des résultats dans la zone de texte
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Affichage()
        'Déclaration variable d'affichage
        Dim chfmt As String     'Alpha
        Dim chfmt2 As String     ' Epaisseur de fumee
        Dim chfmt22 As String     'Sue
        Dim chfmt4 As String     ' Nombre d'exutoire
        Dim chfmt5 As String     ' Superficie d'un exutoire
        Dim chfmt6 As String     ' Coefficient K
        Dim Txt(10) As String
        Dim txtF As String
        ' Patterns with # drop leading zeros. An Ef of 0.6 under "##.00#" prints as .60, and an
        ' NbExu of 0 under "###" prints as an empty string.
        chfmt = Format(alpha, "0.0##")
        chfmt22 = Format(Sue, "##0.00#")
        chfmt2 = Format(Ef, "##.00#")
        chfmt4 = Format(NbExu, "###")
        chfmt5 = Format(Slibre, "##0.00#")
        chfmt6 = Format(K, "0.00#")
        Txt(1) = "La surface utile totale d'exutoire est de " & chfmt22 & " m²"
        Txt(2) = "Le nombre total minimal d'exutoire est de " & chfmt4 & " (1 exutoire pour 300 m²)"
        Txt(3) = "L'épaisseur des fumées est de " & chfmt2 & " m"

        ' Rule 1 uses R200 to explain which of the two areas was kept and does not print alpha,
        ' while rule 2 prints alpha. For any other Regle, Txt(4) stays Nothing and joins as an
        ' empty line.
        Select Case Regle
            Case 1
                If R200 = True Then
                    Txt(4) = "Le calcul a été effectué par la règle du 1/200, le calcul de la SUE par la limitation à 1000m² et suivant coefficient alpha n'ayant pas été plus restrictive."
                Else
                    Txt(4) = "Le calcul a été effectué par la règle du 1/200 et comparé au calcul de la SUE avec surface du cantonporté à 1000m² et suivant coefficient alpha. Ce dernier calcul indiquant une SUE inférieure à celle déterminé par la règle du 1/200, la SUE retenue est donc la plus petite conformément à la règle de l'IT 246."
                End If
            Case 2
                Txt(4) = "Le coefficient alpha est égal à " & chfmt
        End Select

        Txt(5) = "La surface géométrique totale d'exutoire pour un coefficient aéraulique K = " & chfmt6 & " est égale à " & chfmt5 & " m²."

        ' The five lines are joined with CR/LF and replace the whole content of Text1.
        txtF = (Txt(1) & vbCrLf & Txt(2) & vbCrLf & Txt(3) & vbCrLf & Txt(4) & vbCrLf & Txt(5))
        Text1.Text = txtF
    End Sub
End Class
