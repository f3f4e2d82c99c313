Imports System.Drawing.Imaging

Friend Class frmGraphique
    ' ----- Variables locales ----- '
    ' Déclaration des variables utilisées lors de la sélection et du déplacement de séries
    ' des courbes à l'intérieur d'un graphique
    Dim indSerie As Integer ' Index de la donnée en cours
    Dim indPoint As Integer
    Dim iDistance As Integer
    Dim StartMouseX As Single ' Coordonnée X du point de clic initiale
    Dim StartMouseY As Single ' Coordonnée Y du point de clic initiale

    '#####################################################################################
    '#####################################################################################
    ' Evènements associés aux éléments du formulaire
    '#####################################################################################

    ' ----- Déplacement de la courbe par rapport au point de début (Double clic) ----- '
    Private Sub C1Chart1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseDoubleClick

        If C1Chart1.ChartGroups.Item(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie Then

            If C1Chart1.ChartGroups.Item(0).CoordToDataIndex(e.X, e.Y, C1.Win.C1Chart.CoordinateFocusEnum.YCoord, indSerie, indPoint, iDistance) Then
                ' Ramener la serie d'index <indSerie> au point de départ
                Me.C1Chart1.ChartGroups.Item(0).ChartData.SeriesList(indSerie).Offset = 0
            Else
                ' -1 marks that no series is under the pointer.
                indSerie = -1
            End If
        End If

    End Sub

    ' ----- Déplacement de la courbe par rapport au point de début (Down) ----- '
    Private Sub C1Chart1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseDown

        If C1Chart1.ChartGroups.Item(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie Then

            ' CoordToDataIndex fills indSerie, indPoint and iDistance by reference. StartMouseX/Y
            ' take every press point, on a slice or not.
            ' Garder en mémoire le point d'origine
            StartMouseX = e.X
            StartMouseY = e.Y
            If Not C1Chart1.ChartGroups.Item(0).CoordToDataIndex(e.X, e.Y, C1.Win.C1Chart.CoordinateFocusEnum.YCoord, indSerie, indPoint, iDistance) Then
                indSerie = -1
            End If
        End If

    End Sub

    ' ----- Déplacement de la courbe par rapport au point de début (Up) ----- '
    Private Sub C1Chart1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseUp

        Dim deltaX As Single ' Deplacement X de la série
        Dim deltaY As Single ' Deplacement Y de la série
        Dim deltaRayon As Single ' Rayon entre le départ de la souris et le point de déplacement

        If C1Chart1.ChartGroups.Item(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie Then

            ' The series moved is the one under the release point, not necessarily the one
            ' pressed. The offset is the straight-line drag length whatever its direction: a drag
            ' of 30 across and 40 down gives 50.
            If C1Chart1.ChartGroups.Item(0).CoordToDataIndex(e.X, e.Y, C1.Win.C1Chart.CoordinateFocusEnum.YCoord, indSerie, indPoint, iDistance) Then
                ' Calcul de la distance euclidienne entre les deux points
                deltaX = e.X - StartMouseX
                deltaY = e.Y - StartMouseY
                deltaRayon = Math.Sqrt(deltaX * deltaX + deltaY * deltaY)

                ' Déplacer la serie de la distance voulue
                Me.C1Chart1.ChartGroups.Item(0).ChartData.SeriesList(indSerie).Offset = deltaRayon
            Else
                indSerie = -1
            End If
        End If

    End Sub
    '#####################################################################################
    '#####################################################################################

    Private Sub frmGraphique_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failed cast or resource lookup is skipped and the rest of the setup still runs.
        On Error Resume Next

        Dim tbTemp As ToolStripButton

        Me.TlStrip_Graphe.ShowItemToolTips = True

        tbTemp = CType(TlStrip_Graphe.Items.Item(0), ToolStripButton)
        tbTemp.AutoToolTip = False
        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(3)

        ' --- Inversion ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(2), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(4)

        ' --- Changement de palette ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(6), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(5)

        ' --- Apparence ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(8), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(6)

        ' --- Sauvegarde Graphique ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(4), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(32)

        ' --- Impression ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(10), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(7)

        ' --- Fermer ---
        tbTemp = CType(TlStrip_Graphe.Items.Item(12), ToolStripButton)
        tbTemp.AutoToolTip = False

        tbTemp.ToolTipText = DeclObjGraphiqueMelnotra.LireResChaine(8)

        ' --- Chargement de la palette ---
        C1Chart1.ColorGeneration = CType(3, C1.Win.C1Chart.ColorGeneration)
        Me.TlStrip_Graphe.Cursor = System.Windows.Forms.Cursors.Hand

        'Initialiser la variable de couleur en cours
        DeclObjGraphiqueMelnotra.iColEncours = 0

        'Initialiser la variable d'Inverseur
        DeclObjGraphiqueMelnotra.iInverseur = 1

        'Désactiver bouton inversion si chargement point
        If DeclObjGraphiqueMelnotra.GraphePoint Then
            ' Swapping rows and columns is not offered for point charts.
            Me.TlStrip_Graphe.Items.Item(2).Enabled = False
        End If
    End Sub

    Private Sub frmGraphique_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Me.Height and Me.Width include the title bar and borders, hence the fixed deductions;
        ' when the window is very small the height can go negative and the error is ignored.
        On Error Resume Next
        C1Chart1.Top = Me.TlStrip_Graphe.Height
        C1Chart1.Height = Me.Height - Me.TlStrip_Graphe.Height - 30
        C1Chart1.Width = Me.Width - 10

    End Sub

    ''' <summary>
    ''' Adds one cumulative curve per series in group 1 over the bars of group 0, with a percentage
    ''' label on each point. Short counters cap series and points at 32767.
    ''' </summary>
    Private Sub Pareto()

        Dim j As Short
        Dim i As Short
        Dim TempY As Single
        Dim ValeurTotaleT As Single
        Dim vgLabel As C1.Win.C1Chart.Label

        C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
        DeclObjGraphiqueMelnotra.vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Stacked = False

        'Autoriser la visibilité du Group1
        C1Chart1.ChartGroups.Group1.Visible = True

        'Définir Type du Group1 en XY_Line
        C1Chart1.ChartGroups(1).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot

        'Inverser le groupe
        C1Chart1.ChartArea.Inverted = False

        'Vider le chartdata du Group1
        C1Chart1.ChartGroups(1).ChartData.SeriesList.Clear()

        For i = 1 To DeclObjGraphiqueMelnotra.nbLimiteSeries

            With C1Chart1.ChartGroups(1).ChartData.SeriesList.AddNewSeries

                ' -- Titre de la série --
                .Label = DeclObjGraphiqueMelnotra.TabValeurs(i, 0)

                ' -- Legende --
                If DeclObjGraphiqueMelnotra.VoirLegende >= 1 Then
                    .LegendEntry = True
                Else
                    .LegendEntry = False
                End If

                ValeurTotaleT = 0

                ' The total runs over nRow points while the curve runs over nbLimitePoints, so the
                ' last label reads 100 % only when both counts match.
                For j = 1 To DeclObjGraphiqueMelnotra.nRow

                    ValeurTotaleT = ValeurTotaleT + DeclObjGraphiqueMelnotra.TabValeurs(i, j)

                Next j

                ' A zero total is replaced by 1 to avoid dividing by zero; the labels then show
                ' the running total times 100.
                If ValeurTotaleT = 0 Then
                    ValeurTotaleT = 1
                End If

                For j = 1 To DeclObjGraphiqueMelnotra.nbLimitePoints

                    .X.Add(j - 1)

                    If (j = 1) Then
                        TempY = 0
                    Else
                        ' TempY holds the sum of the points before j, so the Y added below is the
                        ' running total up to and including point j.
                        TempY = TempY + DeclObjGraphiqueMelnotra.TabValeurs(i, j - 1)
                    End If

                    .Y.Add(DeclObjGraphiqueMelnotra.TabValeurs(i, j) + TempY)

                    'ajoute %

                    vgLabel = DeclObjGraphiqueMelnotra.vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.AddNewLabel

                    ' Percent of the running total over the series total, rounded to a whole
                    ' number. Example: values 2, 3, 5 give a total of 10, cumulative points 2, 5,
                    ' 10 and labels "20 %", "50 %", "100 %".
                    vgLabel.Text = CShort(((DeclObjGraphiqueMelnotra.TabValeurs(i, j) + TempY) / ValeurTotaleT) * 100) & " %"
                    vgLabel.Compass = C1.Win.C1Chart.LabelCompassEnum.NorthWest
                    vgLabel.Offset = 5
                    vgLabel.Connected = False
                    vgLabel.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
                    vgLabel.AttachMethodData.GroupIndex = 1
                    ' Labels attach by index to group 1, series i-1, point j-1, matching the
                    ' zero-based X values added above.
                    vgLabel.AttachMethodData.SeriesIndex = i - 1
                    vgLabel.AttachMethodData.PointIndex = j - 1
                    vgLabel.Visible = True

                Next j

            End With

        Next i

    End Sub
    Private Sub TlStripGraphe_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripButton3.Click, ToolStripButton6.Click, ToolStripButton5.Click, ToolStripButton4.Click, ToolStripButton2.Click, ToolStripButton1.Click, ToolStripButton7.Click

        'click sur Parametres
        Dim tbButton As ToolStripItem = CType(eventSender, ToolStripItem)

        ' Actions are chosen by position in the strip, separators included, so buttons sit at even
        ' indices. Reordering items in the designer changes which action runs; frmGraphique_Load
        ' reads the same indices.
        Select Case tbButton.Owner.Items.IndexOf(tbButton)

            Case 0
                '    ToolStripButton1, S'affiche le form "Paramètre"
                Dim frm As New FrmParam
                frm.ShowDialog()

                ' Group 1 is either rebuilt as the Pareto curve or emptied and hidden, so it never
                ' keeps a curve from earlier settings.
                If DeclObjGraphiqueMelnotra.ParamModifies Then
                    On Error Resume Next
                    If DeclObjGraphiqueMelnotra.ParetoEnCours Then
                        'Appeler procédure Pareto
                        Pareto()
                    Else
                        'Enlever Groupe 1
                        Me.C1Chart1.ChartGroups(1).ChartData.SeriesList.Clear()
                        Me.C1Chart1.ChartGroups.Group1.Visible = False
                    End If

                End If

            Case 2
                ' ToolStripButton2, Inverser Abscisses Et ordonnées
                Me.Inversion()

                ' Inversion only refills group 0, so the cumulative curve of group 1 is rebuilt
                ' from the swapped data.
                If DeclObjGraphiqueMelnotra.ParetoEnCours Then
                    Pareto()
                End If

            Case 4
                '    ToolStripButton3, Sauvegarder le graphique en image
                C1Chart1.SaveImage(ImageFormat.Jpeg)

            Case 6
                ' Cycles the palette from 21 back to 0, otherwise one step forward.
                '    ToolStripButton4, Changer la palette de couleurs
                If C1Chart1.ColorGeneration = CType(21, C1.Win.C1Chart.ColorGeneration) Then
                    C1Chart1.ColorGeneration = CType(0, C1.Win.C1Chart.ColorGeneration)
                Else
                    C1Chart1.ColorGeneration += 1
                End If
            Case 8
                C1Chart1.ShowVisualEffectsEditor()

            Case 10
                '    ToolStripButton6, imprimer
                C1Chart1.PrintChart(CType(1, C1.Win.C1Chart.PrintScaleEnum))

            Case 12
                Me.Close()
        End Select

    End Sub


    '   Sub qui permet d'inverser les abscisses avec les ordonnées

    Public Sub Inversion()

        ' Swaps rows and columns of TabValeurs and the axis titles, then refills group 0 and the
        ' value labels. Short counters cap both counts at 32767.
        Dim x As Short
        Dim y As Short

        Dim strTempo As String

        Dim TITabValeurs(,) As Object

        ' Car temps d'inversion assez long
        ' modification du resume automatique pour garder le curseur de base
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Sauvegarder les valeurs de la matrice avant de les inverser

        ' Au cas où l'inversion n'est pas réalisable
        ' conserver les valeurs originales
        ReDim TITabValeurs(DeclObjGraphiqueMelnotra.nRow, DeclObjGraphiqueMelnotra.nCol)

        ' Sauvegarder le Tableau
        For x = 0 To DeclObjGraphiqueMelnotra.nRow
            For y = 0 To DeclObjGraphiqueMelnotra.nCol
                ' The copy is already transposed: TITabValeurs(row, col) = TabValeurs(col, row).
                ' Index 0 in each dimension holds the titles, not values.
                TITabValeurs(x, y) = DeclObjGraphiqueMelnotra.TabValeurs(y, x)
            Next y
        Next x

        '1- Permuter dans les variables les valeurs Colonnes/Lignes
        y = DeclObjGraphiqueMelnotra.nCol
        DeclObjGraphiqueMelnotra.nCol = DeclObjGraphiqueMelnotra.nRow
        DeclObjGraphiqueMelnotra.nRow = y

        '2 - Permuter colonnes/Lignes la matrice de valeurs lue de la macro
        ' - la variable nCol contient l'ancien nRow
        ' - la variable nRow contient l'ancien nCol

        ' Redimensionner la matrice de valeurs
        ReDim DeclObjGraphiqueMelnotra.TabValeurs(DeclObjGraphiqueMelnotra.nCol, DeclObjGraphiqueMelnotra.nRow)

        ' Jouer la boucle pour la matrice de valeurs
        For x = 0 To DeclObjGraphiqueMelnotra.nRow
            For y = 0 To DeclObjGraphiqueMelnotra.nCol
                ' TITabValeurs is already transposed, so this copies straight across into the
                ' resized array.
                DeclObjGraphiqueMelnotra.TabValeurs(y, x) = TITabValeurs(y, x)
            Next y
        Next x

        '3 - Permuter titre axes
        strTempo = DeclObjGraphiqueMelnotra.TitreAxeX
        DeclObjGraphiqueMelnotra.TitreAxeX = DeclObjGraphiqueMelnotra.TitreAxeY
        DeclObjGraphiqueMelnotra.TitreAxeY = strTempo
        C1Chart1.ChartArea.Axes(0).Text = DeclObjGraphiqueMelnotra.TitreAxeX
        C1Chart1.ChartArea.Axes(1).Text = DeclObjGraphiqueMelnotra.TitreAxeY

        ' Errors from here end the sub silently; by then the counts, matrix and axis titles have
        ' already been swapped.
        On Error GoTo ErreurInversion

        ' 4 - Enregistrer le nombre de points et de séries maximum
        DeclObjGraphiqueMelnotra.nbLimiteSeries = DeclObjGraphiqueMelnotra.nCol
        DeclObjGraphiqueMelnotra.nbLimitePoints = DeclObjGraphiqueMelnotra.nRow

        ' 5 - Réinsérer les données dans le graphique
        'Supprimer le contenu du chartdata
        C1Chart1.ChartGroups(0).ChartData.SeriesList.Clear()

        For x = 1 To DeclObjGraphiqueMelnotra.nCol

            With C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries

                ' -- Titre de la série --
                .Label = DeclObjGraphiqueMelnotra.TabValeurs(x, 0)


                ' -- Legende --
                If DeclObjGraphiqueMelnotra.VoirLegende >= 1 Then
                    .LegendEntry = True
                Else
                    .LegendEntry = False
                End If

                For y = 1 To DeclObjGraphiqueMelnotra.nRow

                    .X.Add(y - 1)
                    .Y.Add(DeclObjGraphiqueMelnotra.TabValeurs(x, y))

                Next y

            End With

        Next x

        'Remplir Groupe0
        ' Mise a jour des labels de l'axe des X
        C1Chart1.ChartArea.AxisX.ValueLabels.Clear()

        For y = 1 To DeclObjGraphiqueMelnotra.nRow
            ' Row 0 of the matrix holds the category names shown along the X axis.
            C1Chart1.ChartArea.AxisX.ValueLabels.Add(y - 1, DeclObjGraphiqueMelnotra.TabValeurs(0, y))
        Next y

        ' Old labels are removed first so each value gets exactly one label after the swap.
        DeclObjGraphiqueMelnotra.vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.RemoveAll()

        ' Mise a jour des étiquettes
        For x = 1 To DeclObjGraphiqueMelnotra.nCol
            For y = 1 To DeclObjGraphiqueMelnotra.nRow

                Dim vgLabel As C1.Win.C1Chart.Label

                vgLabel = DeclObjGraphiqueMelnotra.vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.AddNewLabel
                vgLabel.Text = DeclObjGraphiqueMelnotra.TabValeurs(x, y)
                vgLabel.Compass = C1.Win.C1Chart.LabelCompassEnum.NorthWest
                vgLabel.Offset = 5
                vgLabel.Connected = True
                vgLabel.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
                vgLabel.AttachMethodData.GroupIndex = 0
                vgLabel.AttachMethodData.SeriesIndex = x - 1
                vgLabel.AttachMethodData.PointIndex = y - 1
                vgLabel.Visible = DeclObjGraphiqueMelnotra.VoirChartLabel

            Next y
        Next x

        ' Réafficher le curseur du mode par défaut
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        On Error Resume Next

        Exit Sub

ErreurInversion:
        Exit Sub

    End Sub

End Class
