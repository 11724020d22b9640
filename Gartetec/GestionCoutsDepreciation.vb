''' <summary>
''' Shows each cost category's value before and after depreciation, and lets the user push the
''' average depreciation percentage to the main window. On handle creation it loads the categories
''' into Couts through facade.getDepreciation, arranges and renames the grid columns, and appends a
''' bold, read-only Total row. It then runs calculeEcart on every row and calls calculeTotal once.
''' calculeEcart turns the estimated-cost and percentage text into numbers, then writes back the
''' depreciation amount and the remaining amount. calculeTotal copies the Total row's percentage
''' into EcartLabel, which TransferButton parses and sends to the main window and to facade;
''' saveChangements writes Couts back through facade.modifierDepreciation.
''' </summary>
Public Class GestionCoutsDepreciation

    ''' <summary>
    ''' This handles HandleCreated, so it runs when the window handle is created. The columns only
    ''' exist after getDepreciation has filled Couts, so every layout step after it depends on that
    ''' call coming first.
    ''' </summary>
    Private Sub GestionCouts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        facade.getDepreciation(Couts)

        Dim bandLists As Infragistics.Win.UltraWinGrid.UltraGridBand = Me.TableauCouts.DisplayLayout.Bands(0)
        Dim percentColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn = bandLists.Columns("Pourcentage")
        bandLists.Columns("NomCateg").Header.VisiblePosition = 0
        bandLists.Columns("CoutEstime").Header.VisiblePosition = 1
        bandLists.Columns("Pourcentage").Header.VisiblePosition = 2
        bandLists.Columns("CoutReel").Header.VisiblePosition = 3
        bandLists.Columns("Ecart").Header.VisiblePosition = 4
        bandLists.Columns("NomCateg").Width = 265
        bandLists.Columns("CoutEstime").Width = 103
        bandLists.Columns("Pourcentage").Width = 94
        bandLists.Columns("CoutReel").Width = 92
        bandLists.Columns("Ecart").Width = 109

        bandLists.Columns("CoutEstime").Header.Caption = "Avant dépréciation"
        bandLists.Columns("Pourcentage").Header.Caption = "Dépréciation (%)"
        bandLists.Columns("CoutReel").Header.Caption = "Dépréciation ($)"
        bandLists.Columns("Ecart").Header.Caption = "Après dépréciation"

        bandLists.Columns("CoutReel").CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.PlainText
        bandLists.Columns("CoutReel").EditorControl = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        bandLists.Columns("CoutReel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

        ' The label is moved 35 pixels left, scaled by VarGlob.dpiScaleGlob, so the offset grows
        ' with the screen scaling factor.
        Me.EcartLabel.Location = New System.Drawing.Point(Me.EcartLabel.Location.X - 35 * VarGlob.dpiScaleGlob, Me.EcartLabel.Location.Y)
        Me.EcartLabel.Width = 70

        Me.UltraLabel1.Text = "Dépréciation moyenne (%):"

        Couts.Rows.Add(New Object() {"Total", "Total", 0, 0, "0 %", 0D})
        ' The grid's last row is the Total row appended just above, so it is made read-only and
        ' bold.
        Me.TableauCouts.Rows(Me.TableauCouts.Rows.Count - 1).Activation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Me.TableauCouts.Rows(Me.TableauCouts.Rows.Count - 1).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

        ' Every row, including Total, goes through calculeEcart before the total is computed, so
        ' all percentage cells hold "N %" text when calculeTotal runs.
        For idx As Integer = 0 To Me.TableauCouts.Rows.Count - 1
            calculeEcart(idx)
        Next

        calculeTotal()
    End Sub

    Public Overrides Function calculeTotal() As Double
        MyBase.calculeTotal()

        ' This is the Total row's percentage text as calculeEcart formatted it, for example "12
        ' %". TransferButton_Click relies on that " %" suffix.
        Me.EcartLabel.Text = Couts.Rows(Couts.Rows.Count - 1).GetCellValue("Pourcentage")

    End Function

    Public Overrides Sub saveChangements()
        facade.modifierDepreciation(Couts)
    End Sub

    Public Overrides Sub calculeEcart(ByVal rowIndex As Integer)


        If Couts.Rows(rowIndex).GetCellValue("Pourcentage") IsNot DBNull.Value And Couts.Rows(rowIndex).GetCellValue("CoutEstime") IsNot DBNull.Value _
            And Couts.Rows(rowIndex).GetCellValue("CoutReel") IsNot DBNull.Value Then

            ' Worked example: "200 $" and "12.4 %" give valCout 200 and valPour 12.4, so valDep is
            ' 24.8 and valApres is 175.2. The text is parsed with frLocaleGlob.
            Dim valCout As Double = Convert.ToDouble(Convert.ToString(Couts.Rows(rowIndex).GetCellValue("CoutEstime")).Replace(" $", ""), frLocaleGlob)
            ' "N/A" counts as 0 %, so a category without a rate keeps its full cost.
            Dim valPour As Double = Convert.ToDouble(Convert.ToString(Couts.Rows(rowIndex).GetCellValue("Pourcentage")).Replace(" %", "").Replace("N/A", "0"), frLocaleGlob)
            Dim valDep As Double = (valPour / 100) * valCout
            Dim valApres As Double = valCout - valDep
            Couts.Rows(rowIndex).SetCellValue("CoutEstime", valCout)
            ' Pourcentage is stored rounded to "12 %", so a later pass over the same row parses
            ' 12, not 12.4.
            Couts.Rows(rowIndex).SetCellValue("Pourcentage", valPour.ToString("N0") + " %")
            Couts.Rows(rowIndex).SetCellValue("CoutReel", valDep)
            Couts.Rows(rowIndex).SetCellValue("Ecart", valApres)

        End If

    End Sub

    Private Sub TransferButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferButton.Click

        ' The label must read as a number with frLocaleGlob once " %" is removed.
        fenetrePrin.pourcentDepr = Convert.ToDouble(Me.EcartLabel.Text.Replace(" %", ""), frLocaleGlob)
        fenetrePrin.PourcentDeprCombo.Text = fenetrePrin.pourcentDepr.ToString() + " %"
        ' pourcentDepr is assigned before this call, so facade receives the new rate together with
        ' the unchanged rates.
        facade.setAutresProprietes(fenetrePrin.pourcentProfit, fenetrePrin.pourcentAdmin, fenetrePrin.pourcentTaxes, _
                                   fenetrePrin.pourcentDepr, fenetrePrin.pourcentFrais, CBool(fenetrePrin.TaxesMDCombo.Value), fenetrePrin.includeFeesInUnitCost)
        fenetrePrin.updateStatusBar()

    End Sub

End Class
