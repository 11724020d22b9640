''' <summary>
''' Property panel for a room, built on the shared ProprietesBase controls.
''' </summary>
Public Class ProprietesPiece

    Inherits GARTETEC.ProprietesBase

    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()

    End Sub

    Private Sub PfrmProprietesPiece_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated

        detailsActivitesGrp.Expanded = False
        listeActivitesGrp.Expanded = False
        listeActivitesGrp.Expanded = True
        detailsActivitesGrp.Expanded = True
        detailsActivitesGrp.Visible = False

        Dim i As Integer
        For i = 0 To DataCategories.Rows.Count - 1

            ' The values are added in the order Nom, Numero, Icone, which must match the column
            ' order of FiltreData.
            FiltreData.Rows.Add(New Object() {DataCategories.Rows(i).GetCellValue("Nom"), DataCategories.Rows(i).GetCellValue("Numero"), DataCategories.Rows(i).GetCellValue("Icone")})
        Next

        'mise a jour des totaux
        AjusteTotalActivites()
        AjusteTotalCoutsActivite()

        'mise à jour des textes
        TempsUnites.Text = UNITESSURFACETXT

    End Sub

End Class
