'''<summary>
'''The layout's logo for a report: table LogoTable, one row whose Logo column holds the image bytes
'''(Rapport.ajusteMiseEnPage fills it and hands it to the report's LogoTable).
'''</summary>
Public Class DatasetLogo
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DatasetLogo"
        Me.Tables.Add("LogoTable").Columns.Add("Logo", GetType(Byte()))
    End Sub
End Class
