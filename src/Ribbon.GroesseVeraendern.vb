' Implements two PowerPoint ribbon commands that act on the shapes selected in the active window.
' One swaps the top-left positions of exactly two shapes. The other scales the selection up or
' down by a fixed 5 percent step. Both handlers first pass the licence check, then confirm that a
' presentation is open and that shapes are selected, and report problems in German or English
' according to localSettings. The enlarge and shrink buttons share Groessenaenderung. For a
' multi-shape selection it scales sizes and positions about the selection's top-left corner.
' Around that scaling it detaches connectors attached at only one end, either selected ones or
' unselected ones ending on a selected shape, and afterwards reattaches them to the same shapes
' and connection sites.
Imports System.Runtime.InteropServices
Imports System.Linq
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports PP = Microsoft.Office.Interop.PowerPoint
Imports System.text

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "Tausch"

    ''' <summary>
    ''' Swaps the Left/Top values of two selected shapes; width and height stay as they are, so
    ''' shapes of different size trade top-left corners, not centres.
    ''' </summary>
    Public Sub btn_Tausch_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then 'Abfrage, ob Lizenz gültig ist, falls nicht -> Soft-Block
            ablaufinfo()
            Exit Sub
        End If


        ' All later reads go through this Application's ActiveWindow, so the command works on
        ' whatever window and selection PowerPoint currently has active.
        Dim App As PP.Application = New PP.Application


        'Überprüfen ob Präsentation geöffnet

        If App.Presentations.Count = 0 Then

            ' Messages depend on the Sprache setting: only "DE" and "EN" produce text, and any
            ' other value shows nothing and simply falls through.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                Exit Sub
            End If

        Else

            'Überprûfen ob Folie geöffnet ist

            If App.ActiveWindow.Selection.Type = PP.PpSelectionType.ppSelectionShapes Then

                ' Declared without a type, so the four temporaries hold the late-bound position
                ' values as Object.
                Dim Tmp1, Tmp2, Tmp3, Tmp4

                ' Exactly two shapes are required; for one or three or more, the message branch
                ' runs. Example: shape 1 at (10, 20) and shape 2 at (100, 50) end up at (100, 50)
                ' and (10, 20).
                If App.ActiveWindow.Selection.ShapeRange.Count = 2 Then

                    Tmp1 = App.ActiveWindow.Selection.ShapeRange(1).Left
                    Tmp2 = App.ActiveWindow.Selection.ShapeRange(1).Top
                    Tmp3 = App.ActiveWindow.Selection.ShapeRange(2).Left
                    Tmp4 = App.ActiveWindow.Selection.ShapeRange(2).Top

                    ' All four values were read into temporaries before any write, so neither
                    ' shape's original position is lost when the other is moved.
                    App.ActiveWindow.Selection.ShapeRange(1).Left = Tmp3
                    App.ActiveWindow.Selection.ShapeRange(1).Top = Tmp4
                    App.ActiveWindow.Selection.ShapeRange(2).Left = Tmp1
                    App.ActiveWindow.Selection.ShapeRange(2).Top = Tmp2
                Else
                    If localSettings.Default.Sprache = "DE" Then
                        MsgBox("Bitte markieren Sie 2 Objekte!", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                    End If
                    If localSettings.Default.Sprache = "EN" Then
                        MsgBox("Please select 2 objects", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                        Exit Sub
                    End If
                End If
            Else
                ' Reached when the selection is not shapes, for example text inside a box or a
                ' slide in the thumbnail pane; it shows the same two-object hint.
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte markieren Sie 2 Objekte!", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select 2 objects", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                End If
            End If
        End If
    End Sub
#End Region

#Region "Größe verändern"

    ''' <summary>
    ''' Typ 1 selects the factor 1.05 in Groessenaenderung.
    ''' </summary>
    Public Sub btn_Vergroessern_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        Call Groessenaenderung(1)
    End Sub


    ''' <summary>
    ''' Typ 2 selects the factor 100/105, the exact inverse of 1.05, so enlarging and then shrinking
    ''' returns to the original size.
    ''' </summary>
    Public Sub btn_Verkleinern_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        Call Groessenaenderung(2)
    End Sub


    ''' <summary>
    ''' Typ picks the scale factor, and any value other than 1 or 2 leaves it at 1. The steps are:
    ''' validate the state, switch text to shrink-on-overflow, detach one-ended connectors, scale
    ''' shapes, then scale selected connectors and reattach both groups. A single selected shape is
    ''' only resized in place.
    ''' </summary>
    Public Sub Groessenaenderung(ByVal Typ As Integer)

        If licence_ok() = False Then 'Abfrage, ob Lizenz gültig ist, falls nicht -> Soft-Block
            ablaufinfo()
            Exit Sub
        End If

        Dim App As PP.Application = New PP.Application
        ' Untyped i serves first as the For Each shape variable and later as an integer loop
        ' counter for slide and selection positions.
        Dim i

        'Überprüfen ob Präsentation geöffnet
        If App.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
            End If

        Else

            'Überprûfen ob Objekt(e) markiert ist (sind)
            If App.ActiveWindow.Selection.Type = PP.PpSelectionType.ppSelectionShapes Then

                Dim Selection As PP.Selection
                Selection = App.ActiveWindow.Selection
            Else
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte selektieren Sie mindestens ein Objekt!", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select at least one object!", MsgBoxStyle.Exclamation, BrasaVio.Ribbon.TOOLBARNAME)
                End If
                ' Leaving here keeps all later ShapeRange access from running on a non-shape
                ' selection.
                Exit Sub
            End If

            ' With text fitted to the shape, setting Height and Width below is not overridden by
            ' text that would otherwise grow or shrink the box.
            For Each i In App.ActiveWindow.Selection.ShapeRange
                If i.HasTextFrame = True Then
                    i.TextFrame2.AutoSize = Microsoft.Office.Core.MsoAutoSize.msoAutoSizeTextToFitShape  'TextFit für Textfelder im QShape, um Fehler beim Ändern der Größe zu verhindern
                End If
                ' Reading GroupItems raises an error for shapes that are not groups; from here
                ' until On Error GoTo 0, those errors and any others in the loop are skipped.
                On Error Resume Next
                For Each l In i.GroupItems
                    If l.HasTextFrame = True Then
                        l.TextFrame2.AutoSize = Microsoft.Office.Core.MsoAutoSize.msoAutoSizeTextToFitShape  'TextFit für Textfelder in der Gruppe, um Fehler beim Ändern der Größe zu verhindern
                    End If
                Next
            Next
            ' Restores normal error handling so that failures in the scaling code below surface
            ' instead of being skipped.
            On Error GoTo 0

            'Proportionen festlegen
            Dim Prozentuale_Groessenaenderung As Double

            ' Stays 1 for any Typ other than 1 or 2, so the later assignments then write the same
            ' sizes back.
            Prozentuale_Groessenaenderung = 1   'Initialisieren

            If Typ = 2 Then
                Prozentuale_Groessenaenderung = 100 / 105
            End If
            If Typ = 1 Then Prozentuale_Groessenaenderung = 1.05


            'Hier fängt der Quarksteuerungscode an
            Dim alleShapeIds(1000) As Integer
            Dim Zaehler As Integer
            Dim ShapeIdClosedQuark(1000) As Integer
            ' Row i corresponds to slide shape i; rows left Nothing mark connectors that were not
            ' detached.
            Dim Quark(1000, 2) As PP.Shape 'Quark(i,1)=Shapeobjekt, Quark(i,2)=3. Spalte Zahl: BeginConnect=1 EndConnect=2
            Dim ConnectionSiteQuark(1000, 2) As Integer 'ConnectionSiteQuark(i,1)=verbundener Shape,ConnectionSiteQuark(i,2)= Stelle wo verbunden, 3. Spalte = Zahl: BeginConnect=1 EndConnect=2
            ' Holds, per selection position, the shape a selected connector was detached from,
            ' paired with ConnectionSite for reattaching.
            Dim QuarkExtern(1000) As PP.Shape

            ' A value of 0 in column 2 means no detachment was recorded for that selection
            ' position, so nothing is reconnected there.
            Dim ConnectionSite(1000, 2) As Integer 'Aufgetrenntes Shape 1. Spalte quarkId, 2. Spalte ConnectionSite, 3. Spalte = Zahl: BeginConnect=1 EndConnect=2

            'Alle Shapes, die durch Connectoren verbunden sind, in ein Array schreiben
            If App.ActiveWindow.Selection.ShapeRange.Count > 1 Then
                ' Records, per slide position, the Id of the shape a one-ended connector hangs on;
                ' connectors attached at both ends and non-connectors leave 0.
                For i = 1 To ActiveSlide().Shapes.Count
                    If ActiveSlide().Shapes(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        ' The empty branch skips connectors attached at both ends; PowerPoint
                        ' reroutes those itself when their shapes move.
                        If ActiveSlide().Shapes(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue And ActiveSlide().Shapes(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        ElseIf ActiveSlide().Shapes(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            alleShapeIds(i) = ActiveSlide().Shapes(i).ConnectorFormat.BeginConnectedShape.Id
                        ElseIf ActiveSlide().Shapes(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            alleShapeIds(i) = ActiveSlide().Shapes(i).ConnectorFormat.EndConnectedShape.Id
                        End If
                    End If
                Next i
                'doppelte Ids entfernen
                alleShapeIds = alleShapeIds.Distinct().ToArray()
                'QuarkId's berechnen
                Zaehler = 0
                ' Keeps only Ids that belong to selected shapes, storing them from index 1 onward,
                ' so index 0 of ShapeIdClosedQuark stays 0.
                For k = 0 To alleShapeIds.Count - 1
                    If alleShapeIds(k) <> 0 Then
                        For j = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                            If alleShapeIds(k) = App.ActiveWindow.Selection.ShapeRange(j).Id Then
                                Zaehler = Zaehler + 1
                                ShapeIdClosedQuark(Zaehler) = alleShapeIds(k)
                            End If
                        Next
                    End If
                Next k
                'Quark erstellen
                For i = 1 To ActiveSlide().Shapes.Count
                    ' This pass handles unselected connectors whose single attached end sits on a
                    ' selected shape; selected connectors are handled in the later pass over the
                    ' selection.
                    If ActiveSlide().Shapes(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        ' Reset for each connector, then set when its Id matches any selected
                        ' shape.
                        Dim markiert As Boolean = False
                        For j = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                            If App.ActiveWindow.Selection.ShapeRange(j).Id = ActiveSlide().Shapes(i).Id Then
                                markiert = True
                            End If
                        Next j

                        If ActiveSlide().Shapes(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue And ActiveSlide().Shapes(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            ' Connectors attached at both ends are left connected and rerouted by
                            ' PowerPoint.
                            Continue For
                        ElseIf ActiveSlide().Shapes(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            ' Detaching before resizing leaves the connector end free while its
                            ' shape changes, and the recorded site lets the end be reattached
                            ' afterwards.
                            If ShapeIdClosedQuark.Contains(ActiveSlide().Shapes(i).ConnectorFormat.BeginConnectedShape.Id) Then
                                If markiert = False Then
                                    Quark(i, 1) = ActiveSlide().Shapes(i) 'Verbindender Shape
                                    Quark(i, 2) = ActiveSlide().Shapes(i).ConnectorFormat.BeginConnectedShape 'Zielshape
                                    ConnectionSiteQuark(i, 1) = ActiveSlide().Shapes(i).ConnectorFormat.BeginConnectionSite 'Zielverbindungstelle von Connector zum Shape
                                    ConnectionSiteQuark(i, 2) = 1 'Begin oder End Connect
                                    ActiveSlide().Shapes(i).ConnectorFormat.BeginDisconnect()
                                End If
                            End If
                        End If
                        ' A separate If rather than ElseIf, so end-connected connectors are still
                        ' checked after the begin branch did not match.
                        If ActiveSlide().Shapes(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            If ShapeIdClosedQuark.Contains(ActiveSlide().Shapes(i).ConnectorFormat.EndConnectedShape.Id) Then
                                If markiert = False Then

                                    Quark(i, 1) = ActiveSlide().Shapes(i) 'Verbindender Shape
                                    Quark(i, 2) = ActiveSlide().Shapes(i).ConnectorFormat.EndConnectedShape 'Zielshape
                                    ConnectionSiteQuark(i, 1) = ActiveSlide().Shapes(i).ConnectorFormat.EndConnectionSite 'Zielverbindungstelle von Connector zum Shape
                                    ConnectionSiteQuark(i, 2) = 2 'Begin oder End Connect
                                    ActiveSlide().Shapes(i).ConnectorFormat.EndDisconnect()

                                End If
                            End If
                        End If
                    End If
                Next i


                'QuarkExtern oder für einzelne Shapes Connectoren extern verbindungen ermitteln und lösen
                For i = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                    ' Selected connectors attached at only one end are detached here, keyed by
                    ' selection position i, so that they can be scaled like other shapes and then
                    ' reattached.
                    If App.ActiveWindow.Selection.ShapeRange(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        If App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue And App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            Continue For
                        ElseIf App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            QuarkExtern(i) = App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnectedShape
                            ConnectionSite(i, 1) = App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnectionSite
                            ConnectionSite(i, 2) = 1
                            App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginDisconnect()
                        End If
                        ' Also a separate If; the same row is overwritten if both checks match,
                        ' with 2 marking an end connection.
                        If App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            QuarkExtern(i) = App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnectedShape
                            ConnectionSite(i, 1) = App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnectionSite
                            ConnectionSite(i, 2) = 2
                            App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndDisconnect()
                        End If
                    End If
                Next



                ' Offsetx and Offsety become the minimum Left and Top of the selection, the fixed
                ' corner about which positions are scaled.
                Dim Offsetx As Double
                Dim Offsety As Double
                'Offset links-oben feststellen=minLeft, minTop
                Offsetx = App.ActiveWindow.Selection.ShapeRange(1).Left
                Offsety = App.ActiveWindow.Selection.ShapeRange(1).Top
                ' Starting from shape 1 and including it again in the loop does not change the
                ' minimum.
                For i = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                    Offsetx = Math.Min(Offsetx, App.ActiveWindow.Selection.ShapeRange(i).Left)
                    Offsety = Math.Min(Offsety, App.ActiveWindow.Selection.ShapeRange(i).Top)
                Next
                'Offset kann für die Veränderung aller Dimensionen so verwendet werden "large = small*x+offset   where offset = large*(1-x)"

                'Alle Shapes ohne Connectoren verändern
                For i = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                    ' Connector = 0 (msoFalse) limits this pass to ordinary shapes; connectors
                    ' follow in the next pass, after the shapes they reattach to have their final
                    ' geometry.
                    If App.ActiveWindow.Selection.ShapeRange(i).Connector = 0 Then 'Connectoren ausnehmen
                        ' The width is saved first because setting Height can change Width when
                        ' the aspect ratio is locked; scaling from the saved value applies the
                        ' factor only once.
                        Dim alteBreite As Double = App.ActiveWindow.Selection.ShapeRange(i).Width
                        App.ActiveWindow.Selection.ShapeRange(i).Height = Prozentuale_Groessenaenderung * App.ActiveWindow.Selection.ShapeRange(i).Height
                        App.ActiveWindow.Selection.ShapeRange(i).Width = Prozentuale_Groessenaenderung * alteBreite
                        'Position links-oben, um Offset verändern
                        If Not App.ActiveWindow.Selection.ShapeRange(i).Left = Offsetx Then
                            ' Distance from the corner is scaled too. Example: Offsetx 100, Left
                            ' 200, factor 1.05 gives 1.05 * 100 + 100 = 205. The shape at the
                            ' corner keeps its Left.
                            App.ActiveWindow.Selection.ShapeRange(i).Left = Prozentuale_Groessenaenderung * (App.ActiveWindow.Selection.ShapeRange(i).Left - Offsetx) + Offsetx
                        End If
                        If Not App.ActiveWindow.Selection.ShapeRange(i).Top = Offsety Then
                            App.ActiveWindow.Selection.ShapeRange(i).Top = Prozentuale_Groessenaenderung * (App.ActiveWindow.Selection.ShapeRange(i).Top - Offsety) + Offsety
                        End If

                    End If
                Next

                'bei den Connectoren zuerst die extern verbundenen dran lassen

                For i = 1 To App.ActiveWindow.Selection.ShapeRange.Count
                    ' Still attached at both ends means the connector was never detached, so it is
                    ' skipped and left to PowerPoint's rerouting.
                    If App.ActiveWindow.Selection.ShapeRange(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        If App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue And App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            GoTo nextitem
                        End If
                    End If

                    ' Selected connectors that are detached or free get the same size and offset
                    ' scaling as the other shapes.
                    If App.ActiveWindow.Selection.ShapeRange(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                        App.ActiveWindow.Selection.ShapeRange(i).Height = Prozentuale_Groessenaenderung * App.ActiveWindow.Selection.ShapeRange(i).Height
                        App.ActiveWindow.Selection.ShapeRange(i).Width = Prozentuale_Groessenaenderung * App.ActiveWindow.Selection.ShapeRange(i).Width
                        'Position links-oben, um Offset verändern
                        If Not App.ActiveWindow.Selection.ShapeRange(i).Left = Offsetx Then
                            App.ActiveWindow.Selection.ShapeRange(i).Left = Prozentuale_Groessenaenderung * (App.ActiveWindow.Selection.ShapeRange(i).Left - Offsetx) + Offsetx
                        End If
                        If Not App.ActiveWindow.Selection.ShapeRange(i).Top = Offsety Then
                            App.ActiveWindow.Selection.ShapeRange(i).Top = Prozentuale_Groessenaenderung * (App.ActiveWindow.Selection.ShapeRange(i).Top - Offsety) + Offsety
                        End If

                        'Verbindungen wieder herstellen
                        If ConnectionSite(i, 2) = 1 Then
                            ' The saved flag picks the end: 1 reattaches the begin and 2 the end,
                            ' at the same connection site, so the end snaps to that site's new
                            ' position.
                            App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.BeginConnect(QuarkExtern(i), ConnectionSite(i, 1))
                        End If
                        If ConnectionSite(i, 2) = 2 Then
                            App.ActiveWindow.Selection.ShapeRange(i).ConnectorFormat.EndConnect(QuarkExtern(i), ConnectionSite(i, 1))
                        End If

                    End If
nextitem:
                Next

                ' For Each visits every cell of the two-column array, connectors and target shapes
                ' alike, and skips empty cells.
                For Each QuarkShape As PP.Shape In Quark
                    If QuarkShape Is Nothing Then GoTo nextitem2
                    For i = 1 To ActiveSlide().Shapes.Count
                        If ActiveSlide().Shapes(i).Connector = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            If ActiveSlide().Shapes(i).ConnectorFormat.BeginConnected = Microsoft.Office.Core.MsoTriState.msoTrue And ActiveSlide().Shapes(i).ConnectorFormat.EndConnected = Microsoft.Office.Core.MsoTriState.msoTrue Then
                            Else
                                ' Only cells holding a connector can match, since the loop looks
                                ' only at connectors; the slide position i then picks the saved
                                ' target, site and flag from the same row.
                                If QuarkShape.Id = ActiveSlide().Shapes(i).Id Then
                                    If ConnectionSiteQuark(i, 2) = 1 Then
                                        Quark(i, 1).ConnectorFormat.BeginConnect(Quark(i, 2), ConnectionSiteQuark(i, 1))
                                    End If
                                    If ConnectionSiteQuark(i, 2) = 2 Then
                                        Quark(i, 1).ConnectorFormat.EndConnect(Quark(i, 2), ConnectionSiteQuark(i, 1))
                                    End If
                                End If
                            End If
                        End If
                    Next
nextitem2:
                Next
            End If


            'Nur 1 Objekt ist markiert
            If App.ActiveWindow.Selection.ShapeRange.Count = 1 Then

                ' A single shape skips the whole multi-shape block; it is resized with its
                ' top-left corner fixed and no connector handling.
                With App.ActiveWindow.Selection.ShapeRange

                    Dim alteBreite As Double = .Width
                    .Height = Prozentuale_Groessenaenderung * .Height
                    .Width = Prozentuale_Groessenaenderung * alteBreite

                End With
            End If
            ' The local arrays, including those holding Shape objects, are cleared before the
            ' method returns.
            alleShapeIds = Nothing
            ShapeIdClosedQuark = Nothing
            Quark = Nothing
            QuarkExtern = Nothing
            ConnectionSite = Nothing
            ConnectionSiteQuark = Nothing

        End If
    End Sub
#End Region


End Class
