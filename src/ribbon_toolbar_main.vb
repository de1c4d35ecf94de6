' Adds ribbon button handlers to the partial Ribbon class for PowerPoint text selection and bullet
' formatting. btn_Textauswahl_Click collects the names of text shapes on the current slide into an
' array and selects them together. With nothing selected it takes all text shapes; with one text
' shape selected it takes those whose font colour matches. Both bullet buttons read their symbol,
' colour, font and image from the settings group named by localSettings.Default.setting_chosen and
' pass them to AZeichen. Every handler first calls licence_ok and stops after ablaufinfo when it
' fails.
Imports System.IO.IsolatedStorage
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports System.Drawing
'https://docs.microsoft.com/en-us/previous-versions/office/developer/powerpoint-2003/aa188704(v=office.11)?redirectedfrom=MSDN#ribbon-xml
'http://www.microsoft.com/en-us/download/details.aspx?id=21828

Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements IRibbonExtensibility


#Region "Text"




#End Region


#Region "Aufzaehlung"
    ''' <summary>
    ''' A failed licence check ends the handler before PowerPoint is touched.
    ''' </summary>
    Public Sub btn_Textauswahl_Click(control As IRibbonControl)
    If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        Dim PPApp As PowerPoint.Application
        PPApp = New PowerPoint.Application
        ' The array has 1001 slots (indices 0 to 1000), and Texte caps the scan at 1000 shapes.
        ' The collected count z2 never exceeds the number of shapes scanned, so the writes stay in
        ' bounds.
        Dim gleiche_zeichenliste(1000) As String    ' Arraygröße beeinflusst die Dimension der Nachricht, wie viele Texte max. ausgewählt werden können
        Dim Texte As Integer = 1000
        '###############################################################################################################################################
        'Selektion und Markierung
        '###############################################################################################################################################
        If PPApp.Presentations.Count = 0 Then

            ' Messages appear only when Sprache is "DE" or "EN". Any other value shows nothing and
            ' still exits.
            If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            If localSettings.Default.Sprache = "EN" Then : MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            Exit Sub
        End If

        ' Until handling is changed further down, any runtime error here, such as a window without
        ' a slide selection, jumps to L1 and shows the "select a slide in standard view" message.
        On Error GoTo L1


        'wenn Folienmaster, dann gleich raus hier
        If PPApp.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideMaster Then
        Else

            ' Wenn Foliensortierung, dann gleich raus hier
            If PPApp.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then
                ' Slide sorter view jumps to L1 explicitly. Slide master view leaves the outer If
                ' branch empty and falls through to L1 as well.
                GoTo L1
            End If

            ' z2 counts the collected names. shape_sel_tf_nr is a 1-based index into Shapes,
            ' advanced once per For Each pass alongside oShape.
            Dim i, x, z2, shape_sel_tf_nr As Integer
            z2 = 0
            shape_sel_tf_nr = 1



            'jede Grafik kriegt einen Namen. Das muss sein, um bei mehreren gleichen Anfangszeichen bei der Selektion einen Unterschied zu machen
            For i = 1 To PPApp.ActiveWindow.Selection.SlideRange.Shapes.Count
                ' Shapes.Range selects by name, so duplicate names must become distinct first. For
                ' example, if shapes 1 and 3 are both named "Textfeld 5" with different Ids, shape
                ' 3 is renamed to "Textfeld 53".
                For x = 2 To PPApp.ActiveWindow.Selection.SlideRange.Shapes.Count
                    If PPApp.ActiveWindow.Selection.SlideRange.Shapes(i).Name = PPApp.ActiveWindow.Selection.SlideRange.Shapes(x).Name And PPApp.ActiveWindow.Selection.SlideRange.Shapes(i).Id <> PPApp.ActiveWindow.Selection.SlideRange.Shapes(x).Id Then
                        PPApp.ActiveWindow.Selection.SlideRange.Shapes(x).Name = PPApp.ActiveWindow.Selection.SlideRange.Shapes(x).Name & x
                    End If
                Next
            Next

            ' With errors ignored, reading ShapeRange(1) when nothing is selected raises an error
            ' and leaves objShape as Nothing. That is how the no-selection case is detected.
            On Error Resume Next
            Dim objShape As Object = PPApp.ActiveWindow.Selection.ShapeRange(1)
            If objShape Is Nothing Then
                ' wenn objShape nothing ist, dann Folie hat keine shapeRange
                ' Selektion, wenn nichts ausgewählt ist
                For Each oShape In PPApp.ActiveWindow.Selection.SlideRange.Shapes
                    ' Check to see if the shape is a text box
                    If PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).HasTextFrame AndAlso PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).TextFrame.HasText = MsoTriState.msoTrue Then
                        MsgBox(PPApp.ActiveWindow.Selection.ShapeRange(shape_sel_tf_nr).Name)
                        'Textfäler in denen der gleiche Text vorkommt nicht selektieren
                        If Left(PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name, 20) <> "Fußzeilenplatzhalter" Then
                            If Left(PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name, 24) <> "Foliennummernplatzhalter" Then
                                gleiche_zeichenliste(z2) = PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name
                                z2 = z2 + 1
                            End If
                        End If
                    End If
                    ' The counter advances for every shape, text or not, so the 1000 limit applies
                    ' to the shapes scanned rather than to the names collected.
                    shape_sel_tf_nr = shape_sel_tf_nr + 1
                    'maximale Anzahl  selektierter Texte mit Textarray
                    If shape_sel_tf_nr > Texte Then
                        If localSettings.Default.Sprache = "DE" Then : MsgBox("Zuviele Textfelder gefunden.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                        If localSettings.Default.Sprache = "EN" Then : MsgBox("Found too many texts.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                        Exit Sub

                    End If
                Next
                ' This restores normal error handling after the no-selection scan.
                On Error GoTo 0
            ElseIf Not (objShape) Then

                On Error Resume Next

                ' GroupItems.Count raises an error for a shape that is not a group. Under Resume
                ' Next, execution then continues inside the If body, so Err.Number = 0 ensures
                ' only a real group jumps to L3.
                If (objShape.GroupItems.Count > 0) Then
                    If Err.Number = 0 Then


                        'Check to see if the Shape is part of a Group
                        ' A Group is selected, get into the Group
                        ' definitiv nichts machen, weil gruppiert!
                        GoTo L3
                    End If
                End If
                On Error GoTo 0

                'wenn Fuß oder Nummern, dann gleich auschecken
                If Left(PPApp.ActiveWindow.Selection.ShapeRange(1).Name, 20) = "Fußzeilenplatzhalter" Then GoTo L2 'wenn Fußzeile
                If Left(PPApp.ActiveWindow.Selection.ShapeRange(1).Name, 24) = "Foliennummernplatzhalter" Then GoTo L2 'wenn Foliennummerierung

                ' Colour matching needs exactly one selected shape that contains text. Anything
                ' else, including a multi-shape selection, goes to L3.
                If PPApp.ActiveWindow.Selection.ShapeRange(1).TextFrame.HasText = MsoTriState.msoTrue And PPApp.ActiveWindow.Selection.ShapeRange.Count = 1 Then

                    'Selektion nur für Texte auf der Folie mit gleicher Farbe wie die selektierte
                    For Each oShape In PPApp.ActiveWindow.Selection.SlideRange.Shapes
                        ' Each shape's whole-text colour is compared with the selected shape's
                        ' whole-text colour by RGB value. The selected shape matches itself and so
                        ' is always included.
                        If PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).HasTextFrame Then
                            ' Check to see if the shape is a text box
                            If (PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).TextFrame.HasText = MsoTriState.msoTrue) And
                            (PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).TextFrame.TextRange.Font.Color.RGB =
                            PPApp.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.RGB) Then
                                'Textfäler in denen der gleiche Text vorkommt nicht selektieren
                                If Left(PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name, 20) <> "Fußzeilenplatzhalter" Then
                                    If Left(PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name, 24) <> "Foliennummernplatzhalter" Then


                                        ' Names are stored in scan order from index 0. The ReDim
                                        ' below trims the array to exactly z2 entries.
                                        gleiche_zeichenliste(z2) = PPApp.ActiveWindow.Selection.SlideRange.Shapes(shape_sel_tf_nr).Name
                                        z2 = z2 + 1
                                    End If
                                End If
                            End If

                        End If

                        shape_sel_tf_nr = shape_sel_tf_nr + 1
                        'maximale Anzahl  selektierter Texte mit Textarray
                        If shape_sel_tf_nr > Texte Then
                            If localSettings.Default.Sprache = "DE" Then : MsgBox("Zuviele Textfelder gefunden.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                            If localSettings.Default.Sprache = "EN" Then : MsgBox("Found too many texts.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                            Exit Sub

                        End If
                    Next

                Else
                    GoTo L3
                End If
            End If

            'If z2 then wird nur ausgeführt, wenn überhaupt Elemente im Array "gleich_zeichenliste" gefüllt sind 
            If z2 > 0 Then
                ' Only the z2 collected names were filled, so the empty slots are cut off. Passing
                ' msoTrue replaces the current selection instead of adding to it.
                ReDim Preserve gleiche_zeichenliste(z2 - 1)
                PPApp.ActiveWindow.Selection.SlideRange.Shapes.Range(gleiche_zeichenliste).Select(MsoTriState.msoTrue)
            ElseIf z2 = 0 Then
                ' Reaching this branch means the scan found no eligible text shape, for example a
                ' slide holding only placeholders or pictures.
                If localSettings.Default.Sprache = "DE" Then : MsgBox("Keinen Text gefunden.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                If localSettings.Default.Sprache = "EN" Then : MsgBox("No text found", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If

            End If

            ' This exit keeps the successful path from running into the error labels below.
            Exit Sub

        End If

' L1 is reached from slide sorter view, slide master view, and any error raised while GoTo L1
' handling was active.
L1:


        If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If

        Exit Sub
' L2 is reached only when the selected shape's name starts with one of the two placeholder
' prefixes.
L2:
        If localSettings.Default.Sprache = "DE" Then : MsgBox("Diese Funktion ist für Fußzeilen unzulässig.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        If localSettings.Default.Sprache = "EN" Then : MsgBox("This function is not valid for footers.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        Exit Sub
' L3 is reached for a selected group, or for a selection that is not a single shape with text.
L3:
        If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte ein Objekt mit Text auswählen (keine Gruppierungen), um gleichfarbigen Text zu selektieren oder nichts auswählen, um alle Textfelder zu selektieren.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select an object with text to select all text with same color. Select nothing to select all text.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If

    End Sub


    ''' <summary>
    ''' This applies the main-level bullet. The shape formatting itself happens in AZeichen, which
    ''' receives the values resolved here.
    ''' </summary>
    Public Sub btn_aufzaehl1_click(control As IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
            Return
        End If

        ' The declarations preload the globalSettings values. If setting_chosen matches none of
        ' the three branches, these values are used with imageSwitch left False.
        Dim chorus As String = globalSettings.Default.Aufz_haupt_zeichen
        Dim color As Color = globalSettings.Default.Aufz_haupt_farbe()
        Dim font As String = globalSettings.Default.Aufz_haupt_font.Name
        Dim image As String = globalSettings.Default.Aufz_haupt_image
        Dim imageSwitch As Boolean = False

        ' "CD" and "Present" read the same globalSettings values. Only "Custom" reads
        ' customSettings.
        If localSettings.Default.setting_chosen = "CD" Then                                 'CD varianten
            chorus = globalSettings.Default.Aufz_haupt_zeichen
            color = globalSettings.Default.Aufz_haupt_farbe()
            font = globalSettings.Default.Aufz_haupt_font.Name
            image = globalSettings.Default.Aufz_haupt_image
            ' The image switch is copied from settings only when an image is set. The image value
            ' "Empty" forces it off, whatever the stored switch says.
            If globalSettings.Default.Aufz_haupt_image <> "" Then imageSwitch = globalSettings.Default.Aufz_haupt_imageSwitch
            If globalSettings.Default.Aufz_haupt_image = "Empty" Then imageSwitch = False
        ElseIf localSettings.Default.setting_chosen = "Custom" Then                            'Customsettings
            chorus = customSettings.Default.Aufz_haupt_zeichen
            color = customSettings.Default.Aufz_haupt_farbe()
            font = customSettings.Default.Aufz_haupt_font.Name
            image = customSettings.Default.Aufz_haupt_image
            If customSettings.Default.Aufz_haupt_image <> "" Then imageSwitch = customSettings.Default.Aufz_haupt_imageSwitch
            If customSettings.Default.Aufz_haupt_image = "Empty" Then imageSwitch = False
        ElseIf localSettings.Default.setting_chosen = "Present" Then                             'present
            chorus = globalSettings.Default.Aufz_haupt_zeichen
            color = globalSettings.Default.Aufz_haupt_farbe()
            font = globalSettings.Default.Aufz_haupt_font.Name
            image = globalSettings.Default.Aufz_haupt_image
            If globalSettings.Default.Aufz_haupt_image <> "" Then imageSwitch = globalSettings.Default.Aufz_haupt_imageSwitch
            If globalSettings.Default.Aufz_haupt_image = "Empty" Then imageSwitch = False
        End If

        ' Main-level and sub-level bullets pass the same constants except the last one, which is
        ' 22.5 here and 45.0 for the sub level.
        AZeichen(chorus, color, font, image, imageSwitch, True, -22.5!, 22.5!)

    End Sub

    ''' <summary>
    ''' This mirrors btn_aufzaehl1_click but reads the Aufz_sub settings and passes 45.0 as the last
    ''' AZeichen argument.
    ''' </summary>
    Public Sub btn_aufzaehl2_click(control As IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
            Return
        End If

        Dim chorus As String = globalSettings.Default.Aufz_sub_zeichen
        Dim color As Color = globalSettings.Default.Aufz_sub_farbe()
        Dim font As String = globalSettings.Default.Aufz_sub_font.Name
        Dim image As String = globalSettings.Default.Aufz_sub_image
        Dim imageSwitch As Boolean = False
        If localSettings.Default.setting_chosen = "CD" Then                                 'CD varianten
            chorus = globalSettings.Default.Aufz_sub_zeichen
            color = globalSettings.Default.Aufz_sub_farbe()
            font = globalSettings.Default.Aufz_sub_font.Name
            image = globalSettings.Default.Aufz_sub_image
            ' This follows the same image rule as the main level: the switch is taken only when an
            ' image is set, and the value "Empty" turns it off.
            If globalSettings.Default.Aufz_sub_image <> "" Then imageSwitch = globalSettings.Default.Aufz_sub_imageSwitch
            If globalSettings.Default.Aufz_sub_image = "Empty" Then imageSwitch = False
        ElseIf localSettings.Default.setting_chosen = "Custom" Then                         'Customsettings
            chorus = customSettings.Default.Aufz_sub_zeichen
            color = customSettings.Default.Aufz_sub_farbe()
            font = customSettings.Default.Aufz_sub_font.Name
            image = customSettings.Default.Aufz_sub_image
            If customSettings.Default.Aufz_sub_image <> "" Then imageSwitch = customSettings.Default.Aufz_sub_imageSwitch
            If customSettings.Default.Aufz_sub_image = "Empty" Then imageSwitch = False
        ElseIf localSettings.Default.setting_chosen = "Present" Then                        'present
            chorus = globalSettings.Default.Aufz_sub_zeichen
            color = globalSettings.Default.Aufz_sub_farbe()
            font = globalSettings.Default.Aufz_sub_font.Name
            image = globalSettings.Default.Aufz_sub_image
            If globalSettings.Default.Aufz_sub_image <> "" Then imageSwitch = globalSettings.Default.Aufz_sub_imageSwitch
            If globalSettings.Default.Aufz_sub_image = "Empty" Then imageSwitch = False
        End If

        ' The resolved sub-level values go to AZeichen. Its fixed arguments are the same as the
        ' main level's except for 45.0.
        AZeichen(chorus, color, font, image, imageSwitch, True, -22.5!, 45.0!)

    End Sub
#End Region


End Class
