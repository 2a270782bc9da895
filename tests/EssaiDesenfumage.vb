''' <summary>
''' Drives the natural smoke-venting form through the Ecran helpers as a user would: fill the
''' fields, tick radio buttons, click the calculation button, read Text1. Calculer's return value
''' counts the message boxes closed, so 0 means a silent calculation and 1 a single warning or
''' refusal.
''' </summary>
Public Class EssaiDesenfumage

    ''' <summary>
    ''' Fills only the heights and the floor area; radio buttons and TextK keep whatever state the
    ''' form or an earlier step left them in.
    ''' </summary>
    Private Sub Remplir(ByVal ecran As Form, ByVal Hr As String, ByVal Hl As String, ByVal S As String)
        Saisir(ecran, "TextHr", Hr)
        Saisir(ecran, "TextHl", Hl)
        Saisir(ecran, "TextS", S)
    End Sub

    <Fact>
    Public Sub Calcul_DonneLesExutoiresEtLEpaisseurDesFumees()
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            ' Hr 6 and Hl 4.5 give the 1.50 m smoke thickness; 800 m² at one vent per 300 m² is
            ' 2.67, rounded up to 3 vents.
            Remplir(ecran, "6", "4.5", "800")
            Cocher(ecran, "RbtnR2")
            Assert.Equal(0, Calculer(ecran))
            Assert.Equal("La surface utile totale d'exutoire est de 3.648 m²" & vbCrLf &
                         "Le nombre total minimal d'exutoire est de 3 (1 exutoire pour 300 m²)" & vbCrLf &
                         "L'épaisseur des fumées est de 1.50 m" & vbCrLf &
                         "Le coefficient alpha est égal à 0.456" & vbCrLf &
                         "La surface géométrique totale d'exutoire pour un coefficient aéraulique K = 0.30 est égale à 12.159 m².",
                         Resultat(ecran))
        End Using
    End Sub

    <Fact>
    Public Sub Regle1_GardeLaPlusPetiteDe1Sur200EtDeLaSurfaceAlpha()
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            ' S / 200 = 4 est sous la surface alpha de 4,56 m²
            Remplir(ecran, "6", "4.5", "800")
            Calculer(ecran)
            Assert.StartsWith("La surface utile totale d'exutoire est de 4.00 m²", Resultat(ecran))
            Assert.Contains("règle du 1/200, le calcul de la SUE par la limitation", Resultat(ecran))
            ' S / 200 = 10 dépasse la surface alpha
            Remplir(ecran, "6", "4.5", "2000")
            Calculer(ecran)
            ' 2000 m² at one vent per 300 m² is 6.67, rounded up to 7.
            Assert.StartsWith("La surface utile totale d'exutoire est de 4.56 m²" & vbCrLf &
                              "Le nombre total minimal d'exutoire est de 7 ", Resultat(ecran))
            Assert.Contains("la SUE retenue est donc la plus petite", Resultat(ecran))
        End Using
    End Sub

    <Fact>
    Public Sub ExutoiresAvecPV_LisentK()
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            Remplir(ecran, "6", "4.5", "800")
            Cocher(ecran, "RbtnR2")
            Cocher(ecran, "RbtnExu08")
            Saisir(ecran, "TextK", "0.6")
            Calculer(ecran)
            ' Doubling K from 0.30 to 0.60 halves the geometric surface, 12.159 m² becoming 6.079
            ' m².
            Assert.EndsWith("K = 0.60 est égale à 6.079 m².", Resultat(ecran))
            Saisir(ecran, "TextK", "")
            ' With this vent option ticked, an empty K is refused by one message box and Text1 is
            ' emptied.
            Assert.Equal(1, Calculer(ecran))
            Assert.Equal("", Resultat(ecran))
        End Using
    End Sub

    <Fact>
    Public Sub HauteurLibreEntre180Et204_AvertitEtCalcule()
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            Remplir(ecran, "3", "2", "800")
            ' Hl 2 lies between 1.80 and 2.04 m, so one warning box appears yet the result is
            ' still written.
            Assert.Equal(1, Calculer(ecran))
            Assert.StartsWith("La surface utile totale d'exutoire est de ", Resultat(ecran))
        End Using
    End Sub

    ' Champ vide ou réduit au séparateur, hauteur libre sous Hr / 2, sous 1,80 m, fumées sous 0,25 Hr, sous 2 m au-delà de 8 m
    <Theory>
    <InlineData("", "4.5", "800")>
    <InlineData(".", "4.5", "800")>
    <InlineData("6", "4.5", "")>
    <InlineData("6", "2.9", "800")>
    <InlineData("3", "1.7", "800")>
    <InlineData("6", "4.6", "800")>
    <InlineData("10", "8.5", "800")>
    Public Sub SaisieRefusee_VideLesResultats(ByVal Hr As String, ByVal Hl As String, ByVal S As String)
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            ' A valid calculation first fills Text1, so the empty result afterwards shows the
            ' refusal cleared it rather than leaving it untouched.
            Remplir(ecran, "6", "4.5", "800")
            Calculer(ecran)
            Remplir(ecran, Hr, Hl, S)
            Assert.Equal(1, Calculer(ecran))
            Assert.Equal("", Resultat(ecran))
        End Using
    End Sub

    <Fact>
    Public Sub Touches_ChiffresEtUnSeulSeparateur()
        Using ecran As New frmDesenfumage()
            Ouvrir(ecran)
            Dim champ = ecran.Controls.Find("TextHl", True)(0)
            ' Chaque touche passe par WM_CHAR, comme celle de l'utilisateur : KeyPress puis saisie
            Dim wndProc = GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each touche As Char In "4,5x.2"
                ' 0x102 is WM_CHAR; calling the protected WndProc makes the box raise KeyPress and
                ' then insert the accepted character, which setting Text would skip.
                wndProc.Invoke(champ, New Object() {Message.Create(champ.Handle, &H102, New IntPtr(AscW(touche)), IntPtr.Zero)})
            Next
            ' Under the invariant culture the comma becomes ".", the "x" is dropped and the second
            ' "." is refused because the text already holds a separator.
            Assert.Equal("4.52", champ.Text)
        End Using
    End Sub

End Class
