''' <summary>The rules, branches and error paths that those uses rest on.</summary>
Public Class ReglesTests
    Inherits EssaiGraphique

    <Fact>
    Public Sub TableSize_InEitherOrder_AndRebuiltEmptyOnAChange()
        Dim g As New Melnotra_ObjGraphique
        g.NbRow = 3 : g.NbCol = 2
        ' Dimension 0 follows NbCol and dimension 1 follows NbRow, so 3 rows and 2 columns give
        ' upper bounds 2 and 3.
        Assert.Equal({2, 3}, {TabValeurs.GetUpperBound(0), TabValeurs.GetUpperBound(1)})
        g.SetValeur(2, 3, 7)

        ' Changing either count rebuilds the table, so the 7 stored at (2, 3) is lost once NbRow
        ' becomes 4.
        g.NbRow = 4
        Assert.Equal({2, 4}, {TabValeurs.GetUpperBound(0), TabValeurs.GetUpperBound(1)})
        Assert.Null(TabValeurs(2, 3))
    End Sub

    <Fact>
    Public Sub XYChart_NonNumericX_ReachesTheCallerWithoutShowing()
        Dim g = Graphique(1, 2)
        g.GraphiqueXY = True
        ' Converting the non-numeric column 0 into X values throws, and the exception reaches the
        ' caller with the window still hidden and the cursor back to Default.
        Assert.Throws(Of InvalidCastException)(Sub() g.Affiche())
        Assert.False(vgObj_FrmGraphique.Visible)
        Assert.Equal(Cursors.Default, Cursor.Current)
    End Sub

    <Fact>
    Public Sub XYChart_NoSwapNoPareto_AndOkRefillsXFromColumn0()
        Dim g = Graphique(2, 3)
        For j As Short = 1 To 3
            g.SetValeur(0, j, 5 * j)
        Next
        g.GraphiqueXY = True
        g.Affiche()
        ' XY mode disables the swap button (toolbar item 2) and the Pareto choice RdbType5.
        Assert.False(vgObj_FrmGraphique.TlStrip_Graphe.Items(2).Enabled)
        Parametres(Sub(frm)
                       Assert.False(frm.RdbType5.Enabled)
                       frm.ChkLimite0.Checked = True
                       frm.TxtLimite0.Text = "2"
                       frm.CmdVA.PerformClick()
                   End Sub)
        ' OK with a 2-point limit reads X again from column 0 as Short, giving 5 and 10, and
        ' series 1 is cut to 21 and 22.
        Assert.Equal(New Object() {5S, 10S}, Serie(1).X)
        Assert.Equal({21.0, 22}, Nombres(Serie(1).Y))
    End Sub

    ''' <summary>
    ''' Rows starting at -2 (inverted bars) check that Inverted is cleared, while rows starting at 0
    ''' check that RdbType2 sets it and RdbType3 sets Stacked.
    ''' </summary>
    <Theory>
    <InlineData(-2, "RdbType0", Chart2DTypeEnum.XYPlot, False, False)>
    <InlineData(-2, "RdbType1", Chart2DTypeEnum.Bar, False, False)>
    <InlineData(0, "RdbType2", Chart2DTypeEnum.Bar, True, False)>
    <InlineData(0, "RdbType3", Chart2DTypeEnum.Bar, False, True)>
    <InlineData(0, "RdbType4", Chart2DTypeEnum.Pie, False, False)>
    <InlineData(-2, "RdbType6", Chart2DTypeEnum.Step, False, False)>
    Public Sub SettingsDialog_EachTypeIsAppliedAndShownAgain(ByVal depart As Short, ByVal choix As String, ByVal type As Chart2DTypeEnum, ByVal inverse As Boolean, ByVal empile As Boolean)
        Dim g = Graphique(1, 2)
        g.TypeDuGraphe = depart
        g.Affiche()
        Cocher(choix)
        Assert.Equal(type, Chart.ChartGroups.Group0.ChartType)
        Assert.Equal({inverse, empile}, {Chart.ChartArea.Inverted, Chart.ChartGroups.Group0.Stacked})
        Parametres(Sub(frm) Assert.True(Controle(Of RadioButton)(frm, choix).Checked))
    End Sub

    <Fact>
    Public Sub SettingsDialog_LimitsAreClampedAndTheSeriesPastThemHidden()
        Graphique(3, 4).Affiche()
        Parametres(Sub(frm)
                       frm.ChkLimite0.Checked = True : frm.TxtLimite0.Text = "0"
                       frm.ChkLimite1.Checked = True : frm.TxtLimite1.Text = "2"
                       frm.CmdVA.PerformClick()
                   End Sub)
        ' With 3 series of 4 points, a point limit of 0 is clamped to 1, and a series limit of 2
        ' hides the third series and its legend entry.
        Assert.Equal({1S, 2S}, {nbLimitePoints, nbLimiteSeries})
        Assert.Equal({True, True, False}, Series.Select(Function(s) s.Display = SeriesDisplayEnum.Show))
        Assert.False(Serie(2).LegendEntry)
        Assert.Equal({21.0}, Nombres(Serie(1).Y))

        Parametres(Sub(frm)
                       Assert.True(frm.ChkLimite0.Checked And frm.ChkLimite1.Checked)
                       Assert.Equal({"1", "2"}, {frm.TxtLimite0.Text, frm.TxtLimite1.Text})
                       frm.TxtLimite0.Text = "99999"
                       frm.CmdVA.PerformClick()
                   End Sub)
        ' The dialog showed the clamped 1, and 99999 is clamped down to the table's 4 points.
        Assert.Equal(4S, nbLimitePoints)
        Assert.Equal(4, Serie(0).Y.Count)
    End Sub

    <Fact>
    Public Sub SettingsDialog_LegendWithValues_ThenNoLegend()
        Graphique(2, 2).Affiche()
        Cocher("ChkParam4")
        ' Each label becomes the series title and its first value, so S1, holding 11 and 12, reads
        ' S1 (11).
        Assert.Equal({"S1 (11)", "S2 (21)"}, Series.Select(Function(s) s.Label))
        Assert.Equal(2S, VoirLegende)

        Parametres(Sub(frm)
                       Assert.True(frm.ChkParam4.Checked)
                       frm.ChkParam0.Checked = False
                       frm.CmdVA.PerformClick()
                   End Sub)
        Assert.False(Chart.Legend.Visible)
        Assert.All(Series, Sub(s) Assert.False(s.LegendEntry))
    End Sub

    <Fact>
    Public Sub SettingsDialog_NonNumericRotationGives0()
        Graphique(1, 2).Affiche()
        Chart.ChartArea.AxisX.AnnotationRotation = 30
        Parametres(Sub(frm)
                       Assert.Equal("30", frm.TxtTitre4.Text)
                       frm.TxtTitre4.Text = "abc"
                       frm.CmdVA.PerformClick()
                   End Sub)
        ' Text that is not a number is applied as a rotation of 0.
        Assert.Equal(0, Chart.ChartArea.AxisX.AnnotationRotation)
    End Sub

    <Fact>
    Public Sub SettingsDialog_CancelAppliesNothing()
        Dim g = Graphique(1, 3)
        g.TitreDuHaut = "Haut"
        g.Affiche()
        Parametres(Sub(frm)
                       frm.RdbType5.Checked = True
                       frm.TxtTitre0.Text = "Autre"
                       frm.CmdAN.PerformClick()
                   End Sub)
        ' Cancel drops the Pareto choice and the new title alike.
        Assert.False(ParamModifies Or ParetoEnCours)
        Assert.False(Chart.ChartGroups.Group1.Visible)
        Assert.Equal("Haut", Chart.Header.Text)
        Assert.Equal(Chart2DTypeEnum.XYPlot, Chart.ChartGroups.Group0.ChartType)
    End Sub

    <Fact>
    Public Sub Pareto_ZeroTotal_LabelsShowTheRunningTotalTimes100()
        Dim g = Graphique(1, 2)
        g.SetValeur(1, 1, 2) : g.SetValeur(1, 2, -2)
        g.Affiche()
        Cocher("RdbType5")
        Dim pourcents = Chart.ChartLabels.LabelsCollection.Where(Function(l) l.AttachMethodData.GroupIndex = 1)
        ' The values 2 and -2 total 0, so the running totals 2 and 0 are shown times 100 rather
        ' than as shares of the total.
        Assert.Equal({"200 %", "0 %"}, Textes(pourcents))
    End Sub

    <Fact>
    Public Sub Swap_WithParetoOn_RebuildsTheCurveFromTheSwappedTable()
        Graphique(2, 3).Affiche()
        Cocher("RdbType5")
        Bouton(2)
        Assert.Equal(3, Series(1).Count)
        ' The swapped table has 3 series of 2 points, and the curve cumulates the first of them,
        ' 11 then 21, into 11 and 32.
        Assert.Equal({11.0, 32}, Nombres(Serie(0, 1).Y))
    End Sub

    <Fact>
    Public Sub PieSlice_ReleasedOffThePie_StaysWhereItWas()
        Dim p = Camembert()
        Souris("Down", p.X, p.Y)
        ' A release off the pie at (2, 2) leaves the slice's offset at 0.
        Souris("Up", 2, 2)
        Assert.Equal(0, Serie(0).Offset)
    End Sub
End Class
