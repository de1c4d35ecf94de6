' Ribbon callbacks that resize the shapes selected in the active PowerPoint window and toggle a
' dashed grid on the slide master of every design. Each handler first passes the same gate:
' licence_ok, then the test_GeschAns_aktiv setting, then a check that a presentation is open. User
' prompts depend on the Sprache setting, and only "DE" and "EN" produce text. Margins come from
' globalSettings or customSettings according to setting_chosen, and btn_FitScreen_Click and
' Raster_update both derive a content area from the slide master size. The presentation tag
' FC_raster holds the grid state, so each call to Raster_update either deletes the named grid
' lines or adds them.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports Microsoft.Office.Core.MsoTriState

Partial Public Class Ribbon
    Implements IRibbonExtensibility

    '********************************************************************************************************
    '*********** Dies sind Klassenvariablen und können auf die Aktuelle Markierung zugreifen ****************
    '********************************************************************************************************


#Region "Ribbon-Elemente_3"


    '*******************************************************************************
    '*********** Callbacks for Button "btn_Breite" in the Ribbon *******************
    '*******************************************************************************
    Sub btn_Breite_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' Makes every selected shape as wide as the first shape in the ShapeRange and leaves
        ' heights and positions alone. Example: widths 100, 250 and 40 become 100, 100 and 100.
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Breite_Click gestartet")

        ' When the licence check fails, ablaufinfo is shown and the handler stops before it reads
        ' anything in the presentation.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' With test_GeschAns_aktiv set, the handler only hides the add-in's Aufgabenbereich_global
        ' pane and returns.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Exit Sub
        End If

        If localSettings.Default.debugmeldungen = True Then MsgBox("ProtectedView wurde überprüft!")

        ' From here on, any COM error jumps to the Fehler label at the end, for example reading a
        ' selection when no document window is active. The sub then ends without a message.
        On Error GoTo Fehler
        '##### Überprüft ob eine Präsentation geöffnet ist und ob der Ansichtsmodus auf Standard gestellt ist

        If ppt.Presentations.Count = 0 Then
            ' A message appears only for the Sprache values "DE" and "EN". Any other value skips
            ' the prompt without telling the user anything.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        Else
            '##### Prüfen der selektierten ShapeRange
            With ppt.ActiveWindow.Selection

                ' Only a shape selection is handled. Text or slide selections go to the Else
                ' branch and get the same at-least-two message.
                If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                    Dim i As Integer
                    ' Shape 1 is the reference, so the loop starts at 2. With a single shape there
                    ' is nothing to copy from, and the user is warned instead.
                    If .ShapeRange.Count > 1 Then
                        For i = 2 To .ShapeRange.Count
                            ' The reference shape is never written, so the order in which the
                            ' others are processed does not change the result.
                            .ShapeRange(i).Width = .ShapeRange(1).Width
                        Next
                    Else
                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Bitte markieren Sie mindestens 2 Objekte.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If
                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If

                    End If
                Else
                    If localSettings.Default.Sprache = "DE" Then
                        MsgBox("Bitte markieren Sie mindestens 2 Objekte.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                    If localSettings.Default.Sprache = "EN" Then
                        MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If

                End If
            End With
        End If
        'Bei einem Fehler (keine Selektion) das Makro beenden
Fehler:
    End Sub


    '*******************************************************************************
    '*********** Callbacks for Button "btn_Groesse" in the Ribbon *******************
    '*******************************************************************************
    Sub btn_Groesse_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' Uses the same gate and error handling as btn_Breite_Click. It copies both height and
        ' width of the first selected shape onto all the others, so they end up the same size
        ' while keeping their own Left and Top.
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Groesse_Click gestartet")

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Exit Sub
        End If

        If localSettings.Default.debugmeldungen = True Then MsgBox("ProtectedView wurde überprüft!")

        On Error GoTo Fehler

        '##### Überprüft ob eine Präsentation geöffnet ist und ob der Ansichtsmodus auf Standard gestellt ist
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        Else

            '##### Prüfen der selektierten ShapeRange
            With ppt.ActiveWindow.Selection
                If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                    If .ShapeRange.Count > 1 Then
                        Dim i As Integer
                        For i = 2 To .ShapeRange.Count
                            ' Height is set before Width. If a shape has a locked aspect ratio,
                            ' each assignment may rescale the other side, so the last assignment
                            ' decides the final width.
                            .ShapeRange(i).Height = .ShapeRange(1).Height
                            .ShapeRange(i).Width = .ShapeRange(1).Width
                        Next
                    Else
                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Bitte markieren Sie mindestens 2 Objekte", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If
                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If

                    End If
                Else
                    If localSettings.Default.Sprache = "DE" Then
                        MsgBox("Bitte markieren Sie mindestens 2 Objekte", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                    If localSettings.Default.Sprache = "EN" Then
                        MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                End If
            End With
        End If

' An error inside the loop lands here and ends the sub without a message. Shapes already processed
' stay resized.
Fehler:
    End Sub

#End Region

#Region "Ribbon-Elemente_4"

    '*******************************************************************************
    '*********** Callbacks for Button "btn_FitScreen" in the Ribbon ****************
    '*******************************************************************************
    Sub btn_FitScreen_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' Fits each selected shape to the slide or to the grid content area. Shapes larger than
        ' the master on a side are clamped to the master on that side and moved to 0. Other shapes
        ' are snapped to the content area. A side already exactly the content size grows to the
        ' full slide, so repeated clicks go from small, to content area, to full slide.
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_FitScreen_Click geladen")

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' Here CD_rand_unten and CD_rand_rechts hold margin widths, whereas in Raster_update the
        ' same names hold coordinates.
        Dim CD_abstand_oben, CD_rand_links, CD_rand_unten, CD_rand_rechts As Integer
        Dim i As Integer

        ' In test mode this handler returns without hiding the task pane, unlike the width and
        ' size handlers.
        If localSettings.Default.test_GeschAns_aktiv = True Then Exit Sub

        '##### Überprüft ob eine Presentation geöffnet ist und ob der Ansichtsmodus auf Standard gestellt ist
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' Resizing needs the normal view. Any other view type stops here with a prompt to pick a
        ' slide.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If


        ' The "CD" and "Present" choices both read globalSettings, and only "Custom" reads
        ' customSettings. If setting_chosen matches none of them, all four margins stay 0 and the
        ' content area equals the whole master.
        If localSettings.Default.setting_chosen = "CD" Then
            CD_abstand_oben = globalSettings.Default.rasterabstand_oben
            CD_rand_links = globalSettings.Default.rasterrand_links
            CD_rand_unten = globalSettings.Default.rasterrand_unten
            CD_rand_rechts = globalSettings.Default.rasterrand_rechts
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            CD_abstand_oben = customSettings.Default.rasterabstand_oben
            CD_rand_links = customSettings.Default.rasterrand_links
            CD_rand_unten = customSettings.Default.rasterrand_unten
            CD_rand_rechts = customSettings.Default.rasterrand_rechts
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            CD_abstand_oben = globalSettings.Default.rasterabstand_oben
            CD_rand_links = globalSettings.Default.rasterrand_links
            CD_rand_unten = globalSettings.Default.rasterrand_unten
            CD_rand_rechts = globalSettings.Default.rasterrand_rechts
        End If


        Dim CD_hoehe, CD_breite As Integer
        ' Content size is the master size minus both margins. Example: a 960 x 540 master with top
        ' 100, bottom 40, left 40 and right 40 gives CD_hoehe 400 and CD_breite 880. Both are
        ' Integer, so fractional master sizes are rounded.
        CD_hoehe = ppt.ActivePresentation.SlideMaster.Height - CD_abstand_oben - CD_rand_unten
        CD_breite = ppt.ActivePresentation.SlideMaster.Width - CD_rand_links - CD_rand_rechts

        '##### Überprüft ob Shapes markiert sind        
        If (ppt.ActiveWindow.Selection.Type <> PowerPoint.PpSelectionType.ppSelectionShapes AndAlso _
            ppt.ActiveWindow.Selection.Type <> PowerPoint.PpSelectionType.ppSelectionText) OrElse _
           ppt.ActiveWindow.Selection.ShapeRange.Count = 0 Then
            ' Reached when the selection is neither shapes nor text, or when it holds no shapes.
            ' OrElse keeps ShapeRange from being read in the first case. A text selection is
            ' accepted, since its ShapeRange is the shape being edited.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte markieren Sie mindestens 1 Objekt", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select at least 1 object", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        '##### Alle markierten Shapes auf die Slidemaster Höhe oder Breite skalieren
        For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
            ' Oversized case: only a side larger than the master is clamped, and its position is
            ' set to 0. Example: a 1000 x 300 shape on a 960 x 540 master becomes 960 wide at Left
            ' 0, while its height 300 and its Top stay unchanged.
            If ppt.ActiveWindow.Selection.ShapeRange(i).Width > (ppt.ActivePresentation.SlideMaster.Width) Or _
           ppt.ActiveWindow.Selection.ShapeRange(i).Height > (ppt.ActivePresentation.SlideMaster.Height) Then

                '## Aktuell markierte Objekte entsprechend skalieren und positionieren, so dass sie in die Folie passen (in der entsprechenden Seite)
                '## Bei contentgröße berücksichtigen, dass Randlose Objekte an den Rändern angepasst werden

                If ppt.ActiveWindow.Selection.ShapeRange(i).Width > (ppt.ActivePresentation.SlideMaster.Width) Then
                    '### Breite skalieren
                    ppt.ActiveWindow.Selection.ShapeRange(i).Width = (ppt.ActivePresentation.SlideMaster.Width)
                    '### Linken Rand setzen
                    ppt.ActiveWindow.Selection.ShapeRange(i).Left = 0

                End If
                ' This test runs after the width step, so a shape too large in both directions
                ' gets both clamps.
                If ppt.ActiveWindow.Selection.ShapeRange(i).Height > (ppt.ActivePresentation.SlideMaster.Height) Then
                    '### Höhe skalieren
                    ppt.ActiveWindow.Selection.ShapeRange(i).Height = (ppt.ActivePresentation.SlideMaster.Height)
                    '### oberen Rand setzen
                    ppt.ActiveWindow.Selection.ShapeRange(i).Top = 0


                End If
            ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Width <= (ppt.ActivePresentation.SlideMaster.Width) Or _
                   ppt.ActiveWindow.Selection.ShapeRange(i).Height <= (ppt.ActivePresentation.SlideMaster.Height) Then


                ' Otherwise the shape snaps to the content area (CD_hoehe 400, CD_breite 880 in
                ' the example). A 500 x 450 shape gets height 400 at Top 100. A 900 x 200 shape
                ' gets width 880 at Left 40. A 500 x 200 shape becomes 880 x 400 at (40, 100).
                If ppt.ActiveWindow.Selection.ShapeRange(i).Height > CD_hoehe And ppt.ActiveWindow.Selection.ShapeRange(i).Width < CD_breite Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Height = CD_hoehe
                    ppt.ActiveWindow.Selection.ShapeRange(i).Top = CD_abstand_oben
                ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Width > CD_breite And ppt.ActiveWindow.Selection.ShapeRange(i).Height < CD_hoehe Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Width = CD_breite
                    ppt.ActiveWindow.Selection.ShapeRange(i).Left = CD_rand_links
                ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Width > CD_breite And ppt.ActiveWindow.Selection.ShapeRange(i).Height > CD_hoehe Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Height = CD_hoehe
                    ppt.ActiveWindow.Selection.ShapeRange(i).Top = CD_abstand_oben
                    ppt.ActiveWindow.Selection.ShapeRange(i).Width = CD_breite
                    ppt.ActiveWindow.Selection.ShapeRange(i).Left = CD_rand_links
                ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Height < CD_hoehe And ppt.ActiveWindow.Selection.ShapeRange(i).Width > CD_breite Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Height = CD_hoehe
                    ppt.ActiveWindow.Selection.ShapeRange(i).Top = CD_abstand_oben
                ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Width < CD_breite And ppt.ActiveWindow.Selection.ShapeRange(i).Height > CD_hoehe Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Width = CD_breite
                    ppt.ActiveWindow.Selection.ShapeRange(i).Left = CD_rand_links
                ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).Width < CD_breite And ppt.ActiveWindow.Selection.ShapeRange(i).Height < CD_hoehe Then
                    ppt.ActiveWindow.Selection.ShapeRange(i).Height = CD_hoehe
                    ppt.ActiveWindow.Selection.ShapeRange(i).Top = CD_abstand_oben
                    ppt.ActiveWindow.Selection.ShapeRange(i).Width = CD_breite
                    ppt.ActiveWindow.Selection.ShapeRange(i).Left = CD_rand_links
                Else
                    ' Reached when a side equals the content size exactly, which is what an
                    ' earlier click leaves behind. That side is widened to the full master and
                    ' moved to 0. Example: 880 x 400 becomes 960 x 540 at (0, 0). A shape of 880 x
                    ' 200 only gets width 960 at Left 0. Comparisons are exact, so a size off by a
                    ' fraction matches no branch and is left unchanged.
                    If ppt.ActiveWindow.Selection.ShapeRange(i).Height = CD_hoehe Then
                        ppt.ActiveWindow.Selection.ShapeRange(i).Height = ppt.ActivePresentation.SlideMaster.Height
                        ppt.ActiveWindow.Selection.ShapeRange(i).Top = 0
                    End If

                    If ppt.ActiveWindow.Selection.ShapeRange(i).Width = CD_breite Then
                        ppt.ActiveWindow.Selection.ShapeRange(i).Width = ppt.ActivePresentation.SlideMaster.Width
                        ppt.ActiveWindow.Selection.ShapeRange(i).Left = 0

                    End If
                End If
            End If

        Next

    End Sub
#End Region


#Region "Ribbon-Elemente_5"

    '*******************************************************************************
    '*********** Callbacks for ToggleButton "tglbtn_Raster" in the Ribbon **********
    '*******************************************************************************
    Sub tglbtn_Raster_Click(ByVal control As Microsoft.Office.Core.IRibbonControl, ByVal pressed As Boolean)

        ' The pressed value is not passed on. Raster_update decides between adding and removing
        ' solely from the presentation's FC_raster tag.
        Raster_update()

    End Sub
    Sub Raster_update()

        ' Toggles a dashed light-blue grid of 10 horizontal and 12 vertical lines on the slide
        ' master of every design. Lines are found again only by their shape names, and the
        ' FC_raster tag records that they were added. A second call therefore removes what the
        ' first one drew.
        If localSettings.Default.debugmeldungen = True Then MsgBox("Raster_update gestartet")

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' In test mode the grid is left as it is.
        If localSettings.Default.test_GeschAns_aktiv = True Then Exit Sub

        If localSettings.Default.debugmeldungen = True Then MsgBox("ProtectedView wurde überprüft!")

        ' CD_rand_rechts and CD_rand_unten here are the right and bottom coordinates of the
        ' content area, computed as master size minus margin.
        Dim CD_abstand_oben, CD_rand_links, CD_rand_unten, CD_rand_rechts As Integer
        Dim CD_breite_nutzbar, CD_hoehe_nutzbar As Integer
        Dim i As Integer

        On Error GoTo Fehler

        '##### Überprüft ob eine Presentation geöffnet ist und ob der Ansichtsmodus auf Standard gestellt ist
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' Outside normal view the method returns without the prompt used at Fehler.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
            Exit Sub
        End If

        '##### Überprüft ob eine Folie geöffnet ist
        On Error Resume Next

        ' Reading ActiveSlide.Shapes.Count probes for an active slide while Resume Next is on. On
        ' Error GoTo 0 afterwards switches trapping off for the tag checks that follow.
        If IsError(ActiveSlide.Shapes.Count) Then
            GoTo Fehler
        End If

        On Error GoTo 0

        '##### Überprüft ob es sich um eine anonymisierte Präsentation handelt

        If (ppt.ActivePresentation.Tags.Item("FC_Anonymized")) = "an" Then
            ' When the FC_Anonymized tag is "an", the method only warns. Execution continues, and
            ' the grid is still toggled below.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Masterelemente sind durch die Reisefunktion ausgeblendet. Daher kann keine Raster angezeigt werden.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Masterelements are hidden by the travel button. Therefor no grid can be displayed.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        End If

        Dim linienfarbe As Color
        ' shape_name is sized by number_of_lines, giving indexes 0 to 35. Only 1 to 25 are filled,
        ' and index 0 stays unused.
        Dim number_of_lines As Integer = 35
        Dim weight As Integer
        Dim shape_name(number_of_lines) As String
        Dim masterindex As Integer

        linienfarbe = System.Drawing.Color.LightSkyBlue


        ' Uses the same setting_chosen rule as btn_FitScreen_Click. With no match, every value
        ' stays 0, the usable size is 0 and all lines are drawn at the origin.
        If localSettings.Default.setting_chosen = "CD" Then
            CD_abstand_oben = globalSettings.Default.rasterabstand_oben
            CD_rand_links = globalSettings.Default.rasterrand_links

            ' Example: a 960 x 540 master with left 40, right 40, top 100 and bottom 40 gives
            ' CD_rand_rechts 920, CD_rand_unten 500 and CD_hoehe_nutzbar 400.
            CD_rand_rechts = ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.rasterrand_rechts
            CD_rand_unten = ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.rasterrand_unten
            CD_hoehe_nutzbar = CD_rand_unten - CD_abstand_oben
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            CD_abstand_oben = customSettings.Default.rasterabstand_oben
            CD_rand_links = customSettings.Default.rasterrand_links

            CD_rand_rechts = ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.rasterrand_rechts
            CD_rand_unten = ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.rasterrand_unten
            CD_hoehe_nutzbar = CD_rand_unten - CD_abstand_oben
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            CD_abstand_oben = globalSettings.Default.rasterabstand_oben
            CD_rand_links = globalSettings.Default.rasterrand_links

            CD_rand_rechts = ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.rasterrand_rechts
            CD_rand_unten = ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.rasterrand_unten
            CD_hoehe_nutzbar = CD_rand_unten - CD_abstand_oben
        End If

        ' Usable width is the span between the left margin and the right coordinate, 880 in the
        ' example.
        CD_breite_nutzbar = CD_rand_rechts - CD_rand_links


        '###Errechnen der Abstände der Linien
        Dim Abstand_hoehe As Integer
        Dim Abstand_breite As Integer

        ' The / operator yields a Double, which is rounded when stored in an Integer: 880 / 11
        ' gives 80, and 400 / 9 = 44.44 gives 44. Eleven columns need ten inner vertical lines,
        ' and nine rows need eight inner horizontal ones. The outer lines sit exactly on the
        ' margins, so rounding only changes the last row or column. In the example the rows start
        ' at 100, 144, ..., 452 and the bottom line is at 500.
        Abstand_breite = CD_breite_nutzbar / 11
        Abstand_hoehe = CD_hoehe_nutzbar / 9

        'Festlegen der Liniendicke
        weight = 0

        '### Shape-Namen der gesetzten Linen
        shape_name(1) = "FC_h_oben"
        ' Names 1 to 11 are for the horizontal lines from top to bottom, and names 12 to 25 for
        ' the vertical lines from left to right. Removal matches only these names, so changing a
        ' name here leaves lines drawn under the old name on existing masters.
        shape_name(2) = "FC_h1"
        shape_name(3) = "FC_h2"
        shape_name(4) = "FC_h3"
        shape_name(5) = "FC_h4"
        shape_name(6) = "FC_h5"
        shape_name(7) = "FC_h6"
        shape_name(8) = "FC_h7"
        shape_name(9) = "FC_h8"
        shape_name(10) = "FC_h9"
        shape_name(11) = "FC_h_unten"
        shape_name(12) = "FC_v_links"
        shape_name(13) = "FC_v1"
        shape_name(14) = "FC_v2"
        shape_name(15) = "FC_v3"
        shape_name(16) = "FC_v4"
        shape_name(17) = "FC_v5"
        shape_name(18) = "FC_v6"
        shape_name(19) = "FC_v7"
        shape_name(20) = "FC_v8"
        shape_name(21) = "FC_v9"
        shape_name(22) = "FC_v10"
        shape_name(23) = "FC_v11"
        shape_name(24) = "FC_v12"
        shape_name(25) = "FC_v_rechts"

        masterindex = ActiveSlide.SlideIndex


        '####Überprüft ob auf die Seiten bereits Raster angwendet wurden. Falls ja wird es entfernt, falls nicht werden dahingehende Raster hinzugefügt
        If (ppt.ActivePresentation.Tags.Item("FC_raster")) = "an" Then
            '###Rasterpunkte entfernen
            Dim TempShape As Object
            ' Removal walks each design's master from the last shape to the first, because a
            ' delete shifts later indexes down. A forward loop would skip the shape after each
            ' deleted one.
            Dim wert As Integer
            Dim k As Integer


            ' Errors are ignored during removal, so a shape that cannot be read or deleted stays
            ' in place. The FC_raster tag is still removed afterwards.
            On Error Resume Next
            For wert = 1 To ppt.ActivePresentation.Designs.Count
                For k = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.Count To 1 Step -1
                    TempShape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes(k)
                    ' Compares against the first 25 names. Exit For stops right after a delete, so
                    ' the deleted TempShape is not read again.
                    For i = 1 To 25
                        On Error Resume Next
                        If TempShape.Name = shape_name(i) Then
                            TempShape.Delete()
                            Exit For
                        End If
                    Next

                Next
            Next

            '####Markierung "Linien gesetzt" entfernen
            ppt.ActivePresentation.Tags.Delete("FC_raster")


            '####-Aktualisieren der Ansicht (Workaround)
            'View auf Herausgeber
            If ppt.Version = "12.0" Then
                ' Only when ppt.Version is exactly "12.0" does the window switch to slide sorter
                ' and back to normal, so the master changes are redrawn.
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
                'View Auf Standard
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
            End If


        Else
            Dim wert As Integer
            ' Lines go onto the master of each design. The FC_raster tag is added inside this
            ' loop, so it is written once per design with the same value.
            For wert = 1 To ppt.ActivePresentation.Designs.Count

                ppt.ActivePresentation.Tags.Add("FC_raster", "an")
                '###Neue Rasterpunkte setzen
                Dim Shape As PowerPoint.Shape
                Dim Shapeline As PowerPoint.LineFormat


                ' Resume Next stays active for the rest of the method. A failing AddLine or
                ' property set skips only that step, and drawing continues with the next line.
                On Error Resume Next
                ' AddLine takes start x, start y, end x and end y in points. This first line is
                ' the top edge at CD_abstand_oben, running from the left margin to the right
                ' coordinate.
                Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_links, CD_abstand_oben, CD_rand_rechts, CD_abstand_oben)
                Shape.Name = shape_name(1)
                Shapeline = Shape.Line
                Shapeline.Weight = weight
                Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                Shapeline.Visible = msoTrue
                ' ColorTranslator.ToOle turns the color into the OLE color integer that
                ' ForeColor.RGB expects.
                Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                ' Both references are cleared before the next AddLine. If that call fails, the
                ' following Name and Line assignments then fail too, instead of renaming or
                ' restyling the previous line.
                Shapeline = Nothing
                Shape = Nothing

                For i = 1 To 8
                    ' Inner horizontal line i sits at CD_abstand_oben + Abstand_hoehe * i and
                    ' takes name index 1 + i, which gives FC_h1 to FC_h8.
                    Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_links, CD_abstand_oben + Abstand_hoehe * i, CD_rand_rechts, CD_abstand_oben + Abstand_hoehe * i)
                    Shape.Name = shape_name(1 + i)
                    Shapeline = Shape.Line
                    Shapeline.Weight = weight
                    Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                    Shapeline.Visible = msoTrue
                    Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                    Shapeline = Nothing
                    Shape = Nothing
                Next


                '### Schreibt Linie unten
                Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_links, CD_rand_unten, CD_rand_rechts, CD_rand_unten)
                ' The bottom line uses the exact CD_rand_unten rather than a multiple of the
                ' spacing, so the last row takes up any rounding remainder, 48 points in the
                ' example.
                Shape.Name = shape_name(11)
                Shapeline = Shape.Line
                Shapeline.Weight = weight
                Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                Shapeline.Visible = msoTrue
                Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                Shapeline = Nothing
                Shape = Nothing


                ' The left edge runs from the top offset down to the bottom coordinate.
                Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_links, CD_abstand_oben, CD_rand_links, CD_rand_unten)
                Shape.Name = shape_name(12)
                Shapeline = Shape.Line
                Shapeline.Weight = weight
                Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                Shapeline.Visible = msoTrue
                Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                Shapeline = Nothing
                Shape = Nothing

                For i = 1 To 10
                    ' Inner vertical line i sits at CD_rand_links + Abstand_breite * i and is
                    ' named shape_name(12 + i), FC_v1 to FC_v10. With the example spacing of 80,
                    ' the lines lie at 120, 200, ..., 840.
                    Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_links + Abstand_breite * i, CD_abstand_oben, CD_rand_links + Abstand_breite * i, CD_rand_unten)
                    Shape.Name = shape_name(12 + i)
                    Shapeline = Shape.Line
                    Shapeline.Weight = weight
                    Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                    Shapeline.Visible = msoTrue
                    Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                    Shapeline = Nothing
                    Shape = Nothing
                Next


                '### Schreibt Linie rechts
                Shape = ppt.ActivePresentation.Designs(wert).SlideMaster.Shapes.AddLine(CD_rand_rechts, CD_abstand_oben, CD_rand_rechts, CD_rand_unten)
                ' The right edge is at CD_rand_rechts, 920 in the example. That last column is
                ' exactly 80 wide here but may differ for other sizes after rounding.
                Shape.Name = shape_name(25)
                Shapeline = Shape.Line
                Shapeline.Weight = weight
                Shapeline.DashStyle = MsoLineDashStyle.msoLineDash
                Shapeline.Visible = msoTrue
                Shapeline.ForeColor.RGB = ColorTranslator.ToOle(linienfarbe)
                Shapeline = Nothing
                Shape = Nothing

            Next


            '#####################Workaround bis der Postition ist, dass master sofort aktualisiert wird    
            'View auf Herausgeber
            If ppt.Version = "12.0" Then
                ' Same view switch as in the removal branch, limited to ppt.Version "12.0", so the
                ' new master lines show at once.
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
                'View Auf Standard
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal

            End If

        End If

        ' A normal run must leave before Fehler, otherwise the view prompt would appear after
        ' every successful toggle.
        Exit Sub

Fehler:
        ' Reached through On Error GoTo Fehler or through the explicit jump after the ActiveSlide
        ' probe. It asks the user to select a slide in normal view, again only for the Sprache
        ' values "DE" and "EN".
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

    End Sub
#End Region

End Class
