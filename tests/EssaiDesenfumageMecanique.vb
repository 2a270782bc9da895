''' <summary>
''' Drives the mechanical smoke-extraction form the same way, checking the hourly rate against
''' twelve volumes, the minimum and the per-area cap, and that bad entries clear Text1 behind one
''' message box.
''' </summary>
Public Class EssaiDesenfumageMecanique

    Private Function Debit(ByVal ecran As Form, ByVal H As String, ByVal larg As String, ByVal longueur As String) As Integer
        Saisir(ecran, "TextH", H)
        Saisir(ecran, "Textlarg", larg)
        Saisir(ecran, "TextLong", longueur)
        Return Calculer(ecran)
    End Function

    <Fact>
    Public Sub Calcul_Donne12VolumesParHeure()
        Using ecran As New frmDesenfumageMecanique()
            Ouvrir(ecran)
            ' 3 × 10 × 20 = 600 m³, twelve volumes an hour giving 7200 m³/h.
            Assert.Equal(0, Debit(ecran, "3", "10", "20"))
            Assert.Equal("Le débit horaire d'extraction du canton sera de 7200.0 m3/h." & vbCrLf &
                         "Le débit horaire a été calculé suivant la règle générale de 12 volume/heure",
                         Resultat(ecran))
        End Using
    End Sub

    <Fact>
    Public Sub Debit_PorteAuMinimumEtLimiteParTrancheDe100m2()
        Using ecran As New frmDesenfumageMecanique()
            Ouvrir(ecran)
            ' 2 × 5 × 5 = 50 m³ gives only 600 m³/h, raised to 1.5 m³/s, that is 5400 m³/h.
            Debit(ecran, "2", "5", "5")
            Assert.StartsWith("Le débit horaire d'extraction du canton sera de 5400.0 m3/h." & vbCrLf &
                              "Le débit a été porté à 1,5 m3/s", Resultat(ecran))
            ' 2550 m² font 26 tranches entamées de 100 m²
            Debit(ecran, "10", "50", "51")
            ' Twelve volumes of 25500 m³ would be 306000 m³/h; 26 tranches × 3 m³/s × 3600 s cap
            ' it at 280800 m³/h.
            Assert.Equal("Le débit horaire d'extraction du canton sera de 280800.0 m3/h." & vbCrLf &
                         "Le débit a été limité à 3 m3/s par tranche de 100m² de surface de local.",
                         Resultat(ecran))
        End Using
    End Sub

    ' Champ vide ou à deux séparateurs, longueur ou largeur au-delà de 60 m
    <Theory>
    <InlineData("", "10", "20")>
    <InlineData("3", "1.2.3", "20")>
    <InlineData("3", "10", "")>
    <InlineData("3", "10", "61")>
    <InlineData("3", "61", "20")>
    Public Sub SaisieRefusee_VideLesResultats(ByVal H As String, ByVal larg As String, ByVal longueur As String)
        Using ecran As New frmDesenfumageMecanique()
            Ouvrir(ecran)
            ' A first valid run fills Text1, so the empty check proves the refusal cleared it.
            Debit(ecran, "3", "10", "20")
            Assert.Equal(1, Debit(ecran, H, larg, longueur))
            Assert.Equal("", Resultat(ecran))
        End Using
    End Sub

End Class
