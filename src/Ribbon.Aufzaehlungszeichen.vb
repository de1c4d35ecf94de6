' AZeichen sets the bullet character, color and font (and optionally a picture bullet) on the
' paragraphs of the current PowerPoint selection, and can also set a hanging indent. It handles
' several selected shapes, tables, grouped shapes, and a single shape or text selection. The click
' handler pastes the clipboard as plain text into the selected text. Both routines first check the
' licence and require an open presentation. They show German or English messages according to
' localSettings.Default.Sprache.
Imports Microsoft.Office.Core
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Linq
Imports Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

    ''' <summary>
    ''' ACharacter contributes only its first character, through AscW. The color farbe is converted
    ''' to an OLE color value. AImage is used only when bild is True. With the default indents, the
    ''' first line starts 22.5 points left of the 22.5-point left indent, so the bullet sits at the
    ''' margin and wrapped lines align with the text.
    ''' </summary>
    Public Sub AZeichen(ACharacter As String, farbe As Color, AFont As String, AImage As String, bild As Boolean, Optional einruecken As Boolean = True, Optional Erster_Einzug As Single = -22.5, Optional Zweiter_Einzug As Single = 22.5)
        ' The licence is checked before PowerPoint is touched at all.
        If (licence_ok() = False) Then Call ablaufinfo() : Exit Sub
        Dim PPapp As New Microsoft.Office.Interop.PowerPoint.Application

        ' Messages exist only for "DE" and "EN". With any other Sprache value the routine ends
        ' silently.
        If PPapp.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If

        ' The notes page and slide sorter views have no shape text selection to format, so they go
        ' straight to the L1 message.
        If PPapp.ActiveWindow.ViewType = PpViewType.ppViewNotesPage Then GoTo L1
        If PPapp.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter Then GoTo L1
        ' Until the first On Error change, any failure, such as ShapeRange throwing when nothing
        ' is selected, shows the L1 message.
        On Error GoTo L1

        Dim pr As Object
        Dim shp As Microsoft.Office.Interop.PowerPoint.Shape


        ' With more than one shape selected, every shape is formatted in full. Tables get all
        ' their cells formatted, not only selected ones.
        If PPapp.ActiveWindow.Selection.ShapeRange.Count > 1 Then
            Dim i As Integer
            For i = 1 To PPapp.ActiveWindow.Selection.ShapeRange.Count
                ' If the first shape cannot be read, shp stays Nothing and the routine ends
                ' without any message.
                On Error Resume Next
                shp = PPapp.ActiveWindow.Selection.ShapeRange(i)
                If shp Is Nothing Then Exit Sub
                ' From here until the grouped-items step, errors are not routed to L1.
                On Error GoTo 0
                'Tabellen einbeziehen
                If shp.HasTable = -1 Then

                    Dim c As Integer
                    Dim c1 As Integer

                    ' Columns run in the outer loop, but Cell takes (row, column). For a 2x3 table
                    ' the visits are (1,1), (2,1), (1,2), and so on.
                    For c = 1 To shp.Table.Columns.Count
                        For c1 = 1 To shp.Table.Rows.Count
                            pr = PPapp.ActiveWindow.Selection.ShapeRange(i).Table.Cell(c1, c)

                            With pr.Shape.TextFrame.TextRange.Paragraphs.ParagraphFormat.Bullet
                                .Character = AscW(ACharacter)
                                .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                                .Font.Name = AFont
                                If bild = True Then .Picture(AImage)
                            End With

                            ' The indent goes to the whole window selection, not to the cell. It
                            ' is therefore reapplied once per cell with the same result.
                            If einruecken = True Then 'rücken direkt beim einfügen ein
                                PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                                PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
                            End If
                        Next
                    Next
                End If

                If CBool(shp.HasTextFrame) = True Then
                    ' Paragraphs with both arguments omitted covers every paragraph in the shape.
                    With shp.TextFrame.TextRange.Paragraphs(, ).ParagraphFormat.Bullet
                        .Character = AscW(ACharacter)
                        .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                        .Font.Name = AFont
                        If bild = True Then .Picture(AImage)
                    End With

                    If einruecken = True Then 'rücken direkt beim einfügen ein
                        PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                        PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
                    End If
                End If

                'Gruppierte Elemente einbeziehen
                On Error Resume Next
                ' Resume Next stays active here, so a shape that is not a group (where GroupItems
                ' fails) is skipped without ending the loop over the selected shapes.
                Dim sp As Object

                For Each sp In shp.GroupItems
                    With sp.TextFrame.TextRange.Paragraphs.ParagraphFormat.Bullet
                        .Character = AscW(ACharacter)
                        .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                        .Font.Name = AFont
                        If bild = True Then .Picture(AImage)
                    End With
                    If einruecken = True Then 'rücken direkt beim einfügen ein
                        PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                        PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
                    End If
                Next
            Next

        Else 'Nur bei einem Objekt ist noch fraglich, ob es sich um eine Tabelle handelt.
            On Error GoTo 0
            ' In the single-shape path, a failed read of ShapeRange(1) leaves shp as Nothing and
            ' ends the routine.
            On Error Resume Next
            shp = PPapp.ActiveWindow.Selection.ShapeRange(1)
            If shp Is Nothing Then Exit Sub
            On Error GoTo 0
            If shp.HasTable = -1 Then
                Dim c As Integer
                Dim c1 As Integer
                For c = 1 To shp.Table.Columns.Count
                    For c1 = 1 To shp.Table.Rows.Count
                        ' Here only cells the user has selected get the bullet, and no indent is
                        ' applied to table cells.
                        pr = PPapp.ActiveWindow.Selection.ShapeRange.Table.Cell(c1, c)

                        If CBool(pr.Selected) = True Then

                            With pr.Shape.TextFrame.TextRange.Paragraphs.ParagraphFormat.Bullet
                                .Character = AscW(ACharacter)
                                .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                                .Font.Name = AFont
                                If bild = True Then .Picture(AImage)
                            End With
                        End If

                    Next
                Next
            End If


            If CBool(shp.HasTextFrame) = True Then
                ' For one shape, Selection.TextRange is used, so only the selected paragraphs
                ' change. In the multi-shape path, whole shapes change.
                With PPapp.ActiveWindow.Selection.TextRange.Paragraphs.ParagraphFormat.Bullet
                    .Character = AscW(ACharacter)
                    .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                    .Font.Name = AFont
                    If bild = True Then .Picture(AImage)
                End With

                If einruecken = True Then 'rücken direkt beim einfügen ein
                    PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                    PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
                End If
            End If


        End If

        'Prüfen ob Gruppenobjekte vorhanden sind

        On Error Resume Next

        ' This is a probe. Reading ChildShapeRange raises an error unless shapes inside a group
        ' are selected, so Err tells the two cases apart.
        Dim pri = PPapp.ActiveWindow.Selection.ChildShapeRange.Name

        ' Err is 0 when child shapes were selected. In that case the bullets go to the selected
        ' text within them.
        If Err().Number = 0 Then

            With PPapp.ActiveWindow.Selection.TextRange.Paragraphs.ParagraphFormat.Bullet
                .Character = AscW(ACharacter)
                .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                .Font.Name = AFont
                If bild = True Then .Picture(AImage)
            End With

            If einruecken = True Then 'rücken direkt beim einfügen ein
                PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
            End If

        ElseIf Err().Number <> 0 Then
            ' Otherwise every item of the selected group is formatted. Under Resume Next, a
            ' selection that is not a group just has its failing calls skipped.
            shp = PPapp.ActiveWindow.Selection.ShapeRange

            Dim sp As Object

            For Each sp In shp.GroupItems
                With sp.TextFrame.TextRange.Paragraphs.ParagraphFormat.Bullet
                    .Character = AscW(ACharacter)
                    .Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                    .Font.Name = AFont
                    If bild = True Then .Picture(AImage)
                End With
                If einruecken = True Then 'rücken direkt beim einfügen ein
                    PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.FirstLineIndent = Erster_Einzug
                    PPapp.ActiveWindow.Selection.TextRange2.ParagraphFormat.LeftIndent = Zweiter_Einzug
                End If
            Next

        End If


        ' The handler is reset and the routine exits, so the L1 message appears only when an
        ' earlier GoTo L1 is taken.
        On Error GoTo 0
        Exit Sub
' L1 is reached from the view checks or from errors while On Error GoTo L1 is active.
L1:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte ein Textobjekt auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("No text selected! Please select at least one text object!", MsgBoxStyle.Exclamation, TOOLBARNAME)

    End Sub

    ''' <summary>
    ''' This handler pastes clipboard content as plain text into the selected text, applying the
    ''' same licence and presentation checks as AZeichen.
    ''' </summary>
    Sub btn_unformatiertEinfuegen_Click(control As IRibbonControl)
        If (licence_ok() = False) Then Call ablaufinfo() : Exit Sub
        Dim PPapp As New Microsoft.Office.Interop.PowerPoint.Application

        If PPapp.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If

        On Error GoTo L0
        ' ppPasteText drops the source formatting. The call fails when no text range is selected
        ' or the clipboard holds no text, and either failure leads to the L0 message.
        PPapp.ActiveWindow.Selection.TextRange.PasteSpecial(DataType:=PpPasteDataType.ppPasteText)
        ' Exit Sub keeps a successful paste from falling through into the error message.
        Exit Sub


L0:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte kopieren Sie einen Text und markieren Sie das Textfeld in welches dieser eingefügt werden soll!", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please copy a text and select the text field where the copied text should be inserted!", MsgBoxStyle.Exclamation, TOOLBARNAME)

    End Sub

End Class
