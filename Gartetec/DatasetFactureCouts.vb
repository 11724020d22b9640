'''<summary>
'''An invoice for RptFacture: table FactureOneShot (one row: the client, the invoice number, the footer,
'''the date and the two tax rates) and table FactureCouts (one row per cost line). Facturation fills
'''the columns by position, in the order below.
'''</summary>
Public Class DatasetFactureCouts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DatasetFactureCouts"
        With Me.Tables.Add("FactureOneShot").Columns
            For Each nom As String In {"NomFicheClient", "NoRueClient", "VilleClient", "ProvinceClient", "PaysClient", "CodePostalClient", "NoFacture", "BasPage", "DateFacture"}
                .Add(nom, GetType(String))
            Next
            .Add("TPS", GetType(Double))
            .Add("TVQ", GetType(Double))
        End With
        With Me.Tables.Add("FactureCouts").Columns
            .Add("Description", GetType(String))
            .Add("Heures", GetType(Double))
            .Add("Taux", GetType(Double))
            .Add("Total", GetType(Double))
        End With
    End Sub
End Class
