''' <summary>
''' Ce que fait l'utilisateur sur un écran : saisir, cliquer sur "Lancer le calcul", lire Text1.
''' </summary>
Module Ecran

    Public Sub Ouvrir(ByVal ecran As Form)
        ' Le point décimal de la culture invariante, quelle que soit la machine
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        ecran.Show()
    End Sub

    Public Sub Saisir(ByVal ecran As Form, ByVal nom As String, ByVal texte As String)
        ecran.Controls.Find(nom, True)(0).Text = texte
    End Sub

    Public Sub Cocher(ByVal ecran As Form, ByVal nom As String)
        CType(ecran.Controls.Find(nom, True)(0), RadioButton).Checked = True
    End Sub

    Public Function Resultat(ByVal ecran As Form) As String
        Return ecran.Controls.Find("Text1", True)(0).Text
    End Function

    ' Clique sur "Lancer le calcul", ferme chaque boîte de message ouverte et rend leur nombre
    Public Function Calculer(ByVal ecran As Form) As Integer
        Dim fermees As New List(Of Form)
        Dim minuterie As New Timer With {.Interval = 50}
        AddHandler minuterie.Tick, Sub()
                                       For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                           If f IsNot ecran AndAlso Not fermees.Contains(f) Then
                                               fermees.Add(f)
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
        minuterie.Start()
        CType(ecran.Controls.Find("BtnCalcul", True)(0), Button).PerformClick()
        minuterie.Dispose()
        Return fermees.Count
    End Function

End Module
