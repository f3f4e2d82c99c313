Module DeclObjGraphiqueMelnotra

    ''' <summary>
    ''' Sized (nCol, nRow) with both upper bounds inclusive. Row 0 holds the series titles; column 0
    ''' holds the x-values or the x-axis labels.
    ''' </summary>
    Public TabValeurs(,) As Object 'Tableau pour rentrer les valeurs et titres (en string)
    Public TitreAxeY, TitreAxeX As String 'Pour dessiner les chaînes dans les axes X et Y 
    Public ParetoEnCours As Boolean 'forcer la visu 2D dans un diagramme en barres,si c'est le cas
    Public GraphePoint As Boolean 'TRUE : affiche le réseau de points
    Public VoirLegende As Short 'TRUE : affiche la légende
    Public VoirEtiquettesAxeX As Boolean 'TRUE : affiche le libellé en abscisses
    Public VoirChartLabel As Boolean 'TRUE : affiche le libellé de la valeur, sur chaque point
    Public nCol, nRow As Short 'nb de colonnes et de lignes pour le tableau de valeurs et titres
    Public nbLimitePoints, nbLimiteSeries As Short 'si > 640 et 160 : cumul des valeurs
    ''' <summary>
    ''' Shared by every instance. Each new Melnotra_ObjGraphique replaces this form.
    ''' </summary>
    Public vgObj_FrmGraphique As frmGraphique
    Public vgLangage As Short '0 en anglais, 1 en Français
    Public ParamModifies As Boolean 'TRUE : paramètres validés dans FrmParam (FALSE : annulés)
    Public iColEncours As Short 'n° de la couleur en cours
    Public iInverseur As Short 'inverseur lignes/colonnes

    'les chaînes en anglais ("EN" & n) et en français ("FR" & n), dans DeclObjGraphiqueMelnotra.resx
    Private ReadOnly Chaines As New System.Resources.ResourceManager(GetType(DeclObjGraphiqueMelnotra))

    ''' <summary>
    ''' String number n in the language that vgLangage holds (0 English, 1 French).
    ''' </summary>
    Public Function LireResChaine(ByVal n As Short) As String
        If vgLangage = 1 Then LireResChaine = Chaines.GetString("FR" & n) Else LireResChaine = Chaines.GetString("EN" & n)
    End Function
End Module
