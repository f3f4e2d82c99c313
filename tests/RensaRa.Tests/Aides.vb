Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a filled chart, the chart window's parts, its toolbar and dialog.</summary>
Friend Module Aides

    ''' <summary>nCol series "S1".. and nRow points "P1".., value 10 * i + j, set as a client sets them.</summary>
    Function Graphique(ByVal nbCol As Short, ByVal nbRow As Short) As Melnotra_ObjGraphique
        Graphique = New Melnotra_ObjGraphique
        Graphique.NbCol = nbCol : Graphique.NbRow = nbRow
        For i As Short = 1 To nbCol
            Graphique.SetTitre(i, 0, "S" & i)
        Next
        For j As Short = 1 To nbRow
            Graphique.SetTitre(0, j, "P" & j)
            For i As Short = 1 To nbCol
                Graphique.SetValeur(i, j, 10 * i + j)
            Next
        Next
    End Function

    Function Chart() As C1Chart
        Return vgObj_FrmGraphique.C1Chart1
    End Function

    Function Series(Optional ByVal groupe As Integer = 0) As List(Of ChartDataSeries)
        Return Chart.ChartGroups(groupe).ChartData.SeriesList
    End Function

    Function Serie(ByVal i As Integer, Optional ByVal groupe As Integer = 0) As ChartDataSeries
        Return Series(groupe)(i)
    End Function

    Function Nombres(ByVal valeurs As IEnumerable(Of Object)) As Double()
        Return valeurs.Select(Function(v) CDbl(v)).ToArray()
    End Function

    Function Textes(ByVal etiquettes As IEnumerable(Of C1.Win.C1Chart.Label)) As String()
        Return etiquettes.Select(Function(l) l.Text).ToArray()
    End Function

    Sub Bouton(ByVal i As Integer)
        vgObj_FrmGraphique.TlStrip_Graphe.Items(i).PerformClick()
    End Sub

    ''' <summary>Opens the settings dialog from toolbar item 0, hands it to action once it shows, and
    ''' comes back when it has closed; an assertion that fails inside is thrown here.</summary>
    Sub Parametres(ByVal action As Action(Of FrmParam))
        Dim erreur As Exception = Nothing
        Dim minuterie As New Timer With {.Interval = 20}
        AddHandler minuterie.Tick,
            Sub()
                Dim frm = Application.OpenForms.OfType(Of FrmParam).FirstOrDefault()
                If frm Is Nothing OrElse Not frm.Visible Then Return
                minuterie.Stop()
                Try
                    action(frm)
                Catch ex As Exception
                    erreur = ex
                End Try
                If frm.Visible Then frm.Close()
            End Sub
        minuterie.Start()
        Bouton(0)
        minuterie.Dispose()
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ''' <summary>Checks one box or button of the settings dialog and clicks OK.</summary>
    Sub Cocher(ByVal nom As String)
        Parametres(Sub(frm)
                       CObj(Controle(Of Control)(frm, nom)).Checked = True
                       frm.CmdVA.PerformClick()
                   End Sub)
    End Sub

    ''' <summary>One series and one point as a pie, in a 700 x 600 window: gives a point inside the
    ''' round pie, which fills the plot left of the legend.</summary>
    Function Camembert() As Drawing.Point
        Dim g = Graphique(1, 1)
        g.TypeDuGraphe = Chart2DTypeEnum.Pie
        g.Affiche()
        vgObj_FrmGraphique.WindowState = FormWindowState.Normal
        vgObj_FrmGraphique.Size = New Drawing.Size(700, 600)
        Return New Drawing.Point(Chart.Width \ 2 - 80, Chart.Height \ 2)
    End Function

    Function Controle(Of T As Control)(ByVal frm As Form, ByVal nom As String) As T
        Return CType(frm.Controls.Find(nom, True)(0), T)
    End Function

    ''' <summary>Raises a mouse event of the chart as the window system would.</summary>
    Sub Souris(ByVal evenement As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouse" & evenement, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Chart, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub
End Module

''' <summary>Each test closes the chart window that it opened.</summary>
Public MustInherit Class EssaiGraphique
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If vgObj_FrmGraphique IsNot Nothing Then vgObj_FrmGraphique.Dispose()
    End Sub
End Class
