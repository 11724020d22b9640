' Draws a black line marking where a dragged row will land in an UltraGrid. setRow stores the
' target row and an above-or-below flag, then raises Invalidate so that whoever handles the event
' can repaint the grid. During drawing, DrawElement finds the text elements of the row whose
' Numero, or else NoActivite, value matches the target's. It draws a line across the top or bottom
' of that row at fixed x positions 5 to 125, and the grid's normal drawing still takes place.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


Public Class UltraGrid_DropHightLight_DrawFilter_Class
    Implements IUIElementDrawFilter


    ''' <summary>
    ''' setRow raises this event; the filter never repaints the grid itself.
    ''' </summary>
    Public Event Invalidate(sender As Object, e As EventArgs)
    Private Sub PositionChanged()
        RaiseEvent Invalidate(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' While this is Nothing, no line is drawn.
    ''' </summary>
    Public dropRow As UltraWinGrid.UltraGridRow

    ''' <summary>
    ''' True puts the line at the top edge of the row, and False puts it at the bottom edge.
    ''' </summary>
    Public enHaut As Boolean

    ' IUIElementDrawFilter Members
    Public Function GetPhasesToFilter(ByRef drawParams As UIElementDrawParams) As DrawPhase Implements IUIElementDrawFilter.GetPhasesToFilter
        ' BeforeDrawBackColor is requested, but DrawElement handles only BeforeDrawElement, so
        ' that phase draws nothing extra.
        Return DrawPhase.BeforeDrawElement Or DrawPhase.BeforeDrawBackColor
    End Function


    ''' <summary>
    ''' The function has no Return statement, so it returns False and the grid's default drawing
    ''' always goes ahead.
    ''' </summary>
    Public Function DrawElement(ByVal drawPhase As DrawPhase, ByRef drawParams As UIElementDrawParams) As Boolean Implements IUIElementDrawFilter.DrawElement

        Dim element As UIElement = drawParams.Element
        Dim rowUI As UltraGridRow
        Select Case drawPhase

            Case DrawPhase.BeforeDrawElement

                If TypeOf element Is EditorWithTextUIElement Then

                    ' Rows are matched by the text of their key cell rather than by object, so a
                    ' copy of the same record matches too.
                    rowUI = CType(element.GetContext(GetType(UltraGridRow)), UltraGridRow)

                    If rowUI IsNot Nothing And dropRow IsNot Nothing Then

                        ' Numero takes priority. NoActivite is used only in bands that lack
                        ' Numero, and dropRow must have the same key column.
                        If rowUI.Band.Columns.Exists("Numero") Then
                            If Convert.ToString(rowUI.Cells("Numero").Value) = Convert.ToString(dropRow.Cells("Numero").Value) Then

                                Dim g As Graphics = drawParams.Graphics

                                If enHaut = True Then

                                    Dim pen As New System.Drawing.Pen(Color.Black, 1.0F)
                                    If rowUI.Index = 0 Then
                                        g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Top, 125, rowUI.GetUIElement.ClipRect.Top)
                                    Else
                                        g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Top - 1, 125, rowUI.GetUIElement.ClipRect.Top - 1)
                                    End If
                                    pen.Dispose()

                                Else

                                    Dim pen As New System.Drawing.Pen(Color.Black, 2.0F)
                                    g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Bottom, 125, rowUI.GetUIElement.ClipRect.Bottom)
                                    pen.Dispose()

                                End If
                            End If
                        ElseIf rowUI.Band.Columns.Exists("NoActivite") Then
                            If Convert.ToString(rowUI.Cells("NoActivite").Value) = Convert.ToString(dropRow.Cells("NoActivite").Value) Then

                                Dim g As Graphics = drawParams.Graphics

                                If enHaut = True Then

                                    Dim pen As New System.Drawing.Pen(Color.Black, 1.0F)
                                    If rowUI.Index = 0 Then
                                        g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Top, 125, rowUI.GetUIElement.ClipRect.Top)
                                    Else
                                        g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Top - 1, 125, rowUI.GetUIElement.ClipRect.Top - 1)
                                    End If
                                    pen.Dispose()

                                Else

                                    Dim pen As New System.Drawing.Pen(Color.Black, 2.0F)
                                    g.DrawLine(pen, 5, rowUI.GetUIElement.ClipRect.Bottom, 125, rowUI.GetUIElement.ClipRect.Bottom)
                                    pen.Dispose()

                                End If
                            End If
                        End If

                    End If

                End If

        End Select

    End Function

    ''' <summary>
    ''' Pass Nothing for row to remove the marker on the next repaint.
    ''' </summary>
    Public Sub setRow(ByVal row As UltraGridRow, ByVal enHautVal As Boolean)
        enHaut = enHautVal
        dropRow = row
        RaiseEvent Invalidate(Me, EventArgs.Empty)


    End Sub

End Class
