' Handles this form's error reporting, its dimension grids, and the adjustment editors for
' ceiling, floor and wall surfaces and perimeter. Each adjustment editor keeps its committed
' adjustment in Tag and shows it while editing. On exit, or on a plus/minus click, a ValideEntree
' routine validates it. The running total (PlafondVal, PlancherVal, MursVal or PerimetreVal) then
' moves by the difference between Tag before and after that call. All totals are copied into the
' Node behind the active tree node, and then the result display and piece quantities are
' refreshed.
Imports Outils

Partial Public Class MainBase


    Inherits System.Windows.Forms.Form


#Region "Catch Exceptions"
    ''' <summary>
    ''' Has the shape of an Application.ThreadException handler. Exceptions raised from a method
    ''' named VerifyChildElements are ignored entirely. Any other exception is shown to the user,
    ''' appended to Erreurs.txt, then sent to the online licence service.
    ''' </summary>
    Friend Sub CatchException(ByVal sender As System.Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        If e.Exception.TargetSite.Name <> "VerifyChildElements" Then
            ' Shows the complete exception text after advice to save the project under another
            ' name and restart.
            MessageBox.Show("Une erreur s'est produite, il est recommandé de sauvegarder votre projet sous un autre nom et de redémarrer le programme" & vbNewLine & vbNewLine & e.Exception.ToString.Substring(0, e.Exception.ToString.Length))


            ' AppendText creates Erreurs.txt if missing and appends otherwise. The online report
            ' below is attempted only after this write succeeds.
            Try
                Using fichierRec As IO.StreamWriter = IO.File.AppendText(VarGlob.currentDirectory & "\Erreurs.txt")
                    fichierRec.Write(e.Exception.ToString & vbNewLine & vbNewLine)
                End Using
            Catch exLog As Exception
                ' If the local log cannot be written, the handler returns and no online report is
                ' attempted.
                Exit Sub
            End Try

            Try
                ' A new service client is created for each reported exception.
                Dim ws As New OnlineLicenceRef.OnlineLicenceWSSoapClient

                ' deviceName starts empty and is passed to GetSystemInfo. Whatever it holds after
                ' that call is appended to the assembly version in the second argument.
                Dim deviceName As String = ""
                Dim userInfos As String = SystemInfo.GetSystemInfo(deviceName)

                ' The async call is not awaited. This Catch only sees failures raised before the
                ' call returns, such as building the client; a failure inside the returned task
                ' does not reach it.
                ws.logErrorAsync(e.Exception.ToString.Substring(0, e.Exception.ToString.Length), System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " " & deviceName, userInfos)
            Catch ex As Exception
                ' Any failure to report online is shown to the user rather than logged.
                MessageBox.Show(ex.ToString)
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Checks a dimensions grid cell as it leaves edit mode, unless the edit is already being
    ''' cancelled. An empty cell becomes 0. An invalid entry reverts to its original value. A valid
    ''' entry that differs from the original triggers DataGridDimensions_AfterExitEditMode.
    ''' </summary>
    Friend Sub DataGridDimensionsPiPo_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeExitEditModeEventArgs) Handles DataGridDimensionsPiPo.BeforeExitEditMode

        If Not e.CancellingEditOperation Then

            ' A cleared cell has its pending edit discarded and is set to 0, so it never holds an
            ' empty value.
            If DataGridDimensionsPiPo.ActiveCell.Text = "" Then

                DataGridDimensionsPiPo.ActiveCell.CancelUpdate()
                DataGridDimensionsPiPo.ActiveCell.Value = 0

            Else

                If Not ValideEntree.ValideEditor(DataGridDimensionsPiPo.ActiveCell) Then


                    MessageBox.Show("Ce n'est pas une dimension valide", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' When exit is forced, cancelling would not keep the cell in edit mode, so the
                    ' value is only reverted.
                    If e.ForceExit Then

                        DataGridDimensionsPiPo.ActiveCell.CancelUpdate()
                        DataGridDimensionsPiPo.ActiveCell.Value = DataGridDimensionsPiPo.ActiveCell.OriginalValue

                    Else
                        DataGridDimensionsPiPo.ActiveCell.CancelUpdate()
                        DataGridDimensionsPiPo.ActiveCell.Value = DataGridDimensionsPiPo.ActiveCell.OriginalValue
                        ' Selecting the restored text lets the user overwrite it directly, since
                        ' e.Cancel keeps the cell in edit mode.
                        DataGridDimensionsPiPo.ActiveCell.SelectAll()

                        e.Cancel = True

                    End If

                Else

                    ' Compares the committed value with the value from before editing. Retyping
                    ' the same value skips the recalculation.
                    If DataGridDimensionsPiPo.ActiveCell.Value <> DataGridDimensionsPiPo.ActiveCell.OriginalValue Then

                        DataGridDimensions_AfterExitEditMode()

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It names each new row in the first column by position. Index 0 gives
    ''' "Partie princ." and index 1 gives "Ext.". Index 2 gives "Ext. 2" and renames row 1 to "Ext.
    ''' 1". Index 3 gives "Ext. 3". A lone extension is thus labelled plainly, and numbering starts
    ''' once a second one exists.
    ''' </summary>
    Friend Sub Dimensions_RowAdded(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDataSource.RowAddedEventArgs)

        If e.Row.Index = 0 Then
            e.Row.SetCellValue(0, "Partie princ.")
        ElseIf e.Row.Index = 1 Then
            e.Row.SetCellValue(0, "Ext.")
        ElseIf e.Row.Index = 2 Then
            e.Row.SetCellValue(0, "Ext. 2")
            ' ParentCollection(1) is the row at index 1 in the same collection as the new row.
            e.Row.ParentCollection(1).SetCellValue(0, "Ext. 1")
        Else
            e.Row.SetCellValue(0, "Ext. " & e.Row.Index.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same row labelling as Dimensions_RowAdded to the DimensionsPiPo data source.
    ''' </summary>
    Friend Sub DimensionsPiPo_RowAdded(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDataSource.RowAddedEventArgs) Handles DimensionsPiPo.RowAdded
        If e.Row.Index = 0 Then
            e.Row.SetCellValue(0, "Partie princ.")
        ElseIf e.Row.Index = 1 Then
            e.Row.SetCellValue(0, "Ext.")
        ElseIf e.Row.Index = 2 Then
            e.Row.SetCellValue(0, "Ext. 2")
            e.Row.ParentCollection(1).SetCellValue(0, "Ext. 1")
        Else
            e.Row.SetCellValue(0, "Ext. " & e.Row.Index.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Shows the stored adjustment from Tag for editing and selects it so typing replaces it. The
    ''' first right-hand button stays visible only until the editor leaves edit mode.
    ''' </summary>
    Friend Sub aju_SurfacePlafond_AfterEnterEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles aju_surfacePlafond.AfterEnterEditMode
        aju_surfacePlafond.Text = aju_surfacePlafond.Tag
        aju_surfacePlafond.SelectAll()
        aju_surfacePlafond.ButtonsRight(0).Visible = True
    End Sub

    Friend Sub aju_SurfacePlancher_AfterEnterEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles aju_surfacePlancher.AfterEnterEditMode
        aju_surfacePlancher.Text = aju_surfacePlancher.Tag
        aju_surfacePlancher.SelectAll()
        aju_surfacePlancher.ButtonsRight(0).Visible = True
    End Sub

    Friend Sub aju_SurfaceMurs_AfterEnterEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles aju_surfaceMurs.AfterEnterEditMode
        aju_surfaceMurs.Text = aju_surfaceMurs.Tag
        aju_surfaceMurs.SelectAll()
        aju_surfaceMurs.ButtonsRight(0).Visible = True
    End Sub

    Friend Sub aju_perimetre_AfterEnterEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles aju_perimetre.AfterEnterEditMode


        aju_perimetre.Text = aju_perimetre.Tag
        aju_perimetre.SelectAll()
        aju_perimetre.ButtonsRight(0).Visible = True

    End Sub


    ''' <summary>
    ''' Commits a ceiling adjustment when the editor loses edit mode. The first right-hand button is
    ''' hidden whether or not validation succeeds.
    ''' </summary>
    Friend Sub aju_surfacePlafond_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfacePlafond.BeforeExitEditMode

        If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()

        Dim tagtemp As Double

        ' Tag is captured before validation because ValideAjustement receives Tag and the total is
        ' shifted by how much Tag changed.
        tagtemp = aju_surfacePlafond.Tag

        If ValideEntree.ValideAjustement(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE) Then

            ' Replaces the old adjustment with the new one in the total. For example, PlafondVal
            ' 20 with old Tag 2 and new Tag 5 gives 20 - 2 + 5 = 23. The total therefore carries
            ' only the current adjustment.
            PlafondVal += -tagtemp + aju_surfacePlafond.Tag

            ' With no active tree node, only the form's totals change.
            If Not Pieces.ActiveNode Is Nothing Then

                ' All five totals are written to the node, not just the one that changed, so the
                ' node's values match the form.
                CType(Pieces.ActiveNode.Tag, Node).AjustementPlafond = aju_surfacePlafond.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            ' Refreshing happens after the node is updated, so both calls see the new values.
            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If

        aju_surfacePlafond.ButtonsRight(0).Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as the ceiling editor, applied to the floor total PlancherVal and
    ''' AjustementPlancher.
    ''' </summary>
    Friend Sub aju_surfacePlancher_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfacePlancher.BeforeExitEditMode

        If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()

        Dim tagtemp As Double

        tagtemp = aju_surfacePlancher.Tag

        If ValideEntree.ValideAjustement(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE) Then

            PlancherVal += -tagtemp + aju_surfacePlancher.Tag

            If Not Pieces.ActiveNode Is Nothing Then

                CType(Pieces.ActiveNode.Tag, Node).AjustementPlancher = aju_surfacePlancher.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If

        aju_surfacePlancher.ButtonsRight(0).Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as the ceiling editor, applied to the wall total MursVal and AjustementMurs.
    ''' </summary>
    Friend Sub aju_surfaceMurs_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_surfaceMurs.BeforeExitEditMode

        If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()

        Dim tagtemp As Double

        tagtemp = aju_surfaceMurs.Tag

        If ValideEntree.ValideAjustement(aju_surfaceMurs, aju_surfaceMurs.Tag, MoinsAjuMurs, PlusAjuMurs, UNITESSURFACE) Then

            MursVal += -tagtemp + aju_surfaceMurs.Tag

            If Not Pieces.ActiveNode Is Nothing Then

                CType(Pieces.ActiveNode.Tag, Node).AjustementMurs = aju_surfaceMurs.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If

        aju_surfaceMurs.ButtonsRight(0).Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as the surface editors, but validated with length units (UNITESLONG) and applied
    ''' to PerimetreVal and AjustementPerimetre.
    ''' </summary>
    Friend Sub aju_perimetre_BeforeExitEditMode(ByVal sender As System.Object, ByVal e As Infragistics.Win.BeforeExitEditModeEventArgs) Handles aju_perimetre.BeforeExitEditMode

        If VarGlob.calcuGlob.Visible Then VarGlob.calcuGlob.Hide()

        Dim tagtemp As Double

        tagtemp = aju_perimetre.Tag

        If ValideEntree.ValideAjustement(aju_perimetre, aju_perimetre.Tag, MoinsAjuPerimetre, PlusAjuPerimetre, UNITESLONG) Then

            PerimetreVal += -tagtemp + aju_perimetre.Tag

            If Not Pieces.ActiveNode Is Nothing Then
                CType(Pieces.ActiveNode.Tag, Node).AjustementPerimetre = aju_perimetre.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If

        aju_perimetre.ButtonsRight(0).Visible = False
    End Sub

    ''' <summary>
    ''' The plus button acts only while the floor adjustment is negative. The total then moves by
    ''' whatever change ValideAjustementBouton makes to Tag.
    ''' </summary>
    Friend Sub PlusAjuPlancher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPlancher.Click

        Dim tagtemp As Double

        tagtemp = aju_surfacePlancher.Tag

        ' A zero or positive adjustment leaves everything unchanged, including the display.
        If aju_surfacePlancher.Tag < 0 Then

            ValideEntree.ValideAjustementBouton(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)

            PlancherVal += -tagtemp + aju_surfacePlancher.Tag

            If Not Pieces.ActiveNode Is Nothing Then

                CType(Pieces.ActiveNode.Tag, Node).AjustementPlancher = aju_surfacePlancher.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If
    End Sub

    ''' <summary>
    ''' The minus button mirrors the plus button and acts only while the floor adjustment is
    ''' positive.
    ''' </summary>
    Friend Sub MoinsAjuPlancher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoinsAjuPlancher.Click

        ' The button takes focus before Tag is read.
        MoinsAjuPlancher.Focus()

        Dim tagtemp As Double

        tagtemp = aju_surfacePlancher.Tag

        If aju_surfacePlancher.Tag > 0 Then

            ValideEntree.ValideAjustementBouton(aju_surfacePlancher, aju_surfacePlancher.Tag, MoinsAjuPlancher, PlusAjuPlancher, UNITESSURFACE)

            ' Same delta update as on editor exit. For example, old Tag 4 and a new Tag of 3 lower
            ' PlancherVal by 1.
            PlancherVal += -tagtemp + aju_surfacePlancher.Tag

            If Not Pieces.ActiveNode Is Nothing Then

                CType(Pieces.ActiveNode.Tag, Node).AjustementPlancher = aju_surfacePlancher.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If
    End Sub


    ''' <summary>
    ''' Ceiling counterpart of PlusAjuPlancher_Click. It acts only while the ceiling adjustment is
    ''' negative and then updates PlafondVal, the active node and the display in the same order.
    ''' </summary>
    Friend Sub PlusAjuPlafond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusAjuPlafond.Click

        Dim tagtemp As Double

        tagtemp = aju_surfacePlafond.Tag

        If aju_surfacePlafond.Tag < 0 Then

            ValideEntree.ValideAjustementBouton(aju_surfacePlafond, aju_surfacePlafond.Tag, MoinsAjuPlafond, PlusAjuPlafond, UNITESSURFACE)

            PlafondVal += -tagtemp + aju_surfacePlafond.Tag

            If Not Pieces.ActiveNode Is Nothing Then

                CType(Pieces.ActiveNode.Tag, Node).AjustementPlafond = aju_surfacePlafond.Tag
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlancher = PlancherVal
                CType(Pieces.ActiveNode.Tag, Node).SurfacePlafond = PlafondVal
                CType(Pieces.ActiveNode.Tag, Node).SurfaceMurs = MursVal
                CType(Pieces.ActiveNode.Tag, Node).Perimetre = PerimetreVal
                CType(Pieces.ActiveNode.Tag, Node).Volume = VolumeVal

            End If

            updateResultatsEtAju()

            fenetreProprietesPiece.ajusterQuantitePiece(True)

        End If
    End Sub

End Class
