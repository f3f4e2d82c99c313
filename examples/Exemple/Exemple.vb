' Un programme client : trois séries de quatre points, puis la fenêtre du graphique.
Module Exemple

    Sub Main()
        Dim Graphique As New RensaRa.Melnotra_ObjGraphique
        Graphique.TitreDeFenetre = "RensaRa - Exemple"
        Graphique.TitreDuHaut = "Ventes par trimestre"
        Graphique.TitreDesX = "Trimestre"
        Graphique.TitreDesY = "Ventes"

        Graphique.NbCol = 3 'trois séries
        Graphique.NbRow = 4 'quatre points
        Dim i, j As Short
        For i = 1 To 3
            Graphique.SetTitre(i, 0, "Série " & i)
        Next i
        For j = 1 To 4
            Graphique.SetTitre(0, j, "T" & j)
            For i = 1 To 3
                Graphique.SetValeur(i, j, 10 * i + 3 * j)
            Next i
        Next j
        Graphique.Affiche()

        'la boucle de messages tourne jusqu'à la fermeture de la fenêtre du graphique
        Application.Run(Application.OpenForms(0))
    End Sub

End Module
