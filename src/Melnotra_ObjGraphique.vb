Imports RensaRa.DeclObjGraphiqueMelnotra
Imports C1.Win.C1Chart

'*********************
' Class : Melnotra_ObjGraphique
'*********************
Public Class Melnotra_ObjGraphique

    '************************************************************
    'DEFINITION DES PROPRIETES DE LA CLASSE
    '************************************************************
    '************************************************************
    'DEBUT DECLARATION DES VARIABLES PRIVEES DE LA CLASSE
    '************************************************************
    Private TitreFenetre As String 'Contiendra le titre de la fenêtre
    Private TitreBas As String 'Contiendra le titre en bas du graphique
    Private TitreHaut As String 'Contiendra le titre en haut du graphique
    Private Visu2D As Boolean 'TRUE : affichage en 2D
    Private NbColConnu, NbRowConnu As Boolean 'pour savoir si on a connu le nb de colonnes et de lignes

    Private MiniAxe_Y, MiniAxe_X As Short
    Private MaxiAxe_Y, MaxiAxe_X As Short

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Afficher un graphique XY (série de points).
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.GraphiqueXY = True
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property GraphiqueXY() As Boolean
        Set(ByVal Value As Boolean)
            'True : Série de points
            'Si true : Ne pas cumuler les valeurs
            GraphePoint = Value
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le type du graphique.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TypeDuGraphe = -2
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TypeDuGraphe() As Short
        Set(ByVal Value As Short)
            'Si -2 c'est un diagramme en barres horizontales
            'sinon c'est le type dans le combo (0 à 11 sauf 1)
            If Value = -2 Then
                vgObj_FrmGraphique.C1Chart1.ChartGroups.Group0.ChartType = Chart2DTypeEnum.Bar
                ' With the chart area inverted, the Bar type draws its bars horizontally.
                vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = True
            Else
                ' Reset here so that an earlier -2 does not leave the axes swapped for other
                ' chart types.
                vgObj_FrmGraphique.C1Chart1.ChartArea.Inverted = False
                ' The Short is taken as a Chart2DTypeEnum value as it stands; no range check
                ' is made here.
                vgObj_FrmGraphique.C1Chart1.ChartGroups.Group0.ChartType = Value
            End If
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le titre de la fenêtre ("Form").
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TitreDeFenetre = "Test Titre de la fenêtre"
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TitreDeFenetre() As String
        Set(ByVal Value As String)
            'Paramétrer le titre de la fenetre
            TitreFenetre = Value
            vgObj_FrmGraphique.Text = Value
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le titre en haut ("Header") du graphique.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TitreDuHaut = "Test Titre du Haut"
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TitreDuHaut() As String
        Set(ByVal Value As String)
            'Paramétrer le titre du haut
            TitreHaut = Value
            vgObj_FrmGraphique.C1Chart1.Header.Text = Value
            ' The header becomes visible even when the text is empty, and no setter in this
            ' class hides it again.
            vgObj_FrmGraphique.C1Chart1.Header.Visible = True
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le titre en bas ("Footer") du graphique.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TitreDuBas = "Test Titre du Bas"
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TitreDuBas() As String
        Set(ByVal Value As String)
            'Paramétrer le titre du bas
            TitreBas = Value
            vgObj_FrmGraphique.C1Chart1.Footer.Text = Value
            ' As with the header, the footer is shown even for an empty text.
            vgObj_FrmGraphique.C1Chart1.Footer.Visible = True
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le titre de l'axe des y.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TitreDesY = "Test Titre de l'axe des y"
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TitreDesY() As String
        Set(ByVal Value As String)
            'Paramétrer le titre de l'axe Y
            TitreAxeY = Value
            ' Axes(1) is the Y axis here and Axes(0) the X axis, as in TitreDesX.
            vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(1).Text = TitreAxeY
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer le titre de l'axe des x.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.TitreDesX = "Test Titre de l'axe des x"
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property TitreDesX() As String
        Set(ByVal Value As String)
            'Paramétrer le titre de l'axe X
            TitreAxeX = Value
            vgObj_FrmGraphique.C1Chart1.ChartArea.Axes(0).Text = TitreAxeX
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer si l'on veut la visu 2D.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.VoirEn2D = True
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property VoirEn2D() As Boolean
        Set(ByVal Value As Boolean)
            Visu2D = Value
            ' False gives a tilted, shaded 3D view. True sets depth, elevation and rotation to
            ' 0, which draws the plot flat.
            If Visu2D = False Then
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Depth = 20
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Elevation = 45
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Rotation = 15
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Shading = ShadingEnum.ColorDark
            Else
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Depth = 0
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Elevation = 0
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Rotation = 0
                vgObj_FrmGraphique.C1Chart1.ChartArea.PlotArea.View3D.Shading = ShadingEnum.ColorLight
            End If
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE READ/WRITE
    ''*************************************************************************
    '''''' <summary>
    '''''' Le nombre de colonnes que l'on a en donnée.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.NbCol = 5
    '''''' </code>
    '''''' </remarks>
    Public Property NbCol() As Short
        Get
            NbCol = nCol
        End Get
        Set(ByVal Value As Short)
            nCol = Value
            NbColConnu = True
            ' The table is built only once both sizes are known, so the two settings can come
            ' in either order. Until then this class has not allocated TabValeurs. Changing
            ' either size afterwards rebuilds the table and clears it.
            If NbRowConnu Then FormatTableau()
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE READ/WRITE
    ''*************************************************************************
    '''''' <summary>
    '''''' Le nombre de ligne que l'on a en données.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.NbRow = 5
    '''''' </code>
    '''''' </remarks>
    Public Property NbRow() As Short
        Get
            NbRow = nRow
        End Get
        Set(ByVal Value As Short)
            nRow = Value
            NbRowConnu = True
            ' Same rule as NbCol: the table is rebuilt only when both sizes are known, and
            ' every rebuild clears its contents.
            If NbColConnu Then FormatTableau()
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer l'axe X de X minimum.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.MinimumAxeX = 1
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property MinimumAxeX() As Short
        Set(ByVal Value As Short)
            MiniAxe_X = Value
            ' Axis limits are Shorts, so they are whole numbers from -32768 to 32767.
            vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.Min = MiniAxe_X
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer l'axe X de X maximum.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.MaximumAxeX = 10
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property MaximumAxeX() As Short
        Set(ByVal Value As Short)
            MaxiAxe_X = Value
            vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.Max = MaxiAxe_X
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer l'axe Y de Y minimum.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.MinimumAxeY = 1
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property MinimumAxeY() As Short
        Set(ByVal Value As Short)
            MiniAxe_Y = Value
            vgObj_FrmGraphique.C1Chart1.ChartArea.AxisY.Min = MiniAxe_Y
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer l'axe Y de Y maximum.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.MaximumAxeY = 10
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property MaximumAxeY() As Short
        Set(ByVal Value As Short)
            MaxiAxe_Y = Value
            vgObj_FrmGraphique.C1Chart1.ChartArea.AxisY.Max = MaxiAxe_Y
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer la provenance de la légende (0 pour axe x et 1 pour axe y).
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.Legende = 1
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property Legende() As Short
        Set(ByVal Value As Short)
            ' Affiche treats this as a threshold: 1 or more shows a legend entry for each
            ' series.
            VoirLegende = Value
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Voir les étiquettes de l'axe des x.
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.EtiquettesAxeX = True
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property EtiquettesAxeX() As Boolean
        Set(ByVal Value As Boolean)
            VoirEtiquettesAxeX = Value
        End Set
    End Property

    ''*************************************************************************
    '' PROPRIETE WRITE ONLY
    ''*************************************************************************
    '''''' <summary>
    '''''' Paramétrer la langue à utiliser (0 pour Anglais et 1 pour Français).
    '''''' </summary>
    '''''' <param name="cOptionClasse" >Property passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.Langue = 0
    '''''' </code>
    '''''' </remarks>
    Public WriteOnly Property Langue() As Short
        Set(ByVal Value As Short)
            ' Every value other than 0 selects French.
            If Value = 0 Then vgLangage = 0 Else vgLangage = 1
        End Set
    End Property

    '****************************
    'DEFINITION DES METHODES DE LA CLASSE
    '******************************
    '
    '
    ''****************************************************************
    '' METHODE OBLIGATOIRE COMMUNE A TOUS LES OBJETS
    ''****************************************************************
    '''''' <summary>
    '''''' Assigner une valeur dans le tableau.
    '''''' </summary>
    '''''' <param name="icol" >index de colonne.</param>
    '''''' <param name="irow" >index de ligne.</param>
    '''''' <param name="dNumeroID" >Value passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.SetValeur = (1,1, 10)
    '''''' </code>
    '''''' </remarks>
    Public Sub SetValeur(ByVal icol As Short, ByVal irow As Short, ByVal vVal As Single)
        'Affecter les valeurs dans le tableau
        'icol : n° de colonne (à partir de 1)
        'irow : n° de ligne (à partir de 1)
        '       la ligne = 0 : la 1ère pour les titres, ou bien les
        '       valeurs NON CUMULEES, ou bien pour les abscisses
        'vVal : valeur (ou titre)
        TabValeurs(icol, irow) = vVal
    End Sub

    ''****************************************************************
    '' METHODE OBLIGATOIRE COMMUNE A TOUS LES OBJETS
    ''****************************************************************
    '''''' <summary>
    '''''' Assigner un titre dans le tableau.
    '''''' </summary>
    '''''' <param name="icol" >index de colonne.</param>
    '''''' <param name="irow" >index de ligne.</param>
    '''''' <param name="dNumeroID" >Value passé par le client.</param>
    '''''' <remarks>
    '''''' Utilisation possible avec:
    '''''' <code>
    '''''' Dim objPuce As New Melnotra_ObjGraphique.Melnotra_ObjGraphique.Melnotra_ObjGraphique()
    '''''' objPuce.SetTitre = (1,1, "tes")
    '''''' </code>
    '''''' </remarks>
    Public Sub SetTitre(ByVal icol As Short, ByVal irow As Short, ByVal vVal As String)
        'Affecter les valeurs dans le tableau des titres
        'icol : n° de colonne (à partir de 1)
        'irow : n° de ligne (à partir de 1)
        '       la ligne = 0 : la 1ère pour les titres, ou bien les
        '       valeurs NON CUMULEES, ou bien pour les abscisses
        'vVal : valeur (ou titre)
        TabValeurs(icol, irow) = vVal
    End Sub

    ''' <summary>
    ''' Builds one series per column 1 to nCol and one point per row 1 to nRow from TabValeurs,
    ''' then shows the form. Row 0 gives the series labels. Column 0 gives the numeric x-values
    ''' in point mode and the x-axis texts otherwise.
    ''' </summary>
    Public Sub Affiche()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Both limits take the current table size again on each call.
        nbLimitePoints = nRow : nbLimiteSeries = nCol
        ' From here, any runtime error jumps to L0, which puts the cursor back and passes the
        ' error to the caller; the chart is not shown. Errors on the lines above this one are
        ' not caught here.
        On Error GoTo L0
        'afficher la légende
        vgObj_FrmGraphique.C1Chart1.Legend.Text = LireResChaine(2)

        'créer les séries (1 seule)
        'Dim corollaire avec le DAO : créer un "recordset"
        '- des MyChartGroup.ChartData.AddNewSeries, à la place d'un spread vide
        vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList.Clear()

        Dim i, j As Short
        ' Point mode reads column 0 as numeric x-values. The bar and pie branch places the
        ' rows at 0, 1, 2 and so on, and uses column 0 only as text.
        If GraphePoint = True Then
            'Affectation des valeurs (avec coordonnées en x et y)
            Dim MySerie As ChartDataSeries
            For i = 1 To nCol
                MySerie = vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries
                ' Row 0 of each column names the series, whether it was written with SetTitre
                ' or SetValeur.
                MySerie.Label = TabValeurs(i, 0)
                ' A value of 1 or more shows the legend entry; 0 or a negative value hides it.
                If VoirLegende >= 1 Then MySerie.LegendEntry = True Else MySerie.LegendEntry = False
                For j = 1 To nRow
                    ' Column 0 must hold numbers that fit in a Short. CShort rounds halves to
                    ' even, so 2.5 becomes 2 and 3.5 becomes 4. Text that is not numeric
                    ' raises an error that Affiche passes to its caller.
                    MySerie.X.Add(CShort(TabValeurs(0, j)))
                    MySerie.Y.Add(TabValeurs(i, j))
                Next j
            Next i
            ' Values shows the numeric x-values taken from column 0.
            vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.Values '0
        Else
            'sinon c'est un "camembert", ou un diagramme en bâtons...
            Dim MySerie As ChartDataSeries
            For i = 1 To nCol
                MySerie = vgObj_FrmGraphique.C1Chart1.ChartGroups(0).ChartData.SeriesList.AddNewSeries
                MySerie.Label = TabValeurs(i, 0)
                If VoirLegende >= 1 Then MySerie.LegendEntry = True Else MySerie.LegendEntry = False
                For j = 1 To nRow
                    ' X runs from 0 to nRow - 1 in row order. The value labels and the label
                    ' PointIndex below rely on the same j - 1.
                    MySerie.X.Add(j - 1)
                    MySerie.Y.Add(TabValeurs(i, j))
                Next j
            Next i
            'les étiquettes de l'axe x
            If VoirEtiquettesAxeX = True Then
                vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.ValueLabels.Clear()
                For j = 1 To nRow
                    ' The text from column 0 of row j is attached to x-value j - 1, where the
                    ' points of that row were placed.
                    vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.ValueLabels.Add(j - 1, TabValeurs(0, j))
                Next j
                ' ValueLabels shows the column 0 texts in place of the numbers 0 to nRow - 1.
                vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.ValueLabels '1
            Else
                vgObj_FrmGraphique.C1Chart1.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.Values '0
            End If
        End If
        'les labels attachés aux différents points
        vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.RemoveAll() 'effacer les labels existants
        vgObj_FrmGraphique.C1Chart1.ChartLabels.DefaultLabelStyle.BackColor = System.Drawing.SystemColors.Info
        vgObj_FrmGraphique.C1Chart1.ChartLabels.DefaultLabelStyle.Opaque = True
        vgObj_FrmGraphique.C1Chart1.ChartLabels.DefaultLabelStyle.Border.BorderStyle = CType(3, BorderStyleEnum)
        'le contenu des labels ...
        Dim Lab As C1.Win.C1Chart.Label
        ' One label is created for each data cell, whether or not labels are shown. For nCol =
        ' 2 and nRow = 3 that is 6 labels.
        For i = 1 To nCol
            For j = 1 To nRow
                Lab = vgObj_FrmGraphique.C1Chart1.ChartLabels.LabelsCollection.AddNewLabel
                ' A Single becomes text using the current culture, so 2.5 reads "2,5" under a
                ' French culture.
                Lab.Text = TabValeurs(i, j)
                Lab.Compass = LabelCompassEnum.North
                Lab.Offset = 5
                Lab.Connected = True
                Lab.AttachMethod = AttachMethodEnum.DataIndex 'Utiliser les index pour trouver la position du label
                Lab.AttachMethodData.GroupIndex = 0 'le n° du groupe à utiliser
                ' Series were added in column order after the list was cleared, so column i is
                ' series i - 1. Cell (2, 3) attaches to series 1, point 2.
                Lab.AttachMethodData.SeriesIndex = i - 1 'la série
                Lab.AttachMethodData.PointIndex = j - 1 'le point
                ' VoirChartLabel alone decides whether the labels created above are seen.
                Lab.Visible = VoirChartLabel 'visible ou pas
            Next j
        Next i
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Show is not modal, so Affiche returns while the chart window stays open.
        vgObj_FrmGraphique.Show()
        On Error Resume Next
        Exit Sub
L0:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Err.Raise(Err.Number, Err.Source, Err.Description)
    End Sub

    '*******************************
    'CONSTRUCTEUR DE LA CLASSE
    '*******************************
    Public Sub New()
        ' These settings live in module fields shared by every instance, so creating a new
        ' instance resets them for all instances.
        vgLangage = 0 'défaut : anglais
        GraphePoint = False
        NbColConnu = False : NbRowConnu = False
        'par défaut : afficher la légende et les étiquettes de l'axe X
        VoirLegende = 1 : VoirEtiquettesAxeX = True
        VoirChartLabel = False

        ParetoEnCours = False '(pour le diagramme de Pareto)

        ' Every setter and Affiche work on this form, so it must exist before any property
        ' that touches the chart is set.
        vgObj_FrmGraphique = New frmGraphique
    End Sub
    '****************************************************************
    'Création du tableau
    '****************************************************************
    Private Sub FormatTableau()
        ' ReDim without Preserve discards every value already stored, so set NbCol and NbRow
        ' before any SetValeur or SetTitre call. Upper bounds are inclusive: NbCol = 3 and
        ' NbRow = 5 give a 4 x 6 table, indexed 0 to 3 and 0 to 5.
        ReDim TabValeurs(nCol, nRow)
    End Sub

End Class
