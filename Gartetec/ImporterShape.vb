''' <summary>
''' Copies a room's shape from one tree node onto another. When the form's handle is created, it
''' clones the main window's first root node into its own tree. Activating a node here previews that
''' node's shape screenshot. The Go button copies walls, dimensions, screenshots and computed
''' measurements from the node active here onto the node active in the main window.
''' </summary>
Public Class ImporterShape
    Inherits System.Windows.Forms.Form

    Public fenetrePrin As MainBase
    Public facade As FacadeControleur

    ''' <summary>
    ''' Runs on HandleCreated, so fenetrePrin must be set before the dialog is shown. Its tree needs
    ''' at least one root node to clone.
    ''' </summary>
    Private Sub ImporterShape_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
		' Only the first root is cloned, so any other roots of the main tree are not offered as
		' sources.
		Pieces.Nodes.Add(fenetrePrin.Pieces.Nodes(0).Clone)
		Pieces.ActiveNode = Pieces.Nodes(0)
		Pieces.ExpandAll()

    End Sub

    Private Sub Pieces_AfterActivate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.NodeEventArgs) Handles Pieces.AfterActivate
        If Not Pieces.ActiveNode Is Nothing Then
            ' Every node's Tag must hold a Node, or DirectCast throws.
            ScreenShotShape.Image = DirectCast(Pieces.ActiveNode.Tag, Node).ScreenShotForme
		End If
    End Sub

    Private Sub GoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoButton.Click
        ' A source here and a destination in the main window must both be selected, or the click
        ' does nothing.
        If Not fenetrePrin.Pieces.ActiveNode Is Nothing And Not Pieces.ActiveNode Is Nothing Then
            Dim nodesource As Node = Pieces.ActiveNode.Tag
            Dim nodedest As Node = fenetrePrin.Pieces.ActiveNode.Tag
            Dim mursSource As ArrayList = nodesource.listeMurs
            'Copie
            nodedest.listeMurs = New ArrayList
            For Each m As Mur In mursSource
                nodedest.listeMurs.Add(New Mur(New Vector2double(m.debut.x, m.debut.y), New Vector2double(m.fin.x, m.fin.y), m.nom, m.murExterieur, m.supprime, m.murInsono, m.murIntNC, Nothing, 0.1F))
            Next
            ' Dimensions are cloned rather than shared, unlike the screenshots below.
            nodedest.Dimensions = nodesource.Dimensions.Clone
            ' Both rooms now hold the same Image objects, not copies.
            nodedest.ScreenShotForme = nodesource.ScreenShotForme
            nodedest.ScreenShotFormeBW = nodesource.ScreenShotFormeBW
            ' The remaining values are copied as they are, not recalculated from the new walls.
            nodedest.HauteurGraphique = nodesource.HauteurGraphique
            nodedest.MursIntGraphique = nodesource.MursIntGraphique
            nodedest.Perimetre = nodesource.Perimetre
            nodedest.AjustementPlancher = nodesource.AjustementPlancher
            nodedest.AjustementPlafond = nodesource.AjustementPlafond
            nodedest.AjustementPerimetre = nodesource.AjustementPerimetre
            nodedest.AjustementMurs = nodesource.AjustementMurs
            nodedest.Volume = nodesource.Volume
            nodedest.SurfaceMurs = nodesource.SurfaceMurs
            nodedest.SurfacePlafond = nodesource.SurfacePlafond
            nodedest.SurfacePlancher = nodesource.SurfacePlancher
        End If
    End Sub

End Class
