' Handles the ribbon buttons of the ESSAI group: each click is gated by a licence check, an open
' presentation and a reachable active slide, then dispatched by control Id. Most buttons pass the
' source "ES-forms" and one shape name to Insertfromppt. The table button goes to ESSAI_Table,
' which either restyles a selected table or falls back to inserting the "ES_tabelle" shape. Errors
' are routed through On Error labels to a localized message. Messages appear only when
' My.Settings.Sprache is exactly "DE" or "EN"; any other value exits silently.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint


Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility



#Region "Button click events for ESSAI"


    ''' <summary>
    ''' The guards run in a fixed order (licence, presentation count, active slide) so that no
    ''' presentation object is touched before the earlier checks pass. A control Id that matches no
    ''' branch does nothing and reaches the plain Exit Sub.
    ''' </summary>
    Sub btn_ESSAI_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' A failed licence calls ablaufinfo and stops before any PowerPoint access.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' Resume Next keeps an error from reading ActiveSlide from escaping the handler; in that
        ' case the block shows the standard-view message and exits.
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) = True Then

            If My.Settings.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub

        End If
        ' The Resume Next handler is cleared before the skip handler is installed, so errors
        ' raised during dispatch are no longer swallowed but jump to skip.
        On Error GoTo 0

        On Error GoTo skip

        ' Each branch ends with Exit Sub, because falling through would reach the skip label and
        ' show the error message after a successful insert.
        If control.Id = "btn_Stempel_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Stoerer")
            Exit Sub

        ElseIf control.Id = "btn_Legende_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Legende")
            Exit Sub

        ElseIf control.Id = "btn_Pfeil_unten_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Pfeil_unten")
            Exit Sub

        ElseIf control.Id = "btn_Pfeil_rechts_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Pfeil_rechts")
            Exit Sub

        ElseIf control.Id = "btn_Kreis_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Kreis")
            Exit Sub

        ElseIf control.Id = "btn_Textfeld_ESSAI" Then

            Insertfromppt("ES-forms", "ES_Textfeld")
            Exit Sub

        ElseIf control.Id = "btn_fussnote_ESSAI" Then

            Insertfromppt("ES-forms", "ES_fussnote")
            Exit Sub

        ElseIf control.Id = "btn_Table_ESSAI" Then

            ' No shape name is passed here: ESSAI_Table decides for itself whether to restyle the
            ' selection or insert the template.
            ESSAI_Table()
            Exit Sub

        End If

        ' This Exit Sub keeps a normal run, including an unmatched Id, from executing the skip
        ' message.
        Exit Sub

skip:
        ' Reached only through an error raised after On Error GoTo skip.
        If My.Settings.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If My.Settings.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
    End Sub

    ''' <summary>
    ''' Slide-master and slide-sorter views are rejected. If the selection is not exactly one shape,
    ''' or is one shape that is not a table, the template "ES_tabelle" is inserted instead.
    ''' Otherwise the selected table is restyled in place.
    ''' </summary>
    Public Sub ESSAI_Table()

        If ppt.Presentations.Count = 0 Then
            ' This message is always German and has no title, whatever the Sprache setting.
            MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        On Error GoTo skip
        If ppt.ActiveWindow.ViewType = PpViewType.ppViewSlideMaster Then
            GoTo skip
        Else
            If ppt.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter Then
                GoTo skip
            Else

                ' Resume Next guards the read of ShapeRange. A count other than one, for example
                ' two selected shapes, sends the code to the template insert.
                On Error Resume Next
                If ppt.ActiveWindow.Selection.ShapeRange.Count <> 1 Then
                    Insertfromppt("ES-forms", "ES_tabelle")
                    Exit Sub
                End If
                ' The skip handler is restored, so any failure while formatting shows the table
                ' message. Formatting already applied stays in place.
                On Error GoTo skip

                If ppt.ActiveWindow.Selection.ShapeRange.HasTable = MsoTriState.msoTrue Then
                    Dim i As Integer
                    Dim j As Integer

                    'header
                    For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Count
                        ' Row 1 gets a green fill with white, bold, 14 pt Calibri text. The border
                        ' lines inside this loop apply to the whole row, so they repeat
                        ' identically for every cell.
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.Fill.ForeColor.RGB = RGB(0, 113, 83)
                        ' The top border is white; the left and bottom borders are grey
                        ' RGB(204,204,204).
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Borders(PpBorderType.ppBorderTop).ForeColor.RGB = RGB(255, 255, 255)
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Borders(PpBorderType.ppBorderLeft).ForeColor.RGB = RGB(204, 204, 204)
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Borders(PpBorderType.ppBorderBottom).ForeColor.RGB = RGB(204, 204, 204)

                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Name = "Calibri"
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Size = 14
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Color.RGB = RGB(255, 255, 255)
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Bold = MsoTriState.msoTrue
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Italic = MsoTriState.msoFalse
                        ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(1).Cells.Item(i).Shape.TextFrame.TextRange.Font.Underline = MsoTriState.msoFalse
                    Next i


                    ' The outer loop runs over columns and the inner one over rows, starting at 2.
                    ' A one-row table never enters the inner loop, so only the header is styled.
                    For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                        For j = 2 To ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.Fill.ForeColor.RGB = RGB(255, 255, 255)

                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Name = "Calibri"
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Size = 12
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Color.RGB = RGB(0, 0, 0)
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Bold = MsoTriState.msoFalse
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Italic = MsoTriState.msoFalse
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i).Shape.TextFrame.TextRange.Font.Underline = MsoTriState.msoFalse

                            ' These border settings target the whole row j and are reapplied once
                            ' per column. Each body row gets grey top, bottom and right borders,
                            ' and all four sides get weight 1.
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderTop).ForeColor.RGB = RGB(204, 204, 204)
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderBottom).ForeColor.RGB = RGB(204, 204, 204)
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderRight).ForeColor.RGB = RGB(204, 204, 204)

                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderTop).Weight = 1
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderLeft).Weight = 1
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderBottom).Weight = 1
                            ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderRight).Weight = 1

                            ' The last row's bottom border is hidden. For example, with 4 rows
                            ' this runs only when j = 4.
                            If j = ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Count Then
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderBottom).ForeColor.RGB = RGB(255, 255, 255)
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Item(j).Cells.Borders(PpBorderType.ppBorderBottom).Visible = MsoTriState.msoFalse
                            End If

                            ' Columns.Item(i).Cells includes the header cell, so the outer right
                            ' edge is hidden for row 1 as well.
                            If i = ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Count Then
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Item(i).Cells.Borders(PpBorderType.ppBorderRight).ForeColor.RGB = RGB(255, 255, 255)
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Item(i).Cells.Borders(PpBorderType.ppBorderRight).Visible = MsoTriState.msoFalse
                            End If

                            ' As on the right edge, the first column's left border is hidden for
                            ' the full column, header included.
                            If i = 1 Then
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Item(i).Cells.Borders(PpBorderType.ppBorderLeft).ForeColor.RGB = RGB(255, 255, 255)
                                ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Item(i).Cells.Borders(PpBorderType.ppBorderLeft).Visible = MsoTriState.msoFalse
                            End If

                        Next j
                    Next i
                Else
                    ' One selected shape that is not a table is treated like an empty selection.
                    Insertfromppt("ES-forms", "ES_tabelle")
                    Exit Sub

                End If

                ' This Exit Sub keeps a successful format from falling into the skip message.
                Exit Sub

            End If
        End If

skip:
        ' Reached from master or sorter view, or from any error raised while formatting.
        If My.Settings.Sprache = "DE" Then
            MsgBox("Bitte eine Tabelle auf einer Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If My.Settings.Sprache = "EN" Then
            MsgBox("Please select a table on a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

    End Sub

#End Region


    Sub btn_Ampel_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        ' The click passes empty strings and zeros to Ampel and adds no checks of its own.
        Ampel("", 0, 0, "")
    End Sub


End Class
