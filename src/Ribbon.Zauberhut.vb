' Two ribbon button handlers act on the active PowerPoint window's selection. btn_Zauberhut_Click
' takes up to eight adjustment values from the first selected shape and copies them onto the other
' selected shapes. Before that, it rejects selections that contain tables, charts or groups, or
' shapes whose adjustment count differs. btn_Linien_Click first gives shapes on the current slide
' distinct names. It then collects connectors and lines (all of them, or only those matching one
' selected line's colour) and selects them as one range. Both handlers check licence_ok and the
' open presentation count first, and show messages only when My.Settings.Sprache is "DE" or "EN",
' though they still exit on any other value.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Imports Microsoft.Win32

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility



    ''' <summary>
    ''' Copies adjustment handle values across the selection; only the first eight adjustments are
    ''' read and written, so any beyond the eighth keep their own values.
    ''' </summary>
    Sub btn_Zauberhut_Click(control As Microsoft.Office.Core.IRibbonControl)


        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If


        Dim PowApp As New PowerPoint.Application
        Dim property1, val2, ppty3, val4, ppty5, val6, ppty7, val8 As Object
        Dim counter As New Integer
        counter = 99
        ' Unused slots stay 0 but are never written, because every write below is guarded by the
        ' same counter test as its read.
        property1 = 0
        val2 = 0
        ppty3 = 0
        val4 = 0
        ppty5 = 0
        val6 = 0
        ppty7 = 0
        val8 = 0
        If PowApp.Presentations.Count = 0 Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' A slide or text selection stops here, since ShapeRange is only meaningful for a shape
        ' selection.
        If Not PowApp.ActiveWindow.Selection.Type = PpSelectionType.ppSelectionShapes Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Bitte mindestens 2 gleichartige Objekte markieren, deren Eigenschaften vereinheitlicht werden sollen.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Please sleect at least 2 similar objects.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' One shape alone has nothing to copy to, so at least two are required.
        If Not (PowApp.ActiveWindow.Selection.ShapeRange.Count > 1) Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Bitte mindestens 2 gleichartige Objekte markieren, deren Eigenschaften vereinheitlicht werden sollen.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Please sleect at least 2 similar objects.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' Every shape is checked before anything changes, so a selection rejected here leaves all
        ' shapes untouched.
        For Each shape1 In PowApp.ActiveWindow.Selection.ShapeRange
          If shape1.HasTable = True Then
            If My.Settings.Sprache = "DE" Then
              MsgBox("Tabellen können nicht vereinheitlicht werden.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
              MsgBox("Tables cannot be unified.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
          ElseIf shape1.HasChart = True Then
            If My.Settings.Sprache = "DE" Then
              MsgBox("Charts können nicht vereinheitlicht werden.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
              MsgBox("Charts cannot be unified.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
          End If

          ' Reading GroupItems fails on a shape that is not a group; with Resume Next the error is
          ' only recorded, so Err.Number = 0 is what marks the shape as a group.
          On Error Resume Next
            If shape1.GroupItems.Count > 0 Then  'hier kommt ein Fehler raus, wenn keine gruppierung!
                If Err.Number = 0 Then
                    If My.Settings.Sprache = "DE" Then
                        MsgBox("Gruppierungen können nicht vereinheitlicht werden.", vbExclamation, TOOLBARNAME)
                    End If
                    If My.Settings.Sprache = "EN" Then
                        MsgBox("Groups cannot be unified.", vbExclamation, TOOLBARNAME)
                    End If
                    Exit Sub
                End If
            End If
          ' Restores normal error handling so failures in the copying loop raise instead of being
          ' skipped.
          On Error GoTo 0
        Next


        ' Example: A has adjustments 0.3 and 0.5, B and C have two each; A sets counter = 2, then
        ' B and C both receive 0.3 and 0.5. If C had three, the message appears, but B keeps its
        ' new values.
        For Each shape2 In PowApp.ActiveWindow.Selection.ShapeRange
            If counter = 99 Then
                ' A shape with no adjustments gives counter 0; then the others must also have 0,
                ' and nothing is read or written.
                counter = shape2.Adjustments.Count
                If counter >= 1 Then property1 = shape2.Adjustments(1)
                If counter >= 2 Then val2 = shape2.Adjustments(2)
                If counter >= 3 Then ppty3 = shape2.Adjustments(3)
                If counter >= 4 Then val4 = shape2.Adjustments(4)
                If counter >= 5 Then ppty5 = shape2.Adjustments(5)
                If counter >= 6 Then val6 = shape2.Adjustments(6)
                If counter >= 7 Then ppty7 = shape2.Adjustments(7)
                If counter >= 8 Then val8 = shape2.Adjustments(8)
            ElseIf counter <> shape2.Adjustments.Count Then
                If My.Settings.Sprache = "DE" Then
                    MsgBox("Es können nur gleichartige Objekte vereinheitlicht werden!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If My.Settings.Sprache = "EN" Then
                    MsgBox("Only similar objects can be unified.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                Exit Sub
            Else
                If counter >= 1 Then shape2.Adjustments(1) = property1
                If counter >= 2 Then shape2.Adjustments(2) = val2
                If counter >= 3 Then shape2.Adjustments(3) = ppty3
                If counter >= 4 Then shape2.Adjustments(4) = val4
                If counter >= 5 Then shape2.Adjustments(5) = ppty5
                If counter >= 6 Then shape2.Adjustments(6) = val6
                If counter >= 7 Then shape2.Adjustments(7) = ppty7
                If counter >= 8 Then shape2.Adjustments(8) = val8
            End If
        Next

    End Sub


    ''' <summary>
    ''' Selects connectors and lines on the current slide, either all of them or those coloured like
    ''' one selected line.
    ''' </summary>
    Sub btn_Linien_Click(control As Microsoft.Office.Core.IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        Dim PowApp As New PowerPoint.Application
        Dim i, t, l As Integer
        Dim looper As Object
        ' Slots 0 to 1000 hold names; the match filling slot 1000 raises l to 1001, beyond t, so
        ' at most 1000 lines can be selected.
        Dim namen(1000) As String
        t = 1000
        If PowApp.Presentations.Count = 0 Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Please open a presentation.", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        On Error GoTo fehler

        If PowApp.ActiveWindow.ViewType = PpViewType.ppViewSlideMaster Then GoTo fehler
        If PowApp.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter Then GoTo fehler

        i = 1
        l = 0

        For u = 1 To PowApp.ActiveWindow.Selection.SlideRange.Shapes.Count
          For v = 2 To PowApp.ActiveWindow.Selection.SlideRange.Shapes.Count
            If PowApp.ActiveWindow.Selection.SlideRange.Shapes(u).Name = PowApp.ActiveWindow.Selection.SlideRange.Shapes(v).Name And PowApp.ActiveWindow.Selection.SlideRange.Shapes(u).Id <> PowApp.ActiveWindow.Selection.SlideRange.Shapes(v).Id Then
              PowApp.ActiveWindow.Selection.SlideRange.Shapes(v).Name = PowApp.ActiveWindow.Selection.SlideRange.Shapes(v).Name & CStr(v)
            End If
          Next v
        Next u

        ' From here errors are skipped instead of reaching fehler; with no shape selected,
        ' ShapeRange(1) fails and looper stays Nothing.
        On Error Resume Next
        looper = PowApp.ActiveWindow.Selection.ShapeRange(1)
        If IsNothing(looper) Then
            ' The loop variable is not used; each shape is read by index i, which starts at 1 and
            ' advances once per pass.
            For Each shape In PowApp.ActiveWindow.Selection.SlideRange.Shapes

                ' Connectors and plain line shapes both count as lines.
                If PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Connector = MsoTriState.msoTrue Or PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoLine Then
                    namen(l) = PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                    l = l + 1
                    If l <= t Then
                    Else
                        If My.Settings.Sprache = "DE" Then
                            MsgBox("Zuviele Linien gefunden.", vbExclamation, TOOLBARNAME)
                        End If
                        If My.Settings.Sprache = "EN" Then
                            MsgBox("Found too many lines.", vbExclamation, TOOLBARNAME)
                        End If
                        Exit Sub
                    End If

                End If
                i = i + 1
            Next
        ElseIf IsNothing(looper) = False Then
            ' And binds tighter than Or, so this reads as (connector and single) or (line and
            ' single): exactly one selected shape that is a connector or line.
            If PowApp.ActiveWindow.Selection.ShapeRange(1).Connector = MsoTriState.msoTrue And PowApp.ActiveWindow.Selection.ShapeRange.Count = 1 Or PowApp.ActiveWindow.Selection.ShapeRange(1).Type = MsoShapeType.msoLine And PowApp.ActiveWindow.Selection.ShapeRange.Count = 1 Then
                For Each shape In PowApp.ActiveWindow.Selection.SlideRange.Shapes
                    ' Same grouping as above, with Line.ForeColor.RGB compared to the selected
                    ' line's colour; the selected line itself matches and stays in the result.
                    If PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Connector = MsoTriState.msoTrue And PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Line.ForeColor.RGB = PowApp.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB Or PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Type = MsoShapeType.msoLine And PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Line.ForeColor.RGB = PowApp.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB Then
                        namen(l) = PowApp.ActiveWindow.Selection.SlideRange.Shapes(i).Name
                        l = l + 1
                        If l <= t Then
                        Else
                            If My.Settings.Sprache = "DE" Then
                                MsgBox("Zuviele Linien gefunden.", vbExclamation, TOOLBARNAME)
                            End If
                            If My.Settings.Sprache = "EN" Then
                                MsgBox("Found too many lines.", vbExclamation, TOOLBARNAME)
                            End If
                            Exit Sub
                        End If
                    End If
                    i = i + 1
                Next

            Else
                ' Reached when several shapes, or one shape that is not a line, are selected.
                If My.Settings.Sprache = "DE" Then
                    MsgBox("Bitte eine Linie auswählen, um gleichfarbige Linien zu selektieren oder nichts auswählen, um alle Linien zu selektieren.", vbExclamation, TOOLBARNAME)
                End If
                If My.Settings.Sprache = "EN" Then
                    MsgBox("Please select a line to select all lines with same color. Select nothing to select all lines.", vbExclamation, TOOLBARNAME)
                End If
                Exit Sub
            End If

        End If

        If l > 0 Then
            ' Trims the array to the l filled entries so Range receives no empty names.
            ReDim Preserve namen(l - 1)
            PowApp.ActiveWindow.Selection.SlideRange.Shapes.Range(namen).Select()
        ElseIf l = 0 Then
            If My.Settings.Sprache = "DE" Then
                MsgBox("Keine Linien gefunden.", vbExclamation, TOOLBARNAME)
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("No lines found", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        Exit Sub

fehler:
        If My.Settings.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
        End If
        If My.Settings.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

    End Sub

End Class
