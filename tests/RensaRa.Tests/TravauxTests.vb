''' <summary>One test for each thing a client program or a user does with the chart; saving as an
''' image, the appearance editor and printing open a dialog or print, and are checked by use.</summary>
Public Class TravauxTests
    Inherits EssaiGraphique

    <Fact>
    Public Sub CategoryChart()
        ' The first index picks the series and the second the point, and index 0 on either side
        ' carries titles.
        Dim g As New Melnotra_ObjGraphique
        g.NbRow = 3 : g.NbCol = 2
        g.SetTitre(1, 0, "A") : g.SetTitre(2, 0, "B")
        For j As Short = 1 To 3
            g.SetTitre(0, j, "P" & j)
            g.SetValeur(1, j, j) : g.SetValeur(2, j, 10 * j)
        Next
        g.Affiche()

        Assert.True(vgObj_FrmGraphique.Visible)
        Assert.Equal({"A", "B"}, Series.Select(Function(s) s.Label))
        ' Without XY mode the X values are the point positions 0, 1 and 2, and the point titles
        ' become the axis value labels.
        Assert.Equal({0.0, 1, 2}, Nombres(Serie(1).X))
        Assert.Equal({10.0, 20, 30}, Nombres(Serie(1).Y))
        Assert.All(Series, Sub(s) Assert.True(s.LegendEntry))
        Assert.Equal(AnnotationMethodEnum.ValueLabels, Chart.ChartArea.AxisX.AnnoMethod)
        Assert.Equal({"P1", "P2", "P3"}, Chart.ChartArea.AxisX.ValueLabels.Select(Function(v) v.Value))
        ' Data labels run series by series, so the sixth label is attached to group 0, series 1,
        ' point 2.
        Assert.Equal({"1", "2", "3", "10", "20", "30"}, Textes(Chart.ChartLabels.LabelsCollection))
        Dim dernier = Chart.ChartLabels.LabelsCollection(5).AttachMethodData
        Assert.Equal({0, 1, 2}, {dernier.GroupIndex, dernier.SeriesIndex, dernier.PointIndex})
        ' With no Langue set, the legend title is in English.
        Assert.Equal("Legend", Chart.Legend.Text)
    End Sub

    <Fact>
    Public Sub XYChart_TakesXFromColumn0AsShort()
        Dim g = Graphique(1, 3)
        ' X is converted to Short, which rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
        ' 4.
        g.SetValeur(0, 1, 2.5) : g.SetValeur(0, 2, 3.5) : g.SetValeur(0, 3, 7)
        g.GraphiqueXY = True
        g.Affiche()

        Assert.True(vgObj_FrmGraphique.Visible)
        Assert.Equal(New Object() {2S, 4S, 7S}, Serie(0).X)
        Assert.Equal({11.0, 12, 13}, Nombres(Serie(0).Y))
        ' XY charts annotate X with plain values rather than labels.
        Assert.Equal(AnnotationMethodEnum.Values, Chart.ChartArea.AxisX.AnnoMethod)
    End Sub

    <Fact>
    Public Sub ChartType_HorizontalBarsThenAnotherTypeResetsTheArea()
        Dim g = Graphique(1, 2)
        ' Type -2 takes effect at once, without Affiche, as bars on an inverted area, and the next
        ' type set clears the inversion.
        g.TypeDuGraphe = -2
        Assert.Equal(Chart2DTypeEnum.Bar, Chart.ChartGroups.Group0.ChartType)
        Assert.True(Chart.ChartArea.Inverted)

        g.TypeDuGraphe = Chart2DTypeEnum.Pie
        Assert.Equal(Chart2DTypeEnum.Pie, Chart.ChartGroups.Group0.ChartType)
        Assert.False(Chart.ChartArea.Inverted)
    End Sub

    <Fact>
    Public Sub Titles()
        Dim g = Graphique(1, 2)
        g.TitreDeFenetre = "Fenêtre" : g.TitreDuHaut = "Haut" : g.TitreDuBas = "Bas"
        g.TitreDesX = "X" : g.TitreDesY = "Y"
        g.Affiche()

        Assert.Equal("Fenêtre", vgObj_FrmGraphique.Text)
        Assert.True(Chart.Header.Visible And Chart.Footer.Visible)
        ' Axes(0) carries the X title and Axes(1) the Y title.
        Assert.Equal({"Haut", "Bas", "X", "Y"}, {Chart.Header.Text, Chart.Footer.Text, Chart.ChartArea.Axes(0).Text, Chart.ChartArea.Axes(1).Text})
    End Sub

    <Fact>
    Public Sub View2DOr3D()
        Dim g = Graphique(1, 2)
        Dim vue = Chart.ChartArea.PlotArea.View3D
        ' Leaving 2D sets depth 20, elevation 45, rotation 15 and dark shading, and going back
        ' zeroes all three and uses light shading.
        g.VoirEn2D = False
        Assert.Equal({20, 45, 15}, {vue.Depth, vue.Elevation, vue.Rotation})
        Assert.Equal(ShadingEnum.ColorDark, vue.Shading)

        g.VoirEn2D = True
        Assert.Equal({0, 0, 0}, {vue.Depth, vue.Elevation, vue.Rotation})
        Assert.Equal(ShadingEnum.ColorLight, vue.Shading)
    End Sub

    <Fact>
    Public Sub AxisBounds()
        Dim g = Graphique(1, 2)
        g.MinimumAxeX = -1 : g.MaximumAxeX = 5 : g.MinimumAxeY = 10 : g.MaximumAxeY = 100
        Dim zone = Chart.ChartArea
        ' Each bound is passed to its axis as it stands.
        Assert.Equal({-1.0, 5, 10, 100}, {zone.AxisX.Min, zone.AxisX.Max, zone.AxisY.Min, zone.AxisY.Max})
    End Sub

    <Fact>
    Public Sub NoLegendEntriesAndPlainNumbersOnX()
        Dim g = Graphique(2, 2)
        ' Legende = 0 removes every legend entry, and EtiquettesAxeX = False leaves X with numeric
        ' values and no value labels.
        g.Legende = 0 : g.EtiquettesAxeX = False
        g.Affiche()

        Assert.All(Series, Sub(s) Assert.False(s.LegendEntry))
        Assert.Equal(AnnotationMethodEnum.Values, Chart.ChartArea.AxisX.AnnoMethod)
        Assert.Empty(Chart.ChartArea.AxisX.ValueLabels)
    End Sub

    <Fact>
    Public Sub French_LegendTooltipsAndSettingsDialog()
        Dim g = Graphique(1, 2)
        g.Langue = 1
        g.Affiche()

        Assert.Equal("Légende", Chart.Legend.Text)
        ' Each tooltip names what a click on that item does (item 4 saves, 6 cycles the palette, 8 opens the editor).
        Dim bulles = vgObj_FrmGraphique.TlStrip_Graphe.Items.Cast(Of ToolStripItem).Where(Function(b) TypeOf b Is ToolStripButton).Select(Function(b) b.ToolTipText)
        ' The seven buttons, in toolbar order, each carry a French tooltip.
        Assert.Equal({"Paramètres", "Inverser lignes et colonnes", "Sauvegarder le graphique en image", "Changer la palette de couleurs", "Apparence", "Imprimer", "Fermer"}, bulles)
        Parametres(Sub(frm)
                       Assert.Equal({"Paramètres", "Type", "Escaliers", "Camemberts", "Légende avec valeurs", "Titre haut", "Limiter les séries à"},
                                    {frm.Text, frm.FraType.Text, frm.RdbType6.Text, frm.RdbType4.Text, frm.ChkParam4.Text, frm.LblTitre0.Text, frm.ChkLimite1.Text})
                       ' The 3D labels are looked up by control name.
                       Assert.Equal({"Profondeur", "Élévation", "Rotation"}, {"lblDepth", "lblElevation", "lblRotation"}.Select(Function(n) Controle(Of Windows.Forms.Label)(frm, n).Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SettingsDialog_ShowsTheStateAndOkApplies()
        Dim g = Graphique(2, 3)
        g.TitreDuHaut = "Haut"
        g.Affiche()
        Parametres(Sub(frm)
                       Assert.True(frm.RdbType0.Checked)
                       ' The dialog reads back the current state: the top title, 3 points and 2
                       ' series as limits, no limit checked, and a depth of 10.
                       Assert.Equal({"Haut", "3", "2"}, {frm.TxtTitre0.Text, frm.TxtLimite0.Text, frm.TxtLimite1.Text})
                       Assert.False(frm.ChkLimite0.Checked Or frm.ChkParam1.Checked)
                       Assert.Equal(10D, Controle(Of NumericUpDown)(frm, "udDepth").Value)
                       frm.RdbType1.Checked = True
                       frm.ChkParam1.Checked = True
                       Controle(Of NumericUpDown)(frm, "udDepth").Value = 5
                       Controle(Of NumericUpDown)(frm, "udElevation").Value = -10
                       Controle(Of NumericUpDown)(frm, "udRotation").Value = 30
                       frm.ChkParam2.Checked = True
                       frm.ChkParam3.Checked = True
                       frm.TxtTitre0.Text = "Nouveau"
                       frm.TxtTitre4.Text = "45"
                       ' OK applies every change at once: bar type, 3D with outline, the new view
                       ' angles, the title, the axis rotation and visible data labels.
                       frm.CmdVA.PerformClick()
                   End Sub)

        Assert.True(ParamModifies)
        Dim groupe = Chart.ChartGroups.Group0, vue = Chart.ChartArea.PlotArea.View3D
        Assert.Equal(Chart2DTypeEnum.Bar, groupe.ChartType)
        Assert.True(groupe.Use3D And groupe.ShowOutline)
        Assert.Equal({5, -10, 30}, {vue.Depth, vue.Elevation, vue.Rotation})
        Assert.Equal("Nouveau", Chart.Header.Text)
        Assert.Equal(45, Chart.ChartArea.AxisX.AnnotationRotation)
        Assert.All(Chart.ChartLabels.LabelsCollection, Sub(l) Assert.True(l.Visible))
        ' The data are untouched, and series 1 still holds 22 and 23 after its first point.
        Assert.Equal({22.0, 23}, Nombres(Serie(1).Y.Skip(1)))
    End Sub

    <Fact>
    Public Sub Pareto_CumulativeCurveThenAnotherTypeEmptiesGroup1()
        Dim g = Graphique(1, 3)
        g.SetValeur(1, 1, 2) : g.SetValeur(1, 2, 3) : g.SetValeur(1, 3, 5)
        g.Affiche()
        ' Pareto draws the values as bars in group 0 and their running total in group 1, so 2, 3
        ' and 5 sum to 2, 5 and 10, shown as 20 %, 50 % and 100 % of 10.
        Cocher("RdbType5")

        Assert.True(Chart.ChartGroups.Group1.Visible)
        Assert.Equal(Chart2DTypeEnum.Bar, Chart.ChartGroups.Group0.ChartType)
        Assert.Equal({2.0, 5, 10}, Nombres(Serie(0, 1).Y))
        Dim pourcents = Chart.ChartLabels.LabelsCollection.Where(Function(l) l.AttachMethodData.GroupIndex = 1)
        Assert.Equal({"20 %", "50 %", "100 %"}, Textes(pourcents))

        ' Choosing another type hides group 1 and empties its series.
        Cocher("RdbType0")
        Assert.False(Chart.ChartGroups.Group1.Visible)
        Assert.Empty(Series(1))
    End Sub

    <Fact>
    Public Sub SwapRowsAndColumns_OnANonSquareTable()
        Dim g = Graphique(2, 3)
        g.TitreDesX = "Points" : g.TitreDesY = "Valeurs"
        g.Affiche()
        ' Swapping exchanges the counts, the axis titles and both label sets: the 23 at (2, 3)
        ' moves to (3, 2), points P1 to P3 become the series, and the limits follow the new sizes.
        Bouton(2)

        Assert.Equal({3S, 2S}, {nCol, nRow})
        Assert.Equal({"Valeurs", "Points"}, {TitreAxeX, TitreAxeY})
        Assert.Equal({"Valeurs", "Points"}, {Chart.ChartArea.Axes(0).Text, Chart.ChartArea.Axes(1).Text})
        Assert.Equal(23.0F, TabValeurs(3, 2))
        Assert.Equal({"P1", "P2", "P3"}, Series.Select(Function(s) s.Label))
        Assert.Equal({13.0, 23}, Nombres(Serie(2).Y))
        Assert.Equal({"S1", "S2"}, Chart.ChartArea.AxisX.ValueLabels.Select(Function(v) v.Value))
        Assert.Equal({3S, 2S}, {nbLimiteSeries, nbLimitePoints})
    End Sub

    <Fact>
    Public Sub Palette_NextThen21BackTo0()
        Graphique(1, 2).Affiche()
        ' Item 6 steps ColorGeneration one forward, from 3 to 4, and wraps from Last back to 0.
        Assert.Equal(3, CInt(Chart.ColorGeneration))
        Bouton(6)
        Assert.Equal(4, CInt(Chart.ColorGeneration))
        Chart.ColorGeneration = ColorGeneration.Last
        Bouton(6)
        Assert.Equal(0, CInt(Chart.ColorGeneration))
    End Sub

    <Fact>
    Public Sub CloseButton_ClosesTheWindow()
        Graphique(1, 2).Affiche()
        ' Item 12 closes the window.
        Bouton(12)
        Assert.False(vgObj_FrmGraphique.Visible)
    End Sub

    <Fact>
    Public Sub PieSlice_DraggedOutThenDoubleClickedBack()
        Dim p = Camembert()
        Souris("Down", p.X, p.Y)
        Souris("Up", p.X + 30, p.Y + 40)
        ' The slice moves out by the length of the drag, so a drag of 30 by 40 gives an offset of
        ' 50.
        Assert.Equal(50, Serie(0).Offset)

        ' A double-click on the slice puts it back to an offset of 0.
        Souris("DoubleClick", p.X + 30, p.Y + 40)
        Assert.Equal(0, Serie(0).Offset)
    End Sub

    <Fact>
    Public Sub Resize_ChartFillsTheWindowUnderTheToolbar()
        Graphique(1, 2).Affiche()
        Dim frm = vgObj_FrmGraphique
        frm.WindowState = FormWindowState.Normal
        frm.Size = New Drawing.Size(640, 480)
        ' The chart starts under the toolbar and fills the window less 10 in width and less the
        ' toolbar plus 30 in height, so a 640 x 480 window gives a chart 630 wide.
        Assert.Equal(frm.TlStrip_Graphe.Height, Chart.Top)
        Assert.Equal({640 - 10, 480 - frm.TlStrip_Graphe.Height - 30}, {Chart.Width, Chart.Height})
    End Sub
End Class
