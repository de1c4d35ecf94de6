' Refreshes tagged shapes in the active PowerPoint presentation from this control's data lists,
' and lets the user reassign datasets to shapes before such a refresh. ppt_update walks every
' slide and shape and matches each shape's FC_Datafield_Name tag against FC_Datafields. For a
' match it calls update_content_table with the shape's dataset, then writes the value at the same
' index of content into the shape's text, a pie adjustment, a status light or a picture, and on
' request also the colour from linked_colors. The FC_Shape_updated tag marks shapes already
' handled during a slide's pass, and it is removed from every shape of that slide afterwards.
' btn_ppt_change_dataset_Click picks shapes by presentation, slide or selection, passes each one
' to ppt_change_dataset_einzel, and then runs ppt_update with the report shown.
Imports Microsoft.Office.Core

Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Works one slide at a time: a shape loop updates the data fields, then a second loop strips
    ''' the FC_Shape_updated tags so that a later call treats every field as new again. After all
    ''' slides it may show a box about data fields inside groups that could not be handled, then
    ''' builds an "n of m fields" summary; only that summary depends on ReportFenster.
    ''' </summary>
    Public Sub ppt_update(Optional ByVal ReportFenster As Boolean = True)

        ' Runs once before any slide is read, ahead of every update_content_table call made in the
        ' loop.
        delete_table_contents_Excel()

        Dim ThisAppliaction As Microsoft.Office.Interop.PowerPoint.Application
        Dim forenholNummer As Int32
        Dim shapeAnzahl As Int32
        Dim shapeZaehler_gesamt As Int32
        Dim shapeZaehler_updated As Int32
        Dim contentszaehlerAnz As Int32
        Dim shapeZeahlerName As Int32
        Dim wert_gel_change As Double
        Dim zaehlerGruppeshape As Int32
        Dim gruppenZaehler As Int32
        Dim shapeAnzahlName As Int32
        Dim zaehlerGruppe As Int32
        Dim zaehlerships As Int32
        Dim shapeAnzahlgedreht As Int32
        Dim folienname As String
        Dim shapes_notlautetAnzahl As Int32
        Dim content_table_gefunden As Boolean
        Dim fehler_SubHarvey As Boolean
        Dim Fehler_ampel_in_Gruppe As Boolean
        Dim Fehler_grafik_in_Gruppe As Boolean
        Dim Dataset_gefunden As Boolean
        Dim Datensets_alle_gefunden As Boolean

        ' Dataset_gefunden and Datensets_alle_gefunden are only ever set to False afterwards, so
        ' one failing field is enough to add the matching note to the summary;
        ' content_table_gefunden, by contrast, is set again for each field.
        Dataset_gefunden = True
        content_table_gefunden = True
        Datensets_alle_gefunden = True

        ' PowerPoint runs as a single instance, so this object reaches the application already
        ' open, and ActivePresentation is the presentation the user is working in.
        ThisAppliaction = New Microsoft.Office.Interop.PowerPoint.Application

        shapes_notlautetAnzahl = 0

        ' The count of written fields starts at global_Anzahl_diagram rather than zero, so that
        ' number is included in the n of the summary; each text, pie, status-light or picture
        ' field written below adds one.
        shapes_notlautetAnzahl = shapes_notlautetAnzahl + global_Anzahl_diagram

        shapeZaehler_updated = 0

        Dim forenholZaehler As Int32

        Dim folienZaehler As Int32
        Dim textvariable As String
        Dim textvariable_change As String

        fehler_SubHarvey = False
        Fehler_ampel_in_Gruppe = False
        Fehler_grafik_in_Gruppe = False

        For folienZaehler = 1 To ThisAppliaction.ActivePresentation.Slides.Count

            forenholNummer = 0

            forenholZaehler = 0

            ' The For limit is evaluated once from this count, so it stays fixed even if the
            ' slide's shapes change during the loop.
            shapeAnzahl = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes.Count

            For forenholZaehler = 1 To shapeAnzahl

                ' forenholNummer is an offset reset per slide, and each status-light or picture
                ' handover raises it by one. Example: after one handover at counter 4, counter 5
                ' reads shape 4 again, and the loop's last read reaches index count minus offset.
                shapeAnzahlName = forenholZaehler - forenholNummer

                ' PowerPoint returns an empty string for a tag that is not set, so an empty name
                ' means the shape itself is not a data field; such shapes are checked below for
                ' being groups with tagged members.
                folienname = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Datafield_Name")

                If folienname <> "" Then

                    'Zähler für nicht-aktualisierte DATEN-Felder
                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then
                        shapeZaehler_updated = shapeZaehler_updated + 1
                    End If

                    ' Only shapes accepted by Typ_Positivliste_Shape and not rejected by
                    ' Typ_Negativliste_Shape are written; all others keep their content and are
                    ' not counted.
                    If Typ_Positivliste_Shape(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName)) = True Then
                        If Typ_Negativliste_Shape(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName)) = False Then

                            ' FC_Datafields, content and linked_colors are read at the same
                            ' 0-based index, hence the counter minus 1. The loop does not stop at
                            ' a match, so a name listed twice in FC_Datafields gets the shape
                            ' written twice, and the later entry wins.
                            For contentszaehlerAnz = 1 To FC_Datafields.Items.Count

                                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Datafield_Name") = FC_Datafields.Items(contentszaehlerAnz - 1) Then

                                    ' A missing dataset tag only sets the flag for the summary
                                    ' note; the field is still processed, with an empty dataset
                                    ' name passed to update_content_table.
                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name") = "" Then
                                        Dataset_gefunden = False
                                    End If

                                    textvariable = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name")

                                    ' content is read only after this call returns True for the
                                    ' shape's dataset; on False the field is skipped, and the
                                    ' summary later notes that not all datasets were found in the
                                    ' Excel file.
                                    If update_content_table(textvariable) = False Then
                                        content_table_gefunden = False
                                        Datensets_alle_gefunden = False
                                    Else
                                        content_table_gefunden = True
                                    End If

                                    If content_table_gefunden = True Then


                                        ' Counts the field only if this pass has not tagged it
                                        ' yet, so a shape visited twice through the index offset
                                        ' is counted once.
                                        If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then
                                            shapes_notlautetAnzahl = shapes_notlautetAnzahl + 1
                                        End If

                                        ' From here to On Error GoTo 0, a failing statement is
                                        ' skipped and the next one runs, so a shape lacking the
                                        ' expected group items or text frame is left partly or
                                        ' wholly unchanged instead of stopping the update; it is
                                        ' still tagged afterwards.
                                        On Error Resume Next
                                        ' Shapes whose name starts with FC_harvey_total are
                                        ' treated as a group: item 2 gets its adjustment 2, fill
                                        ' and line set, while item 1 gets only a line colour.
                                        If Strings.Left(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Name, 15) = "FC_harvey_total" Then
                                            'nur harveyballs mit %-analyse
                                            wert_gel_change = 0
                                            ' Only a value ending in % is used; anything else
                                            ' leaves 0, which hides the fill below. Commas become
                                            ' points before Val, which reads the leading number
                                            ' and stops at the % sign: "12,5%" gives 12.5, then
                                            ' 0.125.
                                            If Strings.Right(content.Items(contentszaehlerAnz - 1), 1) = "%" Then
                                                wert_gel_change = Val(Strings.Replace(content.Items(contentszaehlerAnz - 1), ",", "."))
                                                wert_gel_change = wert_gel_change / 100
                                            End If

                                            ' The fraction becomes degrees, clamped to the range 0
                                            ' to 360: 0.125 gives 45, 1.5 gives 360 and -0.2 gives
                                            ' 0.
                                            If wert_gel_change > 1 Then
                                                wert_gel_change = 360
                                            ElseIf wert_gel_change < 0 Then
                                                wert_gel_change = 0
                                            Else
                                                wert_gel_change = wert_gel_change * 360
                                            End If

                                            ' The adjustment is first reset to 270 and the degrees
                                            ' are added after, so the result does not build on the
                                            ' previous run: 45 degrees gives 315, and 100% gives
                                            ' 630.
                                            ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Adjustments.Item(2) = 270

                                            ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Adjustments.Item(2) = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Adjustments.Item(2) + wert_gel_change

                                            ' At exactly 0 degrees the fill is hidden; this covers
                                            ' a 0% value, a negative value and any value without a
                                            ' % sign.
                                            If wert_gel_change = 0 Then
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Fill.Visible = MsoTriState.msoFalse
                                            Else
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Fill.Visible = MsoTriState.msoTrue
                                            End If

                                            'Color-Update
                                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_color_update") = "True" Then
                                                ' With FC_color_update set to True, the colour at
                                                ' the field's index in linked_colors is converted by
                                                ' ColorTranslator.ToOle into an OLE RGB value, so
                                                ' those items must be convertible to a
                                                ' System.Drawing.Color.
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(1).Line.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items(contentszaehlerAnz - 1))
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items(contentszaehlerAnz - 1))
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(2).Line.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items(contentszaehlerAnz - 1))
                                            End If
                                        Else
                                            ' Every other field gets the content value as its
                                            ' whole text, replacing any earlier text.
                                            ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).TextFrame.TextRange.Text = content.Items(contentszaehlerAnz - 1)

                                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_color_update") = "True" Then
                                                ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items(contentszaehlerAnz - 1))
                                            End If

                                        End If
                                        On Error GoTo 0

                                        'Shape als "geupdated markieren"
                                        ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags.Add("FC_Shape_updated", "True")


                                    End If

                                End If
                            Next
                        End If
                    End If
                Else

                    ' Untagged groups are scanned one level deep. Tagged members get text and fill
                    ' colour like plain shapes, while members with a SubHarvey tag, status lights
                    ' and pictures raise flags for the message shown after all slides; the pie and
                    ' status-light updates are never applied to group members.
                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Type = MsoShapeType.msoGroup Then
                        'Daten-Shapes unhalb von Gruppen


                        For gruppenZaehler = 1 To ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems.Count
                            ' Any member carrying a FC_Datafield_Name_SubHarvey tag sets this
                            ' flag, whatever its other tags say.
                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Datafield_Name_SubHarvey") <> "" Then
                                fehler_SubHarvey = True
                            End If

                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Datafield_Name") <> "" Then

                                If Strings.Left(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Name, 5) = "ampel" Then
                                    Fehler_ampel_in_Gruppe = True
                                End If

                                ' A picture member is flagged here only when its name does not
                                ' start with ampel, so a status-light picture sets only the flag
                                ' above.
                                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Type = MsoShapeType.msoPicture And Strings.Left(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Name, 5) <> "ampel" Then
                                    Fehler_grafik_in_Gruppe = True
                                End If

                                If Typ_Positivliste_Shape(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler)) = True Then
                                    If Typ_Negativliste_Shape(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler)) = False Then

                                        For zaehlerGruppe = 1 To FC_Datafields.Items.Count

                                            ' Same index rule as the top-level loop; for members
                                            ' only the text and the fill colour are written.
                                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Datafield_Name") = FC_Datafields.Items(zaehlerGruppe - 1) Then

                                                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Dataset_Name") = "" Then
                                                    Dataset_gefunden = False
                                                End If

                                                textvariable = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Dataset_Name")

                                                If update_content_table(textvariable) = False Then
                                                    content_table_gefunden = False
                                                    Datensets_alle_gefunden = False
                                                Else
                                                    content_table_gefunden = True
                                                End If

                                                If content_table_gefunden = True Then

                                                    ' Both checks read the tag before it is added below,
                                                    ' so each member is counted at most once per pass in
                                                    ' either counter.
                                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Shape_updated") <> "True" Then
                                                        shapes_notlautetAnzahl = shapes_notlautetAnzahl + 1
                                                    End If

                                                    'Shape updated?
                                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_Shape_updated") <> "True" Then
                                                        shapeZaehler_updated = shapeZaehler_updated + 1
                                                    End If

                                                    ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).TextFrame.TextRange.Text = content.Items(zaehlerGruppe - 1)


                                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags("FC_color_update") = "True" Then
                                                        ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items(zaehlerGruppe - 1))
                                                    End If

                                                    'Shape als "geupdated markieren"
                                                    ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).GroupItems(gruppenZaehler).Tags.Add("FC_Shape_updated", "True")

                                                End If

                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next gruppenZaehler

                    End If
                End If
                ' From here on, error skipping is off again, so a failure in the status-light and
                ' picture part propagates instead of being skipped.
                On Error GoTo 0
                ' Runs for every top-level shape the loop reaches, tagged or not, but acts only on
                ' pictures whose FC_Datafield_Name matches an entry of FC_Datafields; the name
                ' check below also encloses the picture part further down.
                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Type = MsoShapeType.msoPicture Then

                    'Ampel-Shapes
                    For zaehlerships = 1 To FC_Datafields.Items.Count

                        If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Datafield_Name") = FC_Datafields.Items(zaehlerships - 1) Then
                            If Strings.Left(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Name, 5) = "ampel" Then
                                ' Status lights are handled only while untagged; this code does
                                ' not add the tag to them, and after a handover the offset makes
                                ' the next iteration read the same index.
                                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then
                                    Dim slide_nummer As Int32
                                    Dim shape_nummer As Int32

                                    ' Copied before the call, so that Ampel receives the slide
                                    ' index and the shape's current index on that slide.
                                    slide_nummer = folienZaehler
                                    shape_nummer = shapeAnzahlName

                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name") = "" Then
                                        Dataset_gefunden = False
                                    End If

                                    textvariable = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name")

                                    If update_content_table(textvariable) = False Then
                                        content_table_gefunden = False
                                        Datensets_alle_gefunden = False
                                    Else
                                        content_table_gefunden = True
                                    End If

                                    If content_table_gefunden = True Then

                                        ' Values map to three names: 1, grün or green; 2, gelb or
                                        ' yellow; 3, rot or red. Anything else, the empty string
                                        ' included, gets the same name as 3.
                                        If content.Items(zaehlerships - 1) = "1" Or content.Items(zaehlerships - 1) = "grün" Or content.Items(zaehlerships - 1) = "green" Then
                                            textvariable_change = "ampelgr"
                                        ElseIf content.Items(zaehlerships - 1) = "2" Or content.Items(zaehlerships - 1) = "gelb" Or content.Items(zaehlerships - 1) = "yellow" Then
                                            textvariable_change = "ampelge"
                                        ElseIf content.Items(zaehlerships - 1) = "3" Or content.Items(zaehlerships - 1) = "rot" Or content.Items(zaehlerships - 1) = "red" Then
                                            textvariable_change = "ampelr"
                                        ElseIf content.Items(zaehlerships - 1) = "" Then
                                            textvariable_change = "ampelr"
                                        Else
                                            textvariable_change = "ampelr"
                                        End If

                                        'Shape updated?
                                        If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then

                                            ' After the handover the offset grows by one and the
                                            ' field is counted. Exit For then leaves the
                                            ' FC_Datafields loop, so the shape is handed over at
                                            ' most once per visit and the picture check below is
                                            ' skipped for it.
                                            ThisAddIn.ribboninstanz.Ampel(textvariable_change, slide_nummer, shape_nummer, "ppt_update")

                                            forenholNummer = forenholNummer + 1
                                            shapes_notlautetAnzahl = shapes_notlautetAnzahl + 1
                                            Exit For

                                        End If

                                    End If
                                End If
                            End If

                            'Grafiken
                            If Strings.Left(ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Name, 5) <> "ampel" And ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Type = MsoShapeType.msoPicture Then
                                'Grafik

                                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then

                                    ' Pictures whose name does not start with ampel are treated as
                                    ' image fields; the missing-dataset and dataset-not-found
                                    ' flags behave as they do for text fields.
                                    If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name") = "" Then
                                        Dataset_gefunden = False
                                    End If

                                    textvariable = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Dataset_Name")

                                    If update_content_table(textvariable) = False Then
                                        content_table_gefunden = False
                                        Datensets_alle_gefunden = False
                                    Else
                                        content_table_gefunden = True
                                    End If

                                    If content_table_gefunden = True Then

                                        ' The content value is taken as a file path; if no file
                                        ' exists there, the picture stays unchanged, is not
                                        ' counted, and the loop moves on to later FC_Datafields
                                        ' entries.
                                        If IO.File.Exists(content.Items(zaehlerships - 1)) = True Then

                                            If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName).Tags("FC_Shape_updated") <> "True" Then


                                                ' grafik_Change, like Ampel, receives the loop index
                                                ' folienZaehler.
                                                grafik_Change(content.Items(zaehlerships - 1), ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeAnzahlName), folienZaehler)
                                                ' As with status lights, the offset rises so the
                                                ' next counter reads this index again, and the field
                                                ' is counted once.
                                                forenholNummer = forenholNummer + 1

                                                shapes_notlautetAnzahl = shapes_notlautetAnzahl + 1
                                                Exit For
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next

                End If
            Next

            ' The cleanup count is read afresh after the update loop, so it covers the slide's
            ' shapes as they are now.
            shapeZeahlerName = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes.Count
            For shapeZaehler_gesamt = 1 To shapeZeahlerName

                'hier alle shapes der Folie durchlaufen und Tags entfernen
                'wurde der Shape geupdatet?
                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).Tags("FC_Shape_updated") = "True" Then
                    'Löschen
                    ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).Tags.Delete("FC_Shape_updated")
                End If

                'gruppierung?
                If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).Type = MsoShapeType.msoGroup Then
                    ' Group members are untagged too, since the group scan tags them; only one
                    ' level of nesting is visited.
                    shapeAnzahlgedreht = ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).GroupItems.Count
                    For zaehlerGruppeshape = 1 To shapeAnzahlgedreht
                        'wurde der Shape geupdatet?
                        If ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).GroupItems(zaehlerGruppeshape).Tags("FC_Shape_updated") = "True" Then
                            'Löschen
                            ThisAppliaction.ActivePresentation.Slides(folienZaehler).Shapes(shapeZaehler_gesamt).GroupItems(zaehlerGruppeshape).Tags.Delete("FC_Shape_updated")
                        End If
                    Next
                End If
            Next

        Next


        'gruppenshapes ergebnisse erzeugen
        Dim fehlermeldung As String
        Dim fehlermeldung_ampel As String


        ' fehlermeldung_ampel serves as the separator: it is empty before the first note and holds
        ' two line breaks once a note has been added. Example: with only the pie and picture flags
        ' set, the text is the first note, a blank line, then the third note.
        fehlermeldung = ""
        fehlermeldung_ampel = ""


        If fehler_SubHarvey = True Then

            ' Texts exist only for the language settings DE and EN; with any other value the
            ' strings stay empty and the group message box below is not shown.
            If localSettings.Default.Sprache = "DE" Then
                fehlermeldung = "HarveyBalls in Gruppierungen können nicht geändert / aktualisiert werden."
            End If

            If localSettings.Default.Sprache = "EN" Then
                fehlermeldung = "Harveyballs within groups cannot be changed or updated."
            End If

            fehlermeldung_ampel = vbCrLf & vbCrLf
        End If


        If Fehler_ampel_in_Gruppe = True Then
            If localSettings.Default.Sprache = "DE" Then
                fehlermeldung = fehlermeldung & fehlermeldung_ampel & "Ampeln in Gruppierungen können nicht aktualisiert werden."
            End If

            If localSettings.Default.Sprache = "EN" Then
                fehlermeldung = fehlermeldung & fehlermeldung_ampel & "Status lights within groups cannot be updated."
            End If
            ' Set again so that the picture note, if present, is also separated from whatever came
            ' before it.
            fehlermeldung_ampel = vbCrLf & vbCrLf
        End If


        If Fehler_grafik_in_Gruppe = True Then
            If localSettings.Default.Sprache = "DE" Then
                fehlermeldung = fehlermeldung & fehlermeldung_ampel & "Grafiken in Gruppierungen können nicht aktualisiert werden."
            End If

            If localSettings.Default.Sprache = "EN" Then
                fehlermeldung = fehlermeldung & fehlermeldung_ampel & "Pictures within groups cannot be updated."
            End If
        End If


        ' Shown only when at least one group flag was set during the pass over all slides.
        If Fehler_ampel_in_Gruppe = True Or fehler_SubHarvey = True Or Fehler_grafik_in_Gruppe = True Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox(fehlermeldung, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox(fehlermeldung, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
            End If
        End If


        Dim gesamtfelder As Int32
        Dim fehlermeldung2 As String

        ' updatePPT_List runs before the total is read, so the m in the summary is the count of
        ' FC_Datafileds_Linked after that call.
        updatePPT_List()

        fehlermeldung2 = ""

        gesamtfelder = FC_Datafileds_Linked.Items.Count

        If localSettings.Default.Sprache = "DE" Then
            fehlermeldung2 = shapes_notlautetAnzahl & " von " & gesamtfelder & " Feldern" _
            & " wurden aktualisiert."

        End If

        If localSettings.Default.Sprache = "EN" Then
            fehlermeldung2 = shapes_notlautetAnzahl & " of " & gesamtfelder & " fields have been updated."

        End If

        ' Each failure note is appended after a blank line, in a fixed order: missing dataset tags
        ' first, then datasets not found.
        If Dataset_gefunden = False Then
            If localSettings.Default.Sprache = "DE" Then
                fehlermeldung2 = fehlermeldung2 & vbCrLf & vbCrLf & "Nicht allen Datenfeldern war ein Datensatz zugewiesen."
            End If

            If localSettings.Default.Sprache = "EN" Then
                fehlermeldung2 = fehlermeldung2 & vbCrLf & vbCrLf & "Not all data fields had an assigned dataset."
            End If
        End If

        If Datensets_alle_gefunden = False Then
            If localSettings.Default.Sprache = "DE" Then
                fehlermeldung2 = fehlermeldung2 & vbCrLf & vbCrLf & "Nicht alle Datensets wurden in der Exceldatei gefunden."
            End If

            If localSettings.Default.Sprache = "EN" Then
                fehlermeldung2 = fehlermeldung2 & vbCrLf & vbCrLf & "Not all data sets have been found in the excel file."
            End If
        End If

        ' With ReportFenster False, the summary is built but not shown; the group message above
        ' still appears when its flags are set.
        If ReportFenster Then


            MsgBox(fehlermeldung2, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")

        End If

    End Sub

    ''' <summary>
    ''' Each checked option among chk_pres, chk_folie and chk_Auswahl is applied in that order, so
    ''' several checked boxes can pass the same shape to ppt_change_dataset_einzel more than once.
    ''' The third argument is 0 where a top-level shape is meant, and the group member index
    ''' otherwise. ppt_update(True) then rewrites all fields and shows the summary.
    ''' </summary>
    Private Sub btn_ppt_change_dataset_Click(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles btn_ppt_change_dataset.Click

        Dim ThisAppliaction As Microsoft.Office.Interop.PowerPoint.Application

        ThisAppliaction = New Microsoft.Office.Interop.PowerPoint.Application

        Dim folienzaehler As Int32
        Dim shapezaehler As Int32


        If chk_pres.Checked = True Then

            For folienzaehler = 1 To ThisAppliaction.ActivePresentation.Slides.Count

                For shapezaehler = 1 To ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes.Count

                    ppt_change_dataset_einzel(folienzaehler, shapezaehler, 0)
                Next

            Next
        End If

        If chk_folie.Checked = True Then


            ' With errors skipped, a failing read of the active slide does not stop the handler at
            ' this check.
            On Error Resume Next

            If IsError(ThisAppliaction.ActivePresentation.Slides(ThisAppliaction.ActiveWindow.View.Slide.Name).Shapes.Count) Then
                GoTo Fehlerbehandlung1
            End If

            On Error GoTo 0

            ' The slide is found through the name of the slide shown in the active window, then
            ' converted to its index in the presentation.
            folienzaehler = ThisAppliaction.ActivePresentation.Slides(ThisAppliaction.ActiveWindow.View.Slide.Name).SlideIndex

            For shapezaehler = 1 To ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes.Count


                ppt_change_dataset_einzel(folienzaehler, shapezaehler, 0)

            Next

        End If

        If chk_Auswahl.Checked = True Then

            Dim anzahl As Int32
            Dim zaehler As Int32
            Dim shapezaehler_gruppe As Int32

            ' From here, a failure reading the active slide or the selection jumps to the message
            ' asking for a slide in standard view, and the handler ends without calling
            ' ppt_update.
            On Error GoTo Fehlerbehandlung1

            folienzaehler = ThisAppliaction.ActivePresentation.Slides(ThisAppliaction.ActiveWindow.View.Slide.Name).SlideIndex

            On Error Resume Next

            If IsError(ThisAppliaction.ActiveWindow.Selection.ShapeRange.Count) Then
                Exit Sub
            End If

            ' An empty selection ends the handler at once, so ppt_update is not called, even when
            ' the other options have already changed datasets.
            If ThisAppliaction.ActiveWindow.Selection.ShapeRange.Count = 0 Then
                Exit Sub
            End If

            On Error GoTo Fehlerbehandlung1
            anzahl = ThisAppliaction.ActiveWindow.Selection.ShapeRange.Count

            ' Each selected shape is matched to its position on the slide by Id, because
            ' ppt_change_dataset_einzel takes slide and shape indexes.
            For zaehler = 1 To anzahl


                For shapezaehler = 1 To ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes.Count

                    'gruppenshapes prüfen

                    'ist shapes zaehler shape zaehler der selektion?

                    If ThisAppliaction.ActiveWindow.Selection.ShapeRange(zaehler).Id = ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes(shapezaehler).Id Then

                        ' HasChildShapeRange describes the whole selection: when members inside a
                        ' group are selected, each one is matched by Id among the group's members
                        ' and passed with its member index; otherwise the shape itself is passed
                        ' with 0.
                        If ThisAppliaction.ActiveWindow.Selection.HasChildShapeRange = True Then
                            Dim anzahlgruppe As Int32
                            Dim zaehlergruppe As Int32

                            anzahlgruppe = ThisAppliaction.ActiveWindow.Selection.ChildShapeRange.Count

                            For zaehlergruppe = 1 To anzahlgruppe

                                'Gruppe Shapes durchlaufen

                                For shapezaehler_gruppe = 1 To ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes(shapezaehler).GroupItems.Count

                                    'ist shapes zaehler shape zaehler der selektion?

                                    If ThisAppliaction.ActiveWindow.Selection.ChildShapeRange(zaehlergruppe).Id = ThisAppliaction.ActivePresentation.Slides(folienzaehler).Shapes(shapezaehler).GroupItems(shapezaehler_gruppe).Id Then

                                        ppt_change_dataset_einzel(folienzaehler, shapezaehler, shapezaehler_gruppe)

                                    End If

                                Next


                            Next
                        Else
                            ppt_change_dataset_einzel(folienzaehler, shapezaehler, 0)
                        End If
                    End If

                Next

            Next
        End If


        ppt_update(True)

        ' Keeps the normal path from falling through into the message at the label below.
        Exit Sub

Fehlerbehandlung1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
        End If

        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
        End If
    End Sub

End Class
