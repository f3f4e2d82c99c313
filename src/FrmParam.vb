' A dialog for editing the chart on vgObj_FrmGraphique.C1Chart1, working only on ChartGroups(0)
' and shared module-level values. On load it fills its captions through LireResChaine and copies
' the chart's current type, options, titles, 3D view and the point and series limits into its
' controls. CmdVA writes the controls back to the chart, updates VoirLegende, VoirChartLabel,
' ParetoEnCours, nbLimitePoints and nbLimiteSeries, and then refills each visible series from
' TabValeurs. CmdAN closes without applying anything. Both set ParamModifies before closing, so
' callers can tell an applied change from a cancel.
Option Strict Off
Option Explicit On
Friend Class FrmParam
    Inherits System.Windows.Forms.Form

    Private Sub FrmParam_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = LireResChaine(3)
        FraType.Text = LireResChaine(9)
        RdbType0.Text = LireResChaine(10)
        RdbType1.Text = LireResChaine(11)
        RdbType2.Text = LireResChaine(12)
        RdbType3.Text = LireResChaine(13)
        RdbType4.Text = LireResChaine(14)
        RdbType5.Text = LireResChaine(15)
        RdbType6.Text = LireResChaine(36)
        ChkParam1.Text = LireResChaine(16)
        ChkParam0.Text = LireResChaine(17)
        ChkParam2.Text = LireResChaine(18)
        ChkParam3.Text = LireResChaine(28)
        ChkParam4.Text = LireResChaine(31)
        LblTitre0.Text = LireResChaine(23)
        LblTitre1.Text = LireResChaine(24)
        LblTitre2.Text = LireResChaine(25)
        LblTitre3.Text = LireResChaine(26)
        LblTitre4.Text = LireResChaine(27)
        ChkLimite0.Text = LireResChaine(29)
        ChkLimite1.Text = LireResChaine(30)
        lblDepth.Text = LireResChaine(33)
        lblElevation.Text = LireResChaine(34)
        lblRotation.Text = LireResChaine(35)

        ' When GraphePoint is set, the RdbType5 option cannot be chosen.
        If GraphePoint Then RdbType5.Enabled = False

        ' ParetoEnCours takes priority over the chart's own type: RdbType5 has no chart type of
        ' its own and is selected only from this flag.
        If Not ParetoEnCours Then
            Select Case vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType
                Case C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
                    RdbType0.Checked = True
                Case C1.Win.C1Chart.Chart2DTypeEnum.Bar
                    If vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted Then
                        RdbType2.Checked = True
                    Else
                        RdbType1.Checked = True
                    End If
                Case C1.Win.C1Chart.Chart2DTypeEnum.Pie
                    RdbType4.Checked = True
                Case C1.Win.C1Chart.Chart2DTypeEnum.Step
                    RdbType6.Checked = True
            End Select
        Else
            RdbType5.Checked = True
        End If

        ' Stacked bars are also of type Bar, so this overrides the RdbType1 or RdbType2 choice
        ' made above, matching CmdVA, where only RdbType3 sets Stacked.
        If vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Stacked Then RdbType3.Checked = True


        ' VoirLegende is 0 for no legend, 1 for a legend and 2 for a legend with values, so
        ' ChkParam4 is ticked only at 2.
        If VoirLegende > 0 Then ChkParam0.CheckState = System.Windows.Forms.CheckState.Checked
        If VoirLegende = 2 Then ChkParam4.CheckState = System.Windows.Forms.CheckState.Checked
        If vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Use3D Then ChkParam1.CheckState = System.Windows.Forms.CheckState.Checked
        If vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ShowOutline Then ChkParam2.CheckState = System.Windows.Forms.CheckState.Checked
        If VoirChartLabel Then ChkParam3.CheckState = System.Windows.Forms.CheckState.Checked

        TxtTitre0.Text = vgObj_FrmGraphique.C1Chart1.Header.Text
        TxtTitre1.Text = vgObj_FrmGraphique.C1Chart1.Footer.Text
        TxtTitre2.Text = vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(0).Text
        TxtTitre3.Text = vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(1).Text
        TxtTitre4.Text = vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.AnnotationRotation.ToString

        ' The limit box is ticked only when the stored limit is below the full count. For example,
        ' nbLimitePoints 20 with nRow 50 gives ticked and 20, while 50 with 50 gives unticked.
        If nbLimitePoints = nRow Then
            ChkLimite0.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            ChkLimite0.CheckState = System.Windows.Forms.CheckState.Checked
        End If
        TxtLimite0.Text = nbLimitePoints
        If nbLimiteSeries = nCol Then
            ChkLimite1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            ChkLimite1.CheckState = System.Windows.Forms.CheckState.Checked
        End If
        TxtLimite1.Text = nbLimiteSeries

        ' The ranges are set before the values below, so the assignments are checked against these
        ' bounds.
        udDepth.Minimum = 0
        udDepth.Maximum = 25
        udElevation.Minimum = -45
        udElevation.Maximum = 45
        udRotation.Minimum = -45
        udRotation.Maximum = 45

        udDepth.Value = vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Depth
        ' A zero read from the chart is shown as a default, so a stored Depth of 0 appears as 10
        ' and a stored Elevation or Rotation of 0 appears as 45.
        If udDepth.Value = 0 Then udDepth.Value = 10

        udElevation.Value = vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Elevation
        If udElevation.Value = 0 Then udElevation.Value = 45

        udRotation.Value = vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Rotation
        If udRotation.Value = 0 Then udRotation.Value = 45

    End Sub
    Private Sub CmdAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAN.Click

        ' No chart property is touched on cancel; only the flag records that nothing was applied.
        ParamModifies = False
        Me.Close()

    End Sub
    Private Sub CmdVA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA.Click

        Dim i As Short
        Dim j As Short
        Dim k As Short

        ' From here on, any statement that raises is skipped and the handler carries on with the
        ' next one. For example, a CShort overflow or an out-of-range SeriesList index does not
        ' stop the rest of the settings from being applied.
        On Error Resume Next

        ' ParetoEnCours and Stacked are cleared first, so only the branch picked below can turn
        ' them back on.
        ParetoEnCours = False
        vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Stacked = False

        If RdbType0.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
            vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = False
        ElseIf RdbType1.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = False
        ElseIf RdbType2.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = True
        ElseIf RdbType3.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Stacked = True
        ElseIf RdbType4.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie
        ElseIf RdbType6.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step
            vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = False
        Else
            ParetoEnCours = True
        End If

        If ChkParam0.CheckState = System.Windows.Forms.CheckState.Checked Then
            vgObj_FrmGraphique.C1Chart1.Legend.Visible = True
            If ChkParam4.CheckState = System.Windows.Forms.CheckState.Checked Then
                VoirLegende = 2
            Else
                VoirLegende = 1
            End If
        Else
            vgObj_FrmGraphique.C1Chart1.Legend.Visible = False
            VoirLegende = 0
        End If

        If ChkParam1.CheckState = System.Windows.Forms.CheckState.Checked Then

            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Use3D = True
            ' Depth, elevation and rotation are copied only when 3D is ticked. Otherwise the chart
            ' keeps its previous View3D values.
            vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Depth = CInt(udDepth.Value)
            vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Elevation = CInt(udElevation.Value)
            vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Rotation = CInt(udRotation.Value)
            vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Shading = C1.Win.C1Chart.ShadingEnum.ColorDark

        Else
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).Use3D = False
        End If

        If ChkParam2.CheckState = System.Windows.Forms.CheckState.Checked Then
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ShowOutline = True
        Else
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ShowOutline = False
        End If

        vgObj_FrmGraphique.C1Chart1.Header.Text = TxtTitre0.Text
        vgObj_FrmGraphique.C1Chart1.Footer.Text = TxtTitre1.Text
        vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(0).Text = TxtTitre2.Text
        vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(1).Text = TxtTitre3.Text
        ' A non-numeric rotation is written back to the box as "0", so the CDbl below cannot fail
        ' on it.
        If Not IsNumeric(TxtTitre4.Text) Then TxtTitre4.Text = "0"
        vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.AnnotationRotation = CDbl(TxtTitre4.Text)

        If ChkParam3.CheckState = System.Windows.Forms.CheckState.Checked Then
            VoirChartLabel = True
        Else
            VoirChartLabel = False
        End If

        ' The loop applies VoirChartLabel to every chart label. j is reused here and is reset to 1
        ' before the series loop.
        For j = 0 To vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.Count - 1
            vgObj_FrmGraphique.C1Chart1.ChartLabels.Item(j).Visible = VoirChartLabel
        Next j


        ' The text is clamped to the range 1 to nRow before conversion. For example, "0" becomes
        ' 1, and "500" with nRow 120 becomes 120. An unticked box or non-numeric text falls back
        ' to all nRow points.
        If ChkLimite0.CheckState = System.Windows.Forms.CheckState.Checked And IsNumeric(TxtLimite0.Text) Then
            If CDbl(TxtLimite0.Text) < 1 Then TxtLimite0.Text = 1
            If CDbl(TxtLimite0.Text) > nRow Then TxtLimite0.Text = nRow

            ' CShort rounds to the nearest even value on a tie, so "2.5" gives 2 and "3.5" gives
            ' 4.
            nbLimitePoints = CShort(TxtLimite0.Text)
        Else
            nbLimitePoints = nRow
        End If

        If ChkLimite1.CheckState = System.Windows.Forms.CheckState.Checked And IsNumeric(TxtLimite1.Text) Then
            If CDbl(TxtLimite1.Text) < 1 Then TxtLimite1.Text = 1
            If CDbl(TxtLimite1.Text) > nCol Then TxtLimite1.Text = nCol
            nbLimiteSeries = CShort(TxtLimite1.Text)
        Else
            nbLimiteSeries = nCol
        End If

        ' Series indexes are 0-based while TabValeurs series rows start at 1, hence j - 1. The
        ' first loop shows series 1 to nbLimiteSeries. For example, with nCol 5 and a limit of 3,
        ' SeriesList(0..2) are shown.
        j = 1
        Do While j <= nbLimiteSeries
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).Display = C1.Win.C1Chart.SeriesDisplayEnum.Show
            If VoirLegende >= 1 Then
                If VoirLegende = 1 Then
                    ' Column 0 of a series row gives the legend name. At VoirLegende 2, column 1
                    ' is appended in brackets, as in Name (value).
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).Label = CStr(TabValeurs(j, 0))
                Else
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).Label = TabValeurs(j, 0) & " (" & CStr(TabValeurs(j, 1)) & ")"
                End If
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).LegendEntry = True
            Else
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).LegendEntry = False
            End If
            j = j + 1
        Loop

        ' The loop continues from where the first one stopped, hiding the remaining series and
        ' removing them from the legend. In the example above, this covers SeriesList(3) and
        ' SeriesList(4).
        Do While j <= nCol
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).Display = C1.Win.C1Chart.SeriesDisplayEnum.Hide
            vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(j - 1).LegendEntry = False
            j = j + 1
        Loop


        ' Only the shown series are rebuilt, each cleared first so that no old points remain. Data
        ' points for series k come from TabValeurs(k, 1) up to TabValeurs(k, nbLimitePoints).
        If GraphePoint Then
            For k = 1 To nbLimiteSeries
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).X.Clear()
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).Y.Clear()
                For i = 1 To nbLimitePoints
                    ' In point mode, X values are taken from row 0 of TabValeurs, converted with
                    ' CShort.
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).X.Add(CShort(TabValeurs(0, i)))
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).Y.Add(TabValeurs(k, i))
                Next i
            Next k
        Else
            For k = 1 To nbLimiteSeries
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).X.Clear()
                vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).Y.Clear()
                For i = 1 To nbLimitePoints
                    ' In the other modes, X is the 0-based position. For example, with
                    ' nbLimitePoints 3, X is 0, 1, 2 against TabValeurs(k, 1..3).
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).X.Add(i - 1)
                    vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList(k - 1).Y.Add(TabValeurs(k, i))
                Next i
            Next k
        End If
        ' The flag is set only after every series has been refilled, just before the dialog
        ' closes.
        ParamModifies = True
        Me.Close()


    End Sub
End Class
