'''<summary>
'''The activities of a room with their cost lines: table Activites, which Projet.getListeActivites fills
'''through a data adapter from "SELECT * FROM Activites LEFT OUTER JOIN CoutsActivite"; the adapter makes
'''the columns from the query (a repeated name such as NoActivite gets a "1" suffix the second time).
'''</summary>
Public Class DatasetActivites
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DatasetActivites"
        Me.Tables.Add("Activites")
    End Sub
End Class
