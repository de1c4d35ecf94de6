' Ribbon handlers that select groups of shapes on the current slide or open a dialog. The shape
' button works in stages over repeated clicks. With nothing selected it selects every eligible
' shape on the slide. With one autoshape, text box or freeform selected it selects all shapes with
' that fill color, or all shapes of that autoshape type if the color is unique. Clicking again on
' the unchanged result switches to same type, then to same type and color. State between clicks is
' kept in getroffene_auswahl and getroffene_auswahl_index, which hold the names the last click
' left selected, and in the settings values sel_firstObject_slide and sel_firstObject_ID, which
' hold the shape the sequence started from.
Imports Microsoft.Office.Core
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing
Imports Microsoft.Win32
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "Membervariablen"
    ''' <summary>
    ''' Number of names stored in getroffene_auswahl by the previous click, starting at slot 0; zero
    ''' means nothing is remembered and the multi-selection check is skipped.
    ''' </summary>
    Public getroffene_auswahl_index As Integer
#End Region

#Region "Methoden"

    ''' <summary>
    ''' The usual ending is the shapecount1 selection step followed by storing the new selection's
    ''' names. The message exits, the 1000-shape cap and a remembered shape that is no longer
    ''' selected all return earlier and leave the stored names unchanged.
    ''' </summary>
    Public Sub btn_Shapes_Click(ByVal control As Office.IRibbonControl)

        If licence_ok() = False Then ablaufinfo() : Exit Sub

        Dim ppt As PowerPoint.Application
        ' PowerPoint runs as a single instance, so creating the application object here gives
        ' access to the window the user is working in.
        ppt = New PowerPoint.Application
        Dim i As Integer
        Dim Count As Integer
        Dim x As Integer
        Dim shapeArr(0 To 1000) As String

        ' Shape cap checked after each visited shape. Because i counts from 1 and is tested after
        ' incrementing, a slide with 1000 or more shapes ends with the "too many" message and no
        ' selection change.
        x = 1000

        If ppt.Presentations.Count = 0 Then

            ' Messages exist only for "DE" and "EN"; with any other language setting the handler
            ' still exits, but silently.
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If

        ' Until error handling changes below, any failure, such as a window with no slide to give
        ' a SlideRange, jumps to the Cancel message.
        On Error GoTo Cancel

        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideMaster Then GoTo Cancel:
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then GoTo Cancel:

        i = 1
        Count = 0

        Dim shape_index, shape_index2 As Integer

        'check, if two or more shapes on the slide have equal names (not id!) and if yes, rename them.

        For shape_index = 1 To ppt.ActiveWindow.Selection.SlideRange.Shapes.Count
            ' Names are later used as keys, both for Shapes.Range and for the remembered
            ' selection, so duplicates are renamed by appending the inner index. For example, if
            ' shapes 1 and 4 are both named "Rectangle 3" with different Ids, shape 4 becomes
            ' "Rectangle 34".
            For shape_index2 = 2 To ppt.ActiveWindow.Selection.SlideRange.Shapes.Count
                If ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index).Name = ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index2).Name And Not ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index).Id = ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index2).Id Then
                    ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index2).Name = ppt.ActiveWindow.Selection.SlideRange.Shapes(shape_index2).Name & shape_index2
                End If
            Next
        Next


        ' From here on errors are skipped. When nothing is selected, reading ShapeRange fails, Err
        ' is set, and the multi-selection checks are bypassed via jump3.
        On Error Resume Next
        Dim shapeCount As Integer
        shapeCount = ppt.ActiveWindow.Selection.ShapeRange.Count

        If Err.Number <> 0 Then GoTo jump3

        Dim match As Integer
        match = 0

        If getroffene_auswahl_index = 0 Then GoTo jump1 'alten wert nicht setzen

        ' Counts how many selected shapes carry a name remembered from the last click. Each
        ' remembered name is compared against every selected shape.
        For sel_index As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
            Dim a As Integer

            For a = 0 To getroffene_auswahl_index - 1
                If getroffene_auswahl(a) = ppt.ActiveWindow.Selection.ShapeRange.Item(sel_index).Name Then
                    match = match + 1
                End If
            Next
        Next

jump1:

        ' A multi-shape selection is accepted only if it is exactly the previous result. For
        ' example, with A,B,C remembered and A,B,C selected, match = 3 and the count is not
        ' greater, so it passes. Adding D makes the count 4 > 3, so the message appears. A single
        ' selected shape is always allowed through.
        If match <> getroffene_auswahl_index Or getroffene_auswahl_index < ppt.ActiveWindow.Selection.ShapeRange.Count Then

            If ppt.ActiveWindow.Selection.ShapeRange.Count > 1 Then

                If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte wählen Sie eine Form aus, um gleichfarbige zu selektieren." + vbCrLf + "Wählen Sie keine Form aus, um alle Formen der Folie zu selektieren!", vbExclamation, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("Please selct a shape to select equal-colored ones." + vbCrLf + "Select nothing to select ALL shapes on the slide!", vbExclamation, TOOLBARNAME)
                Exit Sub
            End If
        End If

jump3:
        On Error Resume Next
        Dim currentObj As Object

        ' If nothing is selected this access fails under Resume Next, so currentObj stays Nothing
        ' and the select-all branch runs.
        currentObj = ppt.ActiveWindow.Selection.ShapeRange.Item(1)

        If currentObj Is Nothing Then
            ' The loop iterates with obj but reads shapes through the counter i, which starts at
            ' 1, so Shapes(i) walks in step with the collection.
            For Each obj In ppt.ActiveWindow.Selection.SlideRange.Shapes

                ' And binds tighter than Or. A shape qualifies as a non-connector autoshape or
                ' text box, or as any freeform.
                If (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform Then
                    If ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoPlaceholder Then GoTo Weiter
                    ' ReDim Preserve first shrinks the 1001-slot array to one slot and then grows
                    ' it by one per name. The array therefore always holds exactly Count names
                    ' with no empty trailing entries for Shapes.Range.
                    ReDim Preserve shapeArr(Count)
                    shapeArr(Count) = ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                    Count = Count + 1
                End If
Weiter:
                i = i + 1

                If i > x Then
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Zuviele Formen gefunden.", vbExclamation, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Found too many forms.", vbExclamation, TOOLBARNAME)
                    Exit Sub
                End If
            Next
        Else
            If Not currentObj Then
                ' Given the precedence, this is true only when exactly one shape is selected and
                ' it is a non-connector autoshape, text box or freeform.
                If (ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.ShapeRange.Item(1).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.ShapeRange.Count = 1 And (ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoTextBox) Or ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.ShapeRange.Count = 1 And ppt.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.ShapeRange.Item(1).Connector <> MsoTriState.msoTrue Then

                    If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                        ' Remembers where the sequence started. The Id is read back on later
                        ' clicks to find this shape inside the widened selection.
                        localSettings.Default.sel_firstObject_slide = ppt.ActiveWindow.Selection.SlideRange.SlideIndex
                        localSettings.Default.sel_firstObject_ID = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Id
                    End If

                    For Each obj In ppt.ActiveWindow.Selection.SlideRange.Shapes

                        ' Collects every eligible shape whose fill foreground RGB equals the
                        ' single selected shape's, including the selected shape itself.
                        If (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB Then

                            If ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoPlaceholder Then GoTo Continue2
                            ReDim Preserve shapeArr(Count)
                            shapeArr(Count) = ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                            Count = Count + 1
                        End If
Continue2:
                        i = i + 1

                        If i > x Then
                            If localSettings.Default.Sprache = "DE" Then MsgBox("Zuviele Formen gefunden.", vbExclamation, TOOLBARNAME)
                            If localSettings.Default.Sprache = "EN" Then MsgBox("Found too many forms.", vbExclamation, TOOLBARNAME)
                            Exit Sub
                        End If

                    Next
                Else
                    ' A single shape of another kind, such as a picture or placeholder, jumps
                    ' ahead with Count 0. The selection stays as it is and only the remembered
                    ' names are refreshed.
                    If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then GoTo shapecount1:


                    Dim i2 As Integer
                    Dim color_bol As Boolean = False

                    ' From here errors are raised out of the handler instead of being skipped.
                    On Error GoTo 0

                    ' color_bol ends True only if every selected shape is eligible and shares the
                    ' first shape's fill color; the first mismatch sets False and stops.
                    For i2 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                        If (ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Fill.ForeColor.RGB Or ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Fill.ForeColor.RGB Or ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Type = MsoShapeType.msoTextBox And ppt.ActiveWindow.Selection.ShapeRange.Item(i2).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Fill.ForeColor.RGB Then
                            color_bol = True
                        Else
                            color_bol = False
                            Exit For
                        End If
                    Next i2

                    Dim currentShape As Boolean
                    Dim index2, objectId As Integer
                    currentShape = False

                    ' objectId starts as the stored shape Id and is overwritten with that shape's
                    ' position in the selection once found.
                    objectId = localSettings.Default.sel_firstObject_ID

                    If color_bol = True Then

                        currentShape = False

                        ' After Exit For, index2 keeps the position of the remembered shape, which
                        ' the type comparison below depends on.
                        For index2 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                            If ppt.ActiveWindow.Selection.ShapeRange.Item(index2).Id = objectId Then
                                objectId = index2
                                currentShape = True
                                Exit For
                            End If
                        Next index2

                        ' If the remembered shape is not in the selection, nothing is collected.
                        ' Count stays 0, so the selection is left unchanged and only the stored
                        ' names are updated.
                        If currentShape = True Then
                            i = 1
                            Count = 0
                            For Each obj In ppt.ActiveWindow.Selection.SlideRange.Shapes

                                ' The current selection is the same-color group from the previous
                                ' click, so this step replaces it with all shapes of the
                                ' remembered shape's autoshape type, regardless of color.
                                If (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).AutoShapeType Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).AutoShapeType Then
                                    If ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoPlaceholder Then GoTo [Continue]
                                    ReDim Preserve shapeArr(Count)
                                    shapeArr(Count) = ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                                    Count = Count + 1
                                End If
[Continue]:
                                i = i + 1

                                If i > x Then
                                    If localSettings.Default.Sprache = "DE" Then MsgBox("Zuviele Formen gefunden.", vbExclamation, TOOLBARNAME)
                                    If localSettings.Default.Sprache = "EN" Then MsgBox("Found too many forms.", vbExclamation, TOOLBARNAME)
                                    Exit Sub
                                End If

                            Next
                        End If


                    ElseIf color_bol = False Then

                        Dim index As Integer
                        Dim autoshape As Boolean
                        Dim current As Boolean

                        ' autoshape ends True only if no selected shape is a placeholder and all
                        ' share the first shape's autoshape type, which is the state after the
                        ' same-type click.
                        For index = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count

                            If ppt.ActiveWindow.Selection.ShapeRange.Item(index).Type = MsoShapeType.msoPlaceholder Then
                                autoshape = False
                                Exit For
                            ElseIf (ppt.ActiveWindow.Selection.ShapeRange.Item(index).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.ShapeRange.Item(index).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.ShapeRange.Item(index).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.ShapeRange.Item(index).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(1).AutoShapeType Or ppt.ActiveWindow.Selection.ShapeRange.Item(index).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.ShapeRange.Item(index).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(1).AutoShapeType Then
                                autoshape = True
                            Else
                                autoshape = False
                                Exit For
                            End If

                        Next

                        If autoshape = True Then

                            current = False

                            For index2 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                                If ppt.ActiveWindow.Selection.ShapeRange.Item(index2).Id = objectId Then
                                    objectId = index2
                                    current = True
                                    Exit For
                                End If
                            Next index2

                            ' If the remembered shape was deselected, the handler stops without
                            ' changing the selection or the stored names.
                            If current = False Then
                                Exit Sub
                            End If

                            i = 1
                            Count = 0

                            For Each obj In ppt.ActiveWindow.Selection.SlideRange.Shapes
                                ' The empty branch skips placeholders before the type test.
                                If ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoPlaceholder Then
                                ElseIf (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).AutoShapeType Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).AutoShapeType Then
                                    ' The nested color test narrows the result to shapes with both
                                    ' the same type and the same fill color as the remembered
                                    ' shape.
                                    If (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).Fill.ForeColor.RGB Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Fill.ForeColor.RGB = ppt.ActiveWindow.Selection.ShapeRange.Item(index2).Fill.ForeColor.RGB Then

                                        ReDim Preserve shapeArr(Count)
                                        shapeArr(Count) = ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                                        Count = Count + 1
                                    End If
                                End If
                                i = i + 1

                                If i > x Then
                                    If localSettings.Default.Sprache = "DE" Then MsgBox("Zuviele Formen gefunden.", vbExclamation, TOOLBARNAME)
                                    If localSettings.Default.Sprache = "EN" Then MsgBox("Found too many forms.", vbExclamation, TOOLBARNAME)
                                    Exit Sub
                                End If

                            Next

                            ' Jumps past the single-match fallback, so a one-shape result is
                            ' selected as it is.
                            GoTo shapecount1:
                        ElseIf autoshape = False Then
                            ' A multi-selection mixing colors and types cannot continue the
                            ' sequence, so the user is asked to start again.
                            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte wählen Sie eine Form aus, um gleichfarbige zu selektieren." + vbCrLf + "Wählen Sie keine Form aus, um alle Formen der Folie zu selektieren!", vbExclamation, TOOLBARNAME)
                            If localSettings.Default.Sprache = "EN" Then MsgBox("Please selct a shape to select equal-colored ones." + vbCrLf + "Select nothing to select ALL shapes on the slide!", vbExclamation, TOOLBARNAME)
                            Exit Sub
                        Else
                            GoTo shapecount1:
                        End If
                    End If

                End If
            End If


        End If

        ' Fallback when only one shape matched, usually the clicked shape itself with a unique
        ' color. For example, clicking the only red rectangle then selects all rectangles instead.
        If Count = 1 Then

            i = 1
            Count = 0

            For Each obj In ppt.ActiveWindow.Selection.SlideRange.Shapes

                ' Compares each slide shape with the AutoShapeType of the current selection.
                If (ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoTextBox) And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Connector <> MsoTriState.msoTrue And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.AutoShapeType Or ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoFreeform And ppt.ActiveWindow.Selection.SlideRange.Shapes(i).AutoShapeType = ppt.ActiveWindow.Selection.ShapeRange.AutoShapeType Then
                    If ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoPlaceholder Then GoTo Continue3
                    ReDim Preserve shapeArr(Count)
                    shapeArr(Count) = ppt.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                    Count = Count + 1
                End If
Continue3:
                i = i + 1

                If i > x Then
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Zuviele Formen gefunden.", vbExclamation, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Found too many forms.", vbExclamation, TOOLBARNAME)
                    Exit Sub
                End If
            Next

        End If
shapecount1:
        ' With Count 0 the current selection is left untouched.
        If Count > 0 Then
            ' Selects every collected name in one call, replacing the current selection; this
            ' relies on the names having been made unique above.
            ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(shapeArr).Select(MsoTriState.msoTrue)
        Else
        End If
jump2:
        For i = 1 To getroffene_auswahl_index
            getroffene_auswahl(getroffene_auswahl_index) = ""
        Next i
        ' Stores the names of the selection as it now stands, from slot 0 upward. The index ends
        ' equal to the selection count, which the next click compares against.
        getroffene_auswahl_index = 0
        For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
            getroffene_auswahl(getroffene_auswahl_index) = ppt.ActiveWindow.Selection.ShapeRange(i).Name
            getroffene_auswahl_index = getroffene_auswahl_index + 1
        Next

        Exit Sub
' Reached from master or sorter view, or from any error while error handling still pointed here.
Cancel:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
        Exit Sub
    End Sub


    ''' <summary>
    ''' Opens the sonderinstanz dialog modally, but only when the license check passes, a
    ''' presentation is open and the window is in normal view.
    ''' </summary>
    Public Sub btn_Sonderclick(ByVal control As Office.IRibbonControl)

        If licence_ok() = False Then ablaufinfo() : Exit Sub

        If ppt.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If

        ' Every view other than normal falls through to the message below.
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then

            On Error Resume Next
            If IsError(ActiveSlide.Shapes.Count) Then GoTo ERRORTEXTS

            ' Error handling is reset before the modal dialog, so errors raised while it is shown
            ' are not skipped here.
            On Error GoTo 0
            sonderinstanz.ShowDialog()

            Exit Sub
        End If
ERRORTEXTS:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, "OBVONO-Toolbar")
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, "OBVONO-Toolbar")
        Exit Sub

    End Sub

#End Region

End Class
