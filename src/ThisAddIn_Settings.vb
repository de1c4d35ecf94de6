' Moves settings between the two stores, globalSettings and customSettings, and XML sync files on
' disk. The _erstellen routines write every setting as a child of the file's root element. They
' copy the files behind the 17 path settings into a "<name>Files\" folder beside the sync file and
' point the XML at those copies. The _laden routines copy a sync file into the user's APPDATA
' area, reset the store and parse each value back through getval by its setting's type, then point
' the path settings at local copies. autosync either installs a built-in preset or loads the
' configured sync file.
Partial Public Class ThisAddIn


    '_________________________________________________________________________________________________________
    '_________________________________________________________________________________________________________
#Region "GlobalSettings Subroutinen"
    '_________________________________________________________________________________________________________
    Public Sub globalsettings_erstellen(file As String, Optional Meldungen As Boolean = True)
        ' Saves globalSettings into the XML file at file, creating the folder and the file when
        ' needed. With Meldungen False every box except the debug ones is suppressed; autosync
        ' uses this when it writes a preset back.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("globalsettings_erstellen")
        End If

        '-Ermitteln des Filenames 1. ohne Pfad (und Endung??)
        Dim Syn_file As String
        ' Example: for "C:\a\b.fcs" the last "\" is at position 5, so Syn_file is Right(file, 10 -
        ' 5) = "b.fcs". A "/" counts as "\". Without either, InStrRev returns 0 and the whole
        ' string is taken as the name.
        Syn_file = Globals.ThisAddIn.myright(file, file.Length - InStrRev(file.Replace("/", "\"), "\"))
        globalSettings.Default.Syncfilename = Syn_file


        '-Ermitteln des Dateipfades 2. OV
        Dim Syn_pfad As String
        ' Syn_pfad keeps the trailing "\", e.g. "C:\a\". It is empty when file has no "\" or "/".
        Syn_pfad = Globals.ThisAddIn.myleft(file, InStrRev(file.Replace("/", "\"), "\"))
        ' Both Syncfilename and Syncpfad are assigned before the write loop, and both are in
        ' Settings_List (97 and 98), so the saved file records its own name and folder.
        globalSettings.Default.Syncpfad = Syn_pfad

        '-direkt anlegen des Ordners
        If Not System.IO.Directory.Exists(Syn_pfad) Then
            ' Syn_pfad is empty when file has no separator, and CreateDirectory does not accept an
            ' empty path, so file has to include a folder.
            System.IO.Directory.CreateDirectory(Syn_pfad)

        End If
        'anlegen der Datei, falls noch nicht vorhanden
        If Not System.IO.File.Exists(file) Then
            ' A missing file is started as a bare root named Einstellungen. An existing file is
            ' kept as it is, so elements whose names the list below does not hold survive a save
            ' untouched.
            Dim neuesSettings_Dokument As New XDocument
            Dim neuesSettings_Hauptelement As New XElement("Einstellungen")
            neuesSettings_Dokument.Add(neuesSettings_Hauptelement)
            neuesSettings_Dokument.Save(file)
        End If

        'Soviele Settings, wie haben, zu zählen (ab 1)
        Dim Anzahl_Einstellungen As Integer
        ' The number of properties in globalSettings sets how many names are used. With 115
        ' properties, for example, indices 1 to 115 are read, and the assignments below name every
        ' one of them.
        Anzahl_Einstellungen = globalSettings.Default.Properties.Count
        'nach Anzahl globalsettings festlegen welche Werte im Verzeichnis gespeichert werden, dies ist in der Reiehenfolge der Settings.Default. festgelegt.
        Dim Settings_List(1000) As String
        Dim iList As Integer
        For iList = 1 To Anzahl_Einstellungen
            Settings_List(iList) = "Var" & iList
        Next
        'gleichzeitig müssen die auszutauschenden Sachen benannt werden
        Settings_List(1) = "TempOrdner"
        ' Elements are matched by name, so this order only decides which index holds which name
        ' and the file does not depend on it. The same 115 names appear in
        ' customsettings_erstellen and in both _laden routines, so a setting added to a store has
        ' to be added in all four.
        Settings_List(2) = "Switch_standardampel"
        Settings_List(3) = "CustomImageOrdner"
        Settings_List(4) = "ampelimagegr"
        Settings_List(5) = "ampelimagegr_ve"
        Settings_List(6) = "ampelimagege"
        Settings_List(7) = "ampelimagege_ve"
        Settings_List(8) = "ampelimager"
        Settings_List(9) = "ampelimager_ve"
        Settings_List(10) = "PostItColor"
        Settings_List(11) = "Customer_ID"
        Settings_List(12) = "Customer_logo"
        Settings_List(13) = "template_de"
        Settings_List(14) = "template_en"
        Settings_List(15) = "library_chart"
        Settings_List(16) = "library_diagram"
        Settings_List(17) = "library_flex"
        Settings_List(18) = "library_flex_name_de"
        Settings_List(19) = "library_flex_name_en"
        Settings_List(20) = "link_company1"
        Settings_List(21) = "link_company2"
        Settings_List(22) = "link_company3"
        Settings_List(23) = "color_CD_shape1"
        Settings_List(24) = "color_CD_shape2"
        Settings_List(25) = "color_CD_shape3"
        Settings_List(26) = "color_CD_shape4"
        Settings_List(27) = "color_CD_shape5"
        Settings_List(28) = "color_CD_shape6"
        Settings_List(29) = "color_CD_shape7"
        Settings_List(30) = "color_CD_shape8"
        Settings_List(31) = "color_CD_shape9"
        Settings_List(32) = "color_CD_shape10"
        Settings_List(33) = "mark_color"
        Settings_List(34) = "mark_format_bold"
        Settings_List(35) = "mark_format_italic"
        Settings_List(36) = "mark_format_underline"
        Settings_List(37) = "font_standard"
        Settings_List(38) = "stempel_color"
        Settings_List(39) = "stempel_font_color"
        Settings_List(40) = "template_english_exists"
        Settings_List(41) = "library_diagram_exists"
        Settings_List(42) = "library_flex_exists"
        Settings_List(43) = "harvey_color1"
        Settings_List(44) = "harvey_color2"
        Settings_List(45) = "harvey_color3"

        Settings_List(46) = "number_color1"
        Settings_List(47) = "number_color2"
        Settings_List(48) = "number_color3"
        Settings_List(49) = "number_color1_front"
        Settings_List(50) = "number_color2_front"
        Settings_List(51) = "number_color3_front"
        Settings_List(52) = "plusminus_color1"
        Settings_List(53) = "plusminus_color2"
        Settings_List(54) = "plusminus_color3"
        Settings_List(55) = "plusminus_color1_front"
        Settings_List(56) = "plusminus_color2_front"
        Settings_List(57) = "plusminus_color3_front"
        Settings_List(58) = "pfeil_color1"
        Settings_List(59) = "pfeil_color2"
        Settings_List(60) = "pfeil_color3"
        Settings_List(61) = "pfeil_color1_front"
        Settings_List(62) = "pfeil_color2_front"
        Settings_List(63) = "pfeil_color3_front"
        Settings_List(64) = "Sub_Unterschrift_Schriftart"
        Settings_List(65) = "Sub_Unterschrift_Fett"
        Settings_List(66) = "Sub_Unterschrift_Kursiv"
        Settings_List(67) = "Sub_Unterschrift_Schriftgröße"
        Settings_List(68) = "Sub_Unterschrift_Schriftfarbe"
        Settings_List(69) = "rasterrand_unten"
        Settings_List(70) = "rasterabstand_oben"
        Settings_List(71) = "ampelimagegr_kl"
        Settings_List(72) = "ampelimagege_kl"
        Settings_List(73) = "ampelimager_kl"
        Settings_List(74) = "zeilenabstand_eins"
        Settings_List(75) = "zeilenabstand_zwei"
        Settings_List(76) = "zeilenabstand_drei"
        Settings_List(77) = "status_farbe_box"
        Settings_List(78) = "status_farbe_haken"
        Settings_List(79) = "status_farbe_kreuz"
        Settings_List(80) = "PostIt_x"
        Settings_List(81) = "PostIt_y"
        Settings_List(82) = "Stempel_x"
        Settings_List(83) = "Stempel_y"
        Settings_List(84) = "Stempel_hoch"
        Settings_List(85) = "Stempel_breit"
        Settings_List(86) = "stdForm_farbe"
        Settings_List(87) = "stdform_randfarbe"
        Settings_List(88) = "stdform_randdicke"
        Settings_List(89) = "stoerer_farbe"
        Settings_List(90) = "status_randdicke"
        Settings_List(91) = "stdtxt_groesse"
        Settings_List(92) = "stdtxt_zeilenabstand"
        Settings_List(93) = "stdtxt_seitenrand"
        Settings_List(94) = "stdtxt_Ausr_hor"
        Settings_List(95) = "stdtxt_Ausr_ver"
        Settings_List(96) = "stdtxt_Gr_anp"
        ' Syncpfad and Syncfilename are written like any other string, so the values assigned at
        ' the top of this routine end up inside the file.
        Settings_List(97) = "Syncpfad"
        Settings_List(98) = "Syncfilename"
        Settings_List(99) = "Aufz_haupt_zeichen"
        Settings_List(100) = "Aufz_haupt_farbe"
        Settings_List(101) = "Aufz_haupt_font"
        Settings_List(102) = "Aufz_sub_zeichen"
        Settings_List(103) = "Aufz_sub_farbe"
        Settings_List(104) = "Aufz_sub_font"
        Settings_List(105) = "Dateiname_Pos_y"
        Settings_List(106) = "rasterrand_links"
        Settings_List(107) = "rasterrand_rechts"
        Settings_List(108) = "Sub_Unterschrift_oben"
        Settings_List(109) = "Dateiname_Pos_x"
        Settings_List(110) = "font_standard_color"
        Settings_List(111) = "Stempel_fontsize"
        Settings_List(112) = "Aufz_haupt_imageSwitch"
        Settings_List(113) = "Aufz_haupt_image"
        Settings_List(114) = "Aufz_sub_imageSwitch"
        Settings_List(115) = "Aufz_sub_image"
        Dim Dokument As XDocument
        Dim DisplayElement As XElement
        'falls Datei vorhanden, nur output aktualisieren
        Dokument = XDocument.Load(file)
        ' Single takes the document's one root element, and each value is written as a child of
        ' it.
        DisplayElement = Dokument.Elements.Single
        Dim iquery As Integer
        For iquery = 1 To Anzahl_Einstellungen
            ' Each named setting becomes one child element: it is added when absent, and when
            ' present the value of the first element of that name is replaced. The text is the
            ' value's ToString. A Color gives "Color [Red]" or "Color [A=255, R=10, G=20, B=30]",
            ' and a Font gives "[Font: Name=..., Size=26.25, Units=3, GdiCharSet=1,
            ' GdiVerticalFont=False]". These are the shapes the _laden routines cut apart again.
            If DisplayElement.Elements(Settings_List(iquery)).Count = 0 Then
                Dim einstellungwert As New XElement(Settings_List(iquery), globalSettings.Default.Item(Settings_List(iquery)).ToString) ' erzeugen einsteillungswert
                DisplayElement.Add(einstellungwert) ' einstellungswert hinzufügen
            Else
                DisplayElement.Element(Settings_List(iquery)).Value = globalSettings.Default.Item(Settings_List(iquery)).ToString() ' verändern des Wertes einstellungswert2
            End If
        Next
        ' A second list of 150 slots names the 17 settings that hold file paths. Here the order
        ' matters: the skip rules test i12 by number, with 1 to 9 the ampelimage entries, 12
        ' template_en, 14 library_diagram, 15 library_flex, 16 Aufz_haupt_image and 17
        ' Aufz_sub_image.
        Dim Settings_pfade_List(150) As String 'List erstellen aller Filenames/Pfade 
        For iList = 1 To Anzahl_Einstellungen
            Settings_pfade_List(iList) = "Var" & iList
        Next
        'Portieren der Informationen
        Settings_pfade_List(1) = "ampelimagegr"
        Settings_pfade_List(2) = "ampelimagegr_ve"
        Settings_pfade_List(3) = "ampelimagege"
        Settings_pfade_List(4) = "ampelimagege_ve"
        Settings_pfade_List(5) = "ampelimager"
        Settings_pfade_List(6) = "ampelimager_ve"
        Settings_pfade_List(7) = "ampelimagegr_kl"
        Settings_pfade_List(8) = "ampelimagege_kl"
        Settings_pfade_List(9) = "ampelimager_kl"
        Settings_pfade_List(10) = "Customer_logo"
        Settings_pfade_List(11) = "template_de"
        Settings_pfade_List(12) = "template_en"
        Settings_pfade_List(13) = "library_chart"
        Settings_pfade_List(14) = "library_diagram"
        Settings_pfade_List(15) = "library_flex"
        Settings_pfade_List(16) = "Aufz_haupt_image"
        Settings_pfade_List(17) = "Aufz_sub_image"
        ' FehlerMeldungen gathers every needed but empty path into one summary box after the loop,
        ' instead of one box for each.
        Dim FehlerMeldungen As Boolean
        FehlerMeldungen = False
        'Prüfen welche Pfade oder Bilder Suberpfad des Settings liegen oder noch gar nicht vorhanden sind. Hier jedoch nicht neu Laden!
        Dim i12 As Integer
        Dim pfad_smartsync As String
        Dim filename_smartsync As String
        Dim pfad_settings As String
        Dim Ordnerstrukturname As String
        ' For each path setting, filename_smartsync is the part after the last separator and
        ' pfad_settings is the folder part including that separator. Joining the two therefore
        ' gives back pfad_smartsync. Example: "C:\p\img.png" splits into "C:\p\" and "img.png".
        For i12 = 1 To 17
            pfad_smartsync = globalSettings.Default.Item(Settings_pfade_List(i12)).ToString
            filename_smartsync = Microsoft.VisualBasic.Right(pfad_smartsync, pfad_smartsync.Length - InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
            pfad_settings = Microsoft.VisualBasic.Left(pfad_smartsync, InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
            ' Ordnerstrukturname is the sync file's folder plus its base name plus "Files\", so
            ' file "C:\a\b.fcs" gives "C:\a\bFiles\". Syn_pfad ends in "\" unless file used "/" or
            ' had no folder; then a "\" is inserted. Syn_file must contain a ".", because the base
            ' name is cut at the last one.
            If Microsoft.VisualBasic.Right(Syn_pfad, 1) = "\" Then
                Ordnerstrukturname = Syn_pfad & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "Files\"
            Else

                Ordnerstrukturname = Syn_pfad & "\" & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "Files\"
            End If

            ' Empty means "" or "leer". An empty path is passed over without a message at 1 to 9
            ' while Switch_standardampel is on. The same holds at 12, 14, 15, 16 or 17 when the
            ' matching exists flag or image switch is off. Example: an empty template_en with
            ' template_english_exists False is skipped, while with the flag True it reaches the
            ' branch that sets FehlerMeldungen.
            If Not (((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 <= 9) And (globalSettings.Default.Switch_standardampel)) Then
                If ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 12) And (globalSettings.Default.template_english_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 14) And (globalSettings.Default.library_diagram_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 15) And (globalSettings.Default.library_flex_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 16) And (globalSettings.Default.Aufz_haupt_imageSwitch = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 17) And (globalSettings.Default.Aufz_sub_imageSwitch = False) Then
                Else
                    ' Any empty path that gets this far is needed, so it counts toward the summary
                    ' and nothing is copied for it.
                    If (pfad_smartsync = "leer") Or (pfad_smartsync = "") Then
                        FehlerMeldungen = True
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 <= 9) And (globalSettings.Default.Switch_standardampel)) Then 'überspringen wenn datei nicht existiert und es sich um eine ampel handelt und die standardampeln genutzt werden sollen
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 12) And (globalSettings.Default.template_english_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 14) And (globalSettings.Default.library_diagram_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 15) And (globalSettings.Default.library_flex_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 16) And (globalSettings.Default.Aufz_haupt_imageSwitch = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 17) And (globalSettings.Default.Aufz_sub_imageSwitch = False)) Then
                    Else

                        ' This is reached for a set path whose file, if missing, is not excused by
                        ' the same rules as empty paths. A missing file shows one box per path
                        ' when Meldungen is True, in German or English by localSettings Sprache;
                        ' any other Sprache value shows nothing. It does not set FehlerMeldungen,
                        ' and the XML keeps the original path written in the first loop.
                        If Not (System.IO.File.Exists(pfad_smartsync)) Then
                            If Meldungen Then
                                If localSettings.Default.Sprache = "DE" Then
                                    MsgBox("Datei ' " & pfad_smartsync & " ' konnte nicht gefunden werden! Der Vorgang wird trotzdem fortgesetzt.", vbCritical, "ZalriNo-Toolbar")
                                End If
                                If localSettings.Default.Sprache = "EN" Then
                                    MsgBox("File ' " & pfad_smartsync & " ' not found. Saving will be continued anyway.", vbCritical, "ZalriNo-Toolbar")
                                End If

                            End If
                        Else 'datei ist in Smartsync vorhanden und kann daher vom Rahmenverzeichnis übernommen werden
                            'ueberprüfen ob Verzeichnis existiert
                            If Not (System.IO.Directory.Exists(Ordnerstrukturname)) Then
                                ' The Files folder is created only once there is an existing file
                                ' to place in it.
                                System.IO.Directory.CreateDirectory(Ordnerstrukturname)
                            End If
                            'überprüfe ob datei existiert
                            If System.IO.File.Exists(Ordnerstrukturname & filename_smartsync) Then
                                ' When a copy already exists, the XML points at it at once,
                                ' whether or not it is refreshed below. Only the written file
                                ' changes; globalSettings itself keeps the original path.
                                DisplayElement.Element(Settings_pfade_List(i12)).Value = Ordnerstrukturname & filename_smartsync
                                'datei existiert bereits, überprüfen, ob Dateien unterschiedliches Änderungsdatum aufweisen
                                If System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync) > System.IO.File.GetLastWriteTime(Ordnerstrukturname & filename_smartsync) Then
                                    System.IO.File.Delete(Ordnerstrukturname & filename_smartsync)
                                    System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                    ' The source's write time is given to the copy, so the next
                                    ' save compares equal and skips the copy.
                                    System.IO.File.SetLastWriteTime(Ordnerstrukturname & filename_smartsync, System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync)) 'verändertes Änderungsdatum zuweisen
                                End If

                            Else 'datei existiert noch nicht!
                                ' No copy exists yet, so the file is copied and the XML pointed at
                                ' the copy. An empty name part sets FehlerMeldungen instead.
                                If (filename_smartsync = "leer") Or (filename_smartsync = "") Then
                                    FehlerMeldungen = True
                                Else
                                    System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                    DisplayElement.Element(Settings_pfade_List(i12)).Value = Ordnerstrukturname & filename_smartsync
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Next
        ' One summary box covers all needed but empty paths, and it is shown only with Meldungen.
        If FehlerMeldungen Then
            If Meldungen Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Es wurden nicht für alle Vorlagen gültige Dateien angegeben. Vorgang wird trotzdem fortgesetzt.", vbInformation, "ZalriNo-Toolbar")
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("For some templates no valid files have been entered. Saving will be continued anyway.", vbInformation, "ZalriNo-Toolbar")
                End If

            End If

        End If

        ' The document is saved once, after both loops, so the values and the redirected paths
        ' reach disk in one write. Copies made in the loop stay in place even when this save is
        ' not reached.
        Dokument.Save(file)
        If Meldungen Then
            If localSettings.Default.Sprache = "DE" Then
                ' The number reported is the count of properties in globalSettings, not the number
                ' of values that changed.
                MsgBox("Es wurden " & Anzahl_Einstellungen & " Einstellungen gespeichert!", vbInformation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox(Anzahl_Einstellungen & " Settings have been saved!", vbInformation, "ZalriNo-Toolbar")
            End If

        End If

    End Sub

    '_________________________________________________________________________________________________________
    Public Sub customsettings_erstellen(file As String)
        ' Performs the same save as globalsettings_erstellen but from customSettings, and it
        ' always shows its boxes. Only Syncfilename is stored into customSettings here; the
        ' Syncpfad element is written from whatever customSettings already holds.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("customsettings_erstellen")
        End If
        '-Ermitteln des Filenames 1. ohne Pfad (und Endung??)
        Dim Syn_file As String
        ' Same split as in the global save: the name after the last "\" or "/", or the whole
        ' string when there is none.
        Syn_file = Globals.ThisAddIn.myright(file, file.Length - InStrRev(file.Replace("/", "\"), "\"))
        customSettings.Default.Syncfilename = Syn_file


        '-Ermitteln des Dateipfades 2. OV
        Dim Syn_pfad As String
        Syn_pfad = Globals.ThisAddIn.myleft(file, InStrRev(file.Replace("/", "\"), "\"))
        '-direkt anlegen des Ordners
        If Not System.IO.Directory.Exists(Syn_pfad) Then
            ' As in the global save, file needs a folder part, because an empty Syn_pfad would go
            ' to CreateDirectory.
            System.IO.Directory.CreateDirectory(Syn_pfad)

        End If
        'anlegen der Datei, falls noch nicht vorhanden
        If Not System.IO.File.Exists(file) Then
            Dim neuesSettings_Dokument As New XDocument
            Dim neuesSettings_Hauptelement As New XElement("Einstellungen")
            neuesSettings_Dokument.Add(neuesSettings_Hauptelement)
            neuesSettings_Dokument.Save(file)
        End If

        'Soviele Settings, wie haben, zu zählen (ab 1)
        Dim Anzahl_Einstellungen As Integer
        ' The property count of customSettings decides how many names are read; the 115 names
        ' below must cover it in the same way as for globalSettings.
        Anzahl_Einstellungen = customSettings.Default.Properties.Count
        'nach Anzahl customSettings festlegen welche Werte im Verzeichnis gespeichert werden, dies ist in der Reiehenfolge der Settings.Default. festgelegt.
        Dim Settings_List(1000) As String
        Dim iList As Integer
        For iList = 1 To Anzahl_Einstellungen
            Settings_List(iList) = "Var" & iList
        Next
        'gleichzeitig müssen die auszutauschenden Sachen benannt werden
        Settings_List(1) = "TempOrdner"
        ' The same names in the same order as the other three routines, so a file written from
        ' either store can be read back into either store.
        Settings_List(2) = "Switch_standardampel"
        Settings_List(3) = "CustomImageOrdner"
        Settings_List(4) = "ampelimagegr"
        Settings_List(5) = "ampelimagegr_ve"
        Settings_List(6) = "ampelimagege"
        Settings_List(7) = "ampelimagege_ve"
        Settings_List(8) = "ampelimager"
        Settings_List(9) = "ampelimager_ve"
        Settings_List(10) = "PostItColor"
        Settings_List(11) = "Customer_ID"
        Settings_List(12) = "Customer_logo"
        Settings_List(13) = "template_de"
        Settings_List(14) = "template_en"
        Settings_List(15) = "library_chart"
        Settings_List(16) = "library_diagram"
        Settings_List(17) = "library_flex"
        Settings_List(18) = "library_flex_name_de"
        Settings_List(19) = "library_flex_name_en"
        Settings_List(20) = "link_company1"
        Settings_List(21) = "link_company2"
        Settings_List(22) = "link_company3"
        Settings_List(23) = "color_CD_shape1"
        Settings_List(24) = "color_CD_shape2"
        Settings_List(25) = "color_CD_shape3"
        Settings_List(26) = "color_CD_shape4"
        Settings_List(27) = "color_CD_shape5"
        Settings_List(28) = "color_CD_shape6"
        Settings_List(29) = "color_CD_shape7"
        Settings_List(30) = "color_CD_shape8"
        Settings_List(31) = "color_CD_shape9"
        Settings_List(32) = "color_CD_shape10"
        Settings_List(33) = "mark_color"
        Settings_List(34) = "mark_format_bold"
        Settings_List(35) = "mark_format_italic"
        Settings_List(36) = "mark_format_underline"
        Settings_List(37) = "font_standard"
        Settings_List(38) = "stempel_color"
        Settings_List(39) = "stempel_font_color"
        Settings_List(40) = "template_english_exists"
        Settings_List(41) = "library_diagram_exists"
        Settings_List(42) = "library_flex_exists"

        Settings_List(43) = "harvey_color1"
        Settings_List(44) = "harvey_color2"
        Settings_List(45) = "harvey_color3"


        Settings_List(46) = "number_color1"
        Settings_List(47) = "number_color2"
        Settings_List(48) = "number_color3"
        Settings_List(49) = "number_color1_front"
        Settings_List(50) = "number_color2_front"
        Settings_List(51) = "number_color3_front"
        Settings_List(52) = "plusminus_color1"
        Settings_List(53) = "plusminus_color2"
        Settings_List(54) = "plusminus_color3"
        Settings_List(55) = "plusminus_color1_front"
        Settings_List(56) = "plusminus_color2_front"
        Settings_List(57) = "plusminus_color3_front"
        Settings_List(58) = "pfeil_color1"
        Settings_List(59) = "pfeil_color2"
        Settings_List(60) = "pfeil_color3"
        Settings_List(61) = "pfeil_color1_front"
        Settings_List(62) = "pfeil_color2_front"
        Settings_List(63) = "pfeil_color3_front"

        Settings_List(64) = "Sub_Unterschrift_Schriftart"
        Settings_List(65) = "Sub_Unterschrift_Fett"
        Settings_List(66) = "Sub_Unterschrift_Kursiv"
        Settings_List(67) = "Sub_Unterschrift_Schriftgröße"
        Settings_List(68) = "Sub_Unterschrift_Schriftfarbe"
        Settings_List(69) = "rasterrand_unten"
        Settings_List(70) = "rasterabstand_oben"
        Settings_List(71) = "ampelimagegr_kl"
        Settings_List(72) = "ampelimagege_kl"
        Settings_List(73) = "ampelimager_kl"
        Settings_List(74) = "zeilenabstand_eins"
        Settings_List(75) = "zeilenabstand_zwei"
        Settings_List(76) = "zeilenabstand_drei"
        Settings_List(77) = "status_farbe_box"
        Settings_List(78) = "status_farbe_haken"
        Settings_List(79) = "status_farbe_kreuz"
        Settings_List(80) = "PostIt_x"
        Settings_List(81) = "PostIt_y"
        Settings_List(82) = "Stempel_x"
        Settings_List(83) = "Stempel_y"
        Settings_List(84) = "Stempel_hoch"
        Settings_List(85) = "Stempel_breit"
        Settings_List(86) = "stdForm_farbe"
        Settings_List(87) = "stdform_randfarbe"
        Settings_List(88) = "stdform_randdicke"
        Settings_List(89) = "stoerer_farbe"
        Settings_List(90) = "status_randdicke"
        Settings_List(91) = "stdtxt_groesse"
        Settings_List(92) = "stdtxt_zeilenabstand"
        Settings_List(93) = "stdtxt_seitenrand"
        Settings_List(94) = "stdtxt_Ausr_hor"
        Settings_List(95) = "stdtxt_Ausr_ver"
        Settings_List(96) = "stdtxt_Gr_anp"
        Settings_List(97) = "Syncpfad"
        Settings_List(98) = "Syncfilename"
        Settings_List(99) = "Aufz_haupt_zeichen"
        Settings_List(100) = "Aufz_haupt_farbe"
        Settings_List(101) = "Aufz_haupt_font"
        Settings_List(102) = "Aufz_sub_zeichen"
        Settings_List(103) = "Aufz_sub_farbe"
        Settings_List(104) = "Aufz_sub_font"
        Settings_List(105) = "Dateiname_Pos_y"
        Settings_List(106) = "rasterrand_links"
        Settings_List(107) = "rasterrand_rechts"
        Settings_List(108) = "Sub_Unterschrift_oben"
        Settings_List(109) = "Dateiname_Pos_x"
        Settings_List(110) = "font_standard_color"
        Settings_List(111) = "Stempel_fontsize"
        Settings_List(112) = "Aufz_haupt_imageSwitch"
        Settings_List(113) = "Aufz_haupt_image"
        Settings_List(114) = "Aufz_sub_imageSwitch"
        Settings_List(115) = "Aufz_sub_image"
        Dim Dokument As XDocument
        Dim DisplayElement As XElement

        'falls Datei vorhanden, nur output aktualisieren
        Dokument = XDocument.Load(file)
        ' As in the global save, elements are matched by name under the single root and are added
        ' or overwritten with each value's ToString.
        DisplayElement = Dokument.Elements.Single
        Dim iquery As Integer
        For iquery = 1 To Anzahl_Einstellungen
            If DisplayElement.Elements(Settings_List(iquery)).Count = 0 Then
                Dim einstellungwert As New XElement(Settings_List(iquery), customSettings.Default.Item(Settings_List(iquery)).ToString) ' erzeugen einsteillungswert
                DisplayElement.Add(einstellungwert) ' einstellungswert hinzufügen
            Else
                DisplayElement.Element(Settings_List(iquery)).Value = customSettings.Default.Item(Settings_List(iquery)).ToString() ' verändern des Wertes einstellungswert2
            End If
        Next
        ' The same 17 path names in the same order, so the numeric skip rules refer to the same
        ' settings as in the global save.
        Dim Settings_pfade_List(150) As String 'List erstellen aller Filenames/Pfade 
        For iList = 1 To Anzahl_Einstellungen
            Settings_pfade_List(iList) = "Var" & iList
        Next
        'Portieren der Informationen
        Settings_pfade_List(1) = "ampelimagegr"
        Settings_pfade_List(2) = "ampelimagegr_ve"
        Settings_pfade_List(3) = "ampelimagege"
        Settings_pfade_List(4) = "ampelimagege_ve"
        Settings_pfade_List(5) = "ampelimager"
        Settings_pfade_List(6) = "ampelimager_ve"
        Settings_pfade_List(7) = "ampelimagegr_kl"
        Settings_pfade_List(8) = "ampelimagege_kl"
        Settings_pfade_List(9) = "ampelimager_kl"
        Settings_pfade_List(10) = "Customer_logo"
        Settings_pfade_List(11) = "template_de"
        Settings_pfade_List(12) = "template_en"
        Settings_pfade_List(13) = "library_chart"
        Settings_pfade_List(14) = "library_diagram"
        Settings_pfade_List(15) = "library_flex"
        Settings_pfade_List(16) = "Aufz_haupt_image"
        Settings_pfade_List(17) = "Aufz_sub_image"
        Dim FehlerMeldungen As Boolean
        FehlerMeldungen = False
        'Prüfen welche Pfade oder Bilder Suberpfad des Settings liegen oder noch gar nicht vorhanden sind. Hier jedoch nicht neu Laden!
        Dim i12 As Integer
        Dim pfad_smartsync As String
        Dim filename_smartsync As String
        Dim pfad_settings As String
        Dim Ordnerstrukturname As String
        ' Each path is split into folder and file name as in the global save, and the target
        ' folder is built from this file's folder and base name.
        For i12 = 1 To 17
            pfad_smartsync = customSettings.Default.Item(Settings_pfade_List(i12)).ToString 'und customsettings auslesen
            filename_smartsync = Microsoft.VisualBasic.Right(pfad_smartsync, pfad_smartsync.Length - InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
            pfad_settings = Microsoft.VisualBasic.Left(pfad_smartsync, InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
            If Microsoft.VisualBasic.Right(Syn_pfad, 1) = "\" Then
                Ordnerstrukturname = Syn_pfad & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "Files\"
            Else

                Ordnerstrukturname = Syn_pfad & "\" & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "Files\"
            End If

            ' Besides the global save's skip rules there is one more here: an empty path at index
            ' 10 to 15 (Customer_logo, both templates and the three libraries) is always passed
            ' over silently. So only empty paths at 1 to 9 without standard images, or at 16 and
            ' 17 with their switch on, set FehlerMeldungen.
            If Not (((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 <= 9) And (customSettings.Default.Switch_standardampel)) Then
                If ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 12) And (customSettings.Default.template_english_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 14) And (customSettings.Default.library_diagram_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 15) And (customSettings.Default.library_flex_exists = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 16) And (customSettings.Default.Aufz_haupt_imageSwitch = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And (i12 = 17) And (customSettings.Default.Aufz_sub_imageSwitch = False) Then
                ElseIf ((pfad_smartsync = "leer") Or (pfad_smartsync = "")) And ((i12 >= 10) And (i12 <= 15)) Then

                Else
                    ' An empty path gets here only at 1 to 9 or 16 and 17, as described above, and
                    ' it is counted for the summary.
                    If (pfad_smartsync = "leer") Or (pfad_smartsync = "") Then
                        FehlerMeldungen = True
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 <= 9) And (customSettings.Default.Switch_standardampel)) Then 'überspringen wenn datei nicht existiert und es sich um eine ampel handelt und die standardampeln genutzt werden sollen
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 12) And (customSettings.Default.template_english_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 14) And (customSettings.Default.library_diagram_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 15) And (customSettings.Default.library_flex_exists = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 16) And (customSettings.Default.Aufz_haupt_imageSwitch = False)) Then
                    ElseIf (Not (System.IO.File.Exists(pfad_smartsync)) And (i12 = 17) And (customSettings.Default.Aufz_sub_imageSwitch = False)) Then
                    Else

                        ' A set path whose file is missing shows one box each. Unlike the global
                        ' save there is no Meldungen switch, so these boxes always appear for DE
                        ' or EN.
                        If Not (System.IO.File.Exists(pfad_smartsync)) Then
                            If localSettings.Default.Sprache = "DE" Then
                                MsgBox("Datei ' " & pfad_smartsync & " ' konnte nicht gefunden werden! Der Vorgang wird trotzdem fortgesetzt.", vbCritical, "ZalriNo-Toolbar")
                            End If
                            If localSettings.Default.Sprache = "EN" Then
                                MsgBox("File ' " & pfad_smartsync & " ' not found. Saving will be continued anyway.", vbCritical, "ZalriNo-Toolbar")
                            End If

                        Else 'datei ist in Smartsync vorhanden und kann daher vom Rahmenverzeichnis übernommen werden
                            'ueberprüfen ob Verzeichnis existiert
                            If Not (System.IO.Directory.Exists(Ordnerstrukturname)) Then
                                System.IO.Directory.CreateDirectory(Ordnerstrukturname)
                            End If
                            'überprüfe ob datei existiert
                            If System.IO.File.Exists(Ordnerstrukturname & filename_smartsync) Then
                                ' Same copy rule as the global save: the XML points at an existing
                                ' copy right away, and the copy is refreshed only when the source
                                ' is newer.
                                DisplayElement.Element(Settings_pfade_List(i12)).Value = Ordnerstrukturname & filename_smartsync
                                'datei existiert bereits, überprüfen, ob Dateien unterschiedliches Änderungsdatum aufweisen
                                If System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync) > System.IO.File.GetLastWriteTime(Ordnerstrukturname & filename_smartsync) Then
                                    System.IO.File.Delete(Ordnerstrukturname & filename_smartsync)
                                    System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                    ' Carrying the write time over makes the next comparison
                                    ' equal, so the file is not copied again.
                                    System.IO.File.SetLastWriteTime(Ordnerstrukturname & filename_smartsync, System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync)) 'verändertes Änderungsdatum zuweisen
                                End If

                            Else 'datei existiert noch nicht!
                                ' No copy exists yet, so the file is copied unless its name part
                                ' is empty; in that case the summary flag is set.
                                If (filename_smartsync = "leer") Or (filename_smartsync = "") Then
                                    FehlerMeldungen = True
                                Else
                                    System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                    DisplayElement.Element(Settings_pfade_List(i12)).Value = Ordnerstrukturname & filename_smartsync
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' The summary box is shown whenever the flag is set, in the language chosen by Sprache.
        If FehlerMeldungen Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Es wurden nicht für alle Vorlagen gültige Dateien angegeben. Vorgang wird trotzdem fortgesetzt.", vbInformation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("For some templates no valid files have been entered. Saving will be continued anyway.", vbInformation, "ZalriNo-Toolbar")
            End If


        End If
        ' A single save writes all values and redirected paths; the count box that follows always
        ' appears for DE or EN.
        Dokument.Save(file)
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Es wurden " & Anzahl_Einstellungen & " Einstellungen gespeichert!", vbInformation, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox(Anzahl_Einstellungen & " Settings have been saved!", vbInformation, "ZalriNo-Toolbar")
        End If


    End Sub 'Smartsync ausgeschieden



    '_________________________________________________________________________________________________________
    Public Sub globalsettings_laden()
        ' Reads the sync file named by localSettings Syncpfad and Syncfilename and copies it to
        ' %APPDATA%\BrasaVio\. It then resets globalSettings, loads every value from the
        ' local copy, copies the referenced files into a "<name>Files\" folder there and points
        ' the path settings at those copies. globalSettings is not saved here.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("globalsettings_laden")
        End If

        'Änderung Synczielpfad
        localSettings.Default.Synczielpfad = Environ("APPDATA") & "\BrasaVio\"
        Dim syncfile As String
        Dim Synczielfile As String
        Dim Synczielfolder As String


        'Überprüfen ob syncpfad mit \ endet oder \ wieder voranstellen
        Dim Syncpfad = localSettings.Default.Syncpfad
        Dim Syncfilename = localSettings.Default.Syncfilename
        Dim Synczielpfad = localSettings.Default.Synczielpfad
        ' Syncpfad gets a "\" when it lacks one, so "C:\s" and "C:\s\" both give "C:\s\b.fcs" for
        ' Syncfilename "b.fcs".
        If Microsoft.VisualBasic.Right(Syncpfad, 1) = "\" Then
            syncfile = Syncpfad & Syncfilename
        Else
            syncfile = Syncpfad & "\" & Syncfilename
        End If

        ' Synczielpfad was just set ending in "\", so this first branch is the one taken.
        If Microsoft.VisualBasic.Right(Synczielpfad, 1) = "\" Then
            Synczielfile = Synczielpfad & Syncfilename
            ' Example: Syncfilename "b.fcs" gives the folder "...\BrasaVio\bFiles\".
            ' Syncfilename must contain a ".".
            Synczielfolder = Synczielpfad & Microsoft.VisualBasic.Left(Syncfilename, InStrRev(Syncfilename, ".") - 1) & "Files\"
        Else
            Synczielfile = Synczielpfad & "\" & Syncfilename
            Synczielfolder = Synczielpfad & Microsoft.VisualBasic.Left(Syncfilename, InStrRev(Syncfilename, ".") - 1) & "\Files\"
        End If


        '-Datei existiert nicht
        If Not System.IO.File.Exists(syncfile) Then
            ' Without the sync file only a message is shown, and globalSettings is neither reset
            ' nor changed.
            MsgBox("Settings nicht gefunden")

        Else

            'Hier Zielverzeichnisse und Dateien erzeugen bzw. überschreiben, um Setings dort abzuholen
            'Am Zielorte den fcs-FOlder anlegen
            If Not (System.IO.Directory.Exists(Synczielfolder)) Then
                System.IO.Directory.CreateDirectory(Synczielfolder)
            End If
            'Am Zielort file löschen und wenn Time _ der datei aktuell nicht neuer als diejenige in dateiablageort, dann hier neue kopieren
            If System.IO.File.Exists(Synczielfile) Then
                ' The local copy is refreshed whenever the two write times differ in either
                ' direction, while the path files below are refreshed only when their source is
                ' newer. Stamping the copy with the source's time makes the next call compare
                ' equal and skip the copy.
                If Not (System.IO.File.GetLastWriteTime(syncfile) = System.IO.File.GetLastWriteTime(Synczielfile)) Then
                    System.IO.File.Delete(Synczielfile)
                    System.IO.File.Copy(syncfile, Synczielfile)
                    System.IO.File.SetLastWriteTime(Synczielfile, System.IO.File.GetLastWriteTime(syncfile))
                End If
            Else
                System.IO.File.Copy(syncfile, Synczielfile)
            End If

            ' This document and every getval call read the local copy, not the file in Syncpfad.
            ' DisplayElement only serves the presence check for strings, and getval loads the file
            ' again for each value it returns.
            Dim Dokument As XDocument = XDocument.Load(Synczielfile)
            Dim DisplayElement As XElement = Dokument.Elements.Single
            Dim i0 As Integer
            Dim i1 As Integer
            Dim i2 As Integer
            Dim index As String
            Dim farbstring As String
            Dim teilfarbstring As String
            Dim teilfarbzahl As Integer


            Dim fonttyp As String
            Dim fontgr As Single
            Dim fontstl As System.Drawing.FontStyle
            Dim fontunit As System.Drawing.GraphicsUnit
            Dim fontchsd As Byte
            Dim fontvertfnt As Boolean
            Dim Font_des_Settings As System.Drawing.Font


            'Soviele Settings, wie haben, zu zählen (ab 1)
            Dim Anzahl_Einstellungen As Integer
            ' The property count of globalSettings bounds the import loop, and Settings_List is
            ' filled as in the save routines.
            Anzahl_Einstellungen = globalSettings.Default.Properties.Count
            'nach Anzahl globalSettings festlegen welche Werte im Verzeichnis gespeichert werden, dies ist in der Reiehenfolge der Settings.Default. festgelegt.
            Dim Settings_List(1000) As String
            Dim iList As Integer
            For iList = 1 To Anzahl_Einstellungen
                Settings_List(iList) = "Var" & iList
            Next
            'gleichzeitig müssen die auszutauschenden Sachen benannt werden
            Settings_List(1) = "TempOrdner"
            ' These are the same names globalsettings_erstellen writes, so each element of such a
            ' file is found again under its own name.
            Settings_List(2) = "Switch_standardampel"
            Settings_List(3) = "CustomImageOrdner"
            Settings_List(4) = "ampelimagegr"
            Settings_List(5) = "ampelimagegr_ve"
            Settings_List(6) = "ampelimagege"
            Settings_List(7) = "ampelimagege_ve"
            Settings_List(8) = "ampelimager"
            Settings_List(9) = "ampelimager_ve"
            Settings_List(10) = "PostItColor"
            Settings_List(11) = "Customer_ID"
            Settings_List(12) = "Customer_logo"
            Settings_List(13) = "template_de"
            Settings_List(14) = "template_en"
            Settings_List(15) = "library_chart"
            Settings_List(16) = "library_diagram"
            Settings_List(17) = "library_flex"
            Settings_List(18) = "library_flex_name_de"
            Settings_List(19) = "library_flex_name_en"
            Settings_List(20) = "link_company1"
            Settings_List(21) = "link_company2"
            Settings_List(22) = "link_company3"
            Settings_List(23) = "color_CD_shape1"
            Settings_List(24) = "color_CD_shape2"
            Settings_List(25) = "color_CD_shape3"
            Settings_List(26) = "color_CD_shape4"
            Settings_List(27) = "color_CD_shape5"
            Settings_List(28) = "color_CD_shape6"
            Settings_List(29) = "color_CD_shape7"
            Settings_List(30) = "color_CD_shape8"
            Settings_List(31) = "color_CD_shape9"
            Settings_List(32) = "color_CD_shape10"
            Settings_List(33) = "mark_color"
            Settings_List(34) = "mark_format_bold"
            Settings_List(35) = "mark_format_italic"
            Settings_List(36) = "mark_format_underline"
            Settings_List(37) = "font_standard"
            Settings_List(38) = "stempel_color"
            Settings_List(39) = "stempel_font_color"
            Settings_List(40) = "template_english_exists"
            Settings_List(41) = "library_diagram_exists"
            Settings_List(42) = "library_flex_exists"
            Settings_List(43) = "harvey_color1"
            Settings_List(44) = "harvey_color2"
            Settings_List(45) = "harvey_color3"
            Settings_List(46) = "number_color1"
            Settings_List(47) = "number_color2"
            Settings_List(48) = "number_color3"
            Settings_List(49) = "number_color1_front"
            Settings_List(50) = "number_color2_front"
            Settings_List(51) = "number_color3_front"
            Settings_List(52) = "plusminus_color1"
            Settings_List(53) = "plusminus_color2"
            Settings_List(54) = "plusminus_color3"
            Settings_List(55) = "plusminus_color1_front"
            Settings_List(56) = "plusminus_color2_front"
            Settings_List(57) = "plusminus_color3_front"
            Settings_List(58) = "pfeil_color1"
            Settings_List(59) = "pfeil_color2"
            Settings_List(60) = "pfeil_color3"
            Settings_List(61) = "pfeil_color1_front"
            Settings_List(62) = "pfeil_color2_front"
            Settings_List(63) = "pfeil_color3_front"
            Settings_List(64) = "Sub_Unterschrift_Schriftart"
            Settings_List(65) = "Sub_Unterschrift_Fett"
            Settings_List(66) = "Sub_Unterschrift_Kursiv"
            Settings_List(67) = "Sub_Unterschrift_Schriftgröße"
            Settings_List(68) = "Sub_Unterschrift_Schriftfarbe"
            Settings_List(69) = "rasterrand_unten"
            Settings_List(70) = "rasterabstand_oben"
            Settings_List(71) = "ampelimagegr_kl"
            Settings_List(72) = "ampelimagege_kl"
            Settings_List(73) = "ampelimager_kl"
            Settings_List(74) = "zeilenabstand_eins"
            Settings_List(75) = "zeilenabstand_zwei"
            Settings_List(76) = "zeilenabstand_drei"
            Settings_List(77) = "status_farbe_box"
            Settings_List(78) = "status_farbe_haken"
            Settings_List(79) = "status_farbe_kreuz"
            Settings_List(80) = "PostIt_x"
            Settings_List(81) = "PostIt_y"
            Settings_List(82) = "Stempel_x"
            Settings_List(83) = "Stempel_y"
            Settings_List(84) = "Stempel_hoch"
            Settings_List(85) = "Stempel_breit"
            Settings_List(86) = "stdForm_farbe"
            Settings_List(87) = "stdform_randfarbe"
            Settings_List(88) = "stdform_randdicke"
            Settings_List(89) = "stoerer_farbe"
            Settings_List(90) = "status_randdicke"
            Settings_List(91) = "stdtxt_groesse"
            Settings_List(92) = "stdtxt_zeilenabstand"
            Settings_List(93) = "stdtxt_seitenrand"
            Settings_List(94) = "stdtxt_Ausr_hor"
            Settings_List(95) = "stdtxt_Ausr_ver"
            Settings_List(96) = "stdtxt_Gr_anp"
            Settings_List(97) = "Syncpfad"
            Settings_List(98) = "Syncfilename"
            Settings_List(99) = "Aufz_haupt_zeichen"
            Settings_List(100) = "Aufz_haupt_farbe"
            Settings_List(101) = "Aufz_haupt_font"
            Settings_List(102) = "Aufz_sub_zeichen"
            Settings_List(103) = "Aufz_sub_farbe"
            Settings_List(104) = "Aufz_sub_font"
            Settings_List(105) = "Dateiname_Pos_y"
            Settings_List(106) = "rasterrand_links"
            Settings_List(107) = "rasterrand_rechts"
            Settings_List(108) = "Sub_Unterschrift_oben"
            Settings_List(109) = "Dateiname_Pos_x"
            Settings_List(110) = "font_standard_color"
            Settings_List(111) = "Stempel_fontsize"
            Settings_List(112) = "Aufz_haupt_imageSwitch"
            Settings_List(113) = "Aufz_haupt_image"
            Settings_List(114) = "Aufz_sub_imageSwitch"
            Settings_List(115) = "Aufz_sub_image"


            'bestehende Settings zunächst resetten
            globalSettings.Default.Reset()

            ' Importieren der Einstellungen von xmlfile

            'Ziel alle Listenelement zunächst durchlaufen mit dem Ergebnis der Überprüfung der ListenElements ob es (Type 1)Bool, (Type 2)String, (Type3) Farbe ist,
            For i0 = 1 To Anzahl_Einstellungen
                ' The store was reset just above, so any setting the loop cannot set keeps its
                ' default rather than its previous value. On Error Resume Next stays in force for
                ' the rest of this routine, including the file copying further down. Err.Clear at
                ' the start of each pass means the Err.Number checks see only this setting's
                ' errors.
                On Error Resume Next ' bei fehlerhafter Zuweisung (zB Font in Color) Einstellung ignorieren.
                Err.Clear()

                ' The type of each setting's current default value picks the parser. Strings take
                ' getval's text as it is, but only for names present in the file, so getval's
                ' "Empty" for a missing name never becomes a string value.
                If globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.String" Then
                    ' Strings are taken verbatim. A name missing from the file keeps its
                    ' default.
                    If DisplayElement.Elements(Settings_List(i0)).Count > 0 Then globalSettings.Default.Item(Settings_List(i0)) = getval(Settings_List(i0), Synczielfile)
                ElseIf globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Drawing.Color" Then
                    'Untersuche ob Farbstring einen Eintrag (Xrgb=") oder [farbe] enthält, daraus dann jeweiliges Ergebnis bilden.
                    If InStr(getval(Settings_List(i0), Synczielfile), "R=") > 0 Then
                        ' RGB form, as Color.ToString writes it for colours without a name: "Color
                        ' [A=255, R=10, G=20, B=30]". Len minus the position of "R=" minus 1
                        ' leaves the text after the "=", here "10, G=20, B=30]", which is cut at
                        ' the comma to "10". G is cut the same way and B at "]". Alpha is not
                        ' read.
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "R=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        teilfarbzahl = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "G=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        i2 = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "B=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)
                        i1 = index
                        ' Err.Number covers the whole cutting sequence above, so an error in any
                        ' of R, G or B, such as non-numeric text, keeps the default colour.
                        If Err.Number = 0 Then globalSettings.Default.Item(Settings_List(i0)) = System.Drawing.ColorTranslator.FromOle(RGB(teilfarbzahl, i2, i1))

                    Else
                        ' Named form, e.g. "Color [Red]": the text after "[" up to "]" is "Red",
                        ' and ColorTranslator.FromHtml turns it into that colour. A missing
                        ' element arrives as "Empty", which has no "]"; Left then gets -1 and
                        ' raises, so the default stays.
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "[")) 'entfernt den Selector [ auf linker Seite
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)

                        If Err.Number = 0 Then globalSettings.Default.Item(Settings_List(i0)) = System.Drawing.ColorTranslator.FromHtml(index)

                    End If
                ElseIf globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Boolean" Then
                    Dim b_b As Boolean
                    ' The text becomes a Boolean by assignment, so "True" and "False" work.
                    ' "Empty" or any other text raises, and the Err.Number check keeps the
                    ' default.
                    b_b = getval(Settings_List(i0), Synczielfile)
                    If Err.Number = 0 Then globalSettings.Default.Item(Settings_List(i0)) = b_b
                ElseIf globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Drawing.Font" Then
                    'Untersuche ob font Einträge (...="..." enthält, daraus dann jeweiliges Ergebnis bilden.
                    fonttyp = "Arial"
                    ' These defaults are set afresh for every font setting. When the text has no
                    ' "Name=", as with the "Empty" returned for a missing element, the font is
                    ' built entirely from them and replaces the default font.
                    fontgr = 26.25
                    fontstl = System.Drawing.FontStyle.Regular
                    fontunit = System.Drawing.GraphicsUnit.Point
                    fontchsd = 1
                    fontvertfnt = False
                    If InStr(getval(Settings_List(i0), Synczielfile), "Name=") > 0 Then
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        ' Each field is cut from the text Font.ToString gives. The value begins
                        ' after the key's "=", since subtracting the key's length minus one leaves
                        ' only what follows it. It ends at the next ",", at ", Units=" for Size,
                        ' or at "]" for GdiVerticalFont. Units is the GraphicsUnit number cast
                        ' back directly. Style is not part of that text, so fontstl stays Regular.
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Name=") - 4)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fonttyp = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Size=") - 4)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ", Units=") - 1)
                        fontgr = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Units=") - 5)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fontunit = CInt(index)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "GdiCharSet=") - 10)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fontchsd = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "GdiVerticalFont=") - 15)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)
                        fontvertfnt = index
                    End If
                    ' If one part fails to parse, that statement is skipped and its variable keeps
                    ' the default set above, so a partly readable text yields a mix of read and
                    ' default parts.
                    Font_des_Settings = New System.Drawing.Font(fonttyp, fontgr, fontstl, fontunit, fontchsd, fontvertfnt)
                    globalSettings.Default.Item(Settings_List(i0)) = Font_des_Settings

                Else
                    ' Other types: Int32 and Double are converted from the text, and a failing
                    ' conversion skips the assignment and leaves the default. Types not checked
                    ' here keep their defaults.
                    If Settings_List(i0) = "hash" Then
                        Continue For

                    ElseIf globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Int32" Then
                        globalSettings.Default.Item(Settings_List(i0)) = System.Convert.ToInt32(getval(Settings_List(i0), Synczielfile))
                    ElseIf globalSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Double" Then
                        globalSettings.Default.Item(Settings_List(i0)) = System.Convert.ToDouble(getval(Settings_List(i0), Synczielfile))

                    End If
                End If
            Next


            'Portieren der pfade Dateien und bilder
            Dim Settings_pfade_List(150) As String 'List erstellen aller Filenames/Pfade 
            ' The same 17 path names and order as in the save routines.
            For iList = 1 To Anzahl_Einstellungen
                Settings_pfade_List(iList) = "Var" & iList
            Next
            'Portieren der Informationen
            Settings_pfade_List(1) = "ampelimagegr"
            Settings_pfade_List(2) = "ampelimagegr_ve"
            Settings_pfade_List(3) = "ampelimagege"
            Settings_pfade_List(4) = "ampelimagege_ve"
            Settings_pfade_List(5) = "ampelimager"
            Settings_pfade_List(6) = "ampelimager_ve"
            Settings_pfade_List(7) = "ampelimagegr_kl"
            Settings_pfade_List(8) = "ampelimagege_kl"
            Settings_pfade_List(9) = "ampelimager_kl"
            Settings_pfade_List(10) = "Customer_logo"
            Settings_pfade_List(11) = "template_de"
            Settings_pfade_List(12) = "template_en"
            Settings_pfade_List(13) = "library_chart"
            Settings_pfade_List(14) = "library_diagram"
            Settings_pfade_List(15) = "library_flex"
            Settings_pfade_List(16) = "Aufz_haupt_image"
            Settings_pfade_List(17) = "Aufz_sub_image"

            Dim i12 As Integer
            Dim pfad_smartsync As String
            Dim filename_smartsync As String
            Dim pfad_settings As String
            Dim Ordnerstrukturname As String
            ' Path values now come from the loaded store. "leer" and "" need no action, and a path
            ' whose file does not exist stays as it is. A path to an existing file is copied into
            ' Synczielfolder, and the setting is redirected to the copy.
            For i12 = 1 To 17
                pfad_smartsync = globalSettings.Default.Item(Settings_pfade_List(i12)).ToString 'Filename und Pfad für Settings aus Smartsync auslesen
                filename_smartsync = Microsoft.VisualBasic.Right(pfad_smartsync, pfad_smartsync.Length - InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
                pfad_settings = Microsoft.VisualBasic.Left(pfad_smartsync, InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
                ' Every path file goes into the one folder Synczielfolder, whatever folder it came
                ' from, so two files of the same name from different folders share one copy there.
                Ordnerstrukturname = Synczielfolder
                If (pfad_smartsync = "leer") Then
                    'Takes Smartsync Default Value (keine handlung erforderlich)
                ElseIf (pfad_smartsync = "") Then
                    'Settings Default Value wird verwendet (keine handlung erforderlich) 
                Else

                    'prüfen ob Datei existiert
                    If System.IO.File.Exists(pfad_smartsync) Then
                        If Not (System.IO.Directory.Exists(Ordnerstrukturname)) Then 'neuen pfad in Zielverzeichnis anlegen
                            System.IO.Directory.CreateDirectory(Ordnerstrukturname)
                        End If
                        'überprüfe ob datei existiert
                        If System.IO.File.Exists(Ordnerstrukturname & filename_smartsync) Then
                            'datei existiert bereits, überprüfen, ob Dateien unterschiedliches Änderungsdatum aufweisen
                            globalSettings.Default.Item(Settings_pfade_List(i12)) = Ordnerstrukturname & filename_smartsync
                            ' An existing copy is replaced only when the source is strictly newer,
                            ' and the setting points at the copy either way.
                            If System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync) > System.IO.File.GetLastWriteTime(Ordnerstrukturname & filename_smartsync) Then
                                System.IO.File.Delete(Ordnerstrukturname & filename_smartsync)
                                System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                System.IO.File.SetLastWriteTime(Ordnerstrukturname & filename_smartsync, System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync)) 'verändertes Änderungsdatum zuweisen
                            End If

                        Else 'datei existiert noch nicht!
                            ' An empty name part leaves the setting unchanged; otherwise the
                            ' setting is redirected and the file copied.
                            If (filename_smartsync = "leer") Then
                            ElseIf (filename_smartsync = "") Then
                            Else
                                globalSettings.Default.Item(Settings_pfade_List(i12)) = Ordnerstrukturname & filename_smartsync
                                System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                            End If
                        End If

                    End If
                End If
            Next

        End If
    End Sub

    '_________________________________________________________________________________________________________


    Public Sub customsettings_laden(file As String)
        ' Loads customSettings from the file given, by the same steps as globalsettings_laden, and
        ' then calls neue_Presi so the colour pane is rebuilt with the new values. The sync
        ' location comes from the argument here, not from localSettings.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("customsettings_laden ")
        End If

        '-Ermitteln des Filenames 1. ohne Pfad (und Endung??)
        Dim Syn_file As String
        Syn_file = Globals.ThisAddIn.myright(file, file.Length - InStrRev(file.Replace("/", "\"), "\"))
        ' Syncfilename and Syncpfad are stored first, but customSettings.Default.Reset() before
        ' the import sets them back to defaults. Afterwards they hold the file's own Syncfilename
        ' and Syncpfad elements, or the defaults when the file lacks them.
        customSettings.Default.Syncfilename = Syn_file


        '-Ermitteln des Dateipfades 2. ohne Datei
        Dim Syn_pfad As String
        Syn_pfad = Globals.ThisAddIn.myleft(file, InStrRev(file.Replace("/", "\"), "\"))
        customSettings.Default.Syncpfad = Syn_pfad

        'Änderung Synczielpfad
        localSettings.Default.Synczielpfad = Environ("APPDATA") & "\BrasaVio\"

        Dim Synczielfile As String
        Dim Synczielfolder As String
        Dim Synczielpfad As String
        Synczielpfad = localSettings.Default.Synczielpfad

        ' file is rebuilt from its two parts, and a "\" is added when the folder part does not end
        ' in one, for example when it ended in "/".
        If Microsoft.VisualBasic.Right(Syn_pfad, 1) = "\" Then
            file = Syn_pfad & Syn_file
        Else
            file = Syn_pfad & "\" & Syn_file
        End If

        ' Synczielpfad was just set ending in "\", so this branch applies: for "b.fcs" the copy
        ' lands beside the folder "bFiles\" under APPDATA.
        If Microsoft.VisualBasic.Right(Synczielpfad, 1) = "\" Then
            Synczielfile = Synczielpfad & Syn_file
            ' Example: Syn_file "b.fcs" gives "...\BrasaVio\bFiles\". Syn_file must
            ' contain a ".".
            Synczielfolder = Synczielpfad & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "Files\"
        Else
            Synczielfile = Synczielpfad & "\" & Syn_file
            Synczielfolder = Synczielpfad & Microsoft.VisualBasic.Left(Syn_file, InStrRev(Syn_file, ".") - 1) & "\Files\"
        End If
        'Datei existiert nicht
        If Not System.IO.File.Exists(file) Then
            ' A missing file gives a message only; customSettings is not reset and neue_Presi is
            ' not called.
            MsgBox("Settings nicht gefunden")
        Else

            'Hier Zielverzeichnisse und Dateien erzeugen bzw. überschreiben, um Setings dort abzuholen
            'Am Zielorte den fcs-FOlder anlegen
            If Not (System.IO.Directory.Exists(Synczielfolder)) Then
                System.IO.Directory.CreateDirectory(Synczielfolder)
            End If
            'Am Zielort file löschen und wenn Time _ der datei aktuell nicht neuer als diejenige in dateiablageort, dann hier neue kopieren
            If System.IO.File.Exists(Synczielfile) Then
                ' As in the global load, the local copy is refreshed on any difference in write
                ' time and stamped with the source's time.
                If Not (System.IO.File.GetLastWriteTime(file) = System.IO.File.GetLastWriteTime(Synczielfile)) Then
                    System.IO.File.Delete(Synczielfile)
                    System.IO.File.Copy(file, Synczielfile)
                    System.IO.File.SetLastWriteTime(Synczielfile, System.IO.File.GetLastWriteTime(file))
                End If
            Else
                System.IO.File.Copy(file, Synczielfile)
            End If


            ' As in the global load, DisplayElement only checks that an element exists, and each
            ' value is read through getval from this local copy.
            Dim Dokument As XDocument = XDocument.Load(Synczielfile)
            Dim DisplayElement As XElement = Dokument.Elements.Single
            Dim i0 As Integer
            Dim i1 As Integer
            Dim i2 As Integer
            Dim index As String
            Dim farbstring As String
            Dim teilfarbstring As String
            Dim teilfarbzahl As Integer

            Dim fonttyp As String
            Dim fontgr As Single
            Dim fontstl As System.Drawing.FontStyle
            Dim fontunit As System.Drawing.GraphicsUnit
            Dim fontchsd As Byte
            Dim fontvertfnt As Boolean
            Dim Font_des_Settings As System.Drawing.Font


            'Soviele Settings, wie haben, zu zählen (ab 1)
            Dim Anzahl_Einstellungen As Integer
            ' The property count of customSettings bounds the import loop below.
            Anzahl_Einstellungen = customSettings.Default.Properties.Count
            'nach Anzahl CustomSettings festlegen welche Werte im Verzeichnis gespeichert werden, dies ist in der Reiehenfolge der Settings.Default. festgelegt.
            Dim Settings_List(1000) As String
            Dim iList As Integer
            For iList = 1 To Anzahl_Einstellungen
                Settings_List(iList) = "Var" & iList
            Next
            'gleichzeitig müssen die auszutauschenden Sachen benannt werden
            Settings_List(1) = "TempOrdner"
            Settings_List(2) = "Switch_standardampel"
            Settings_List(3) = "CustomImageOrdner"
            Settings_List(4) = "ampelimagegr"
            Settings_List(5) = "ampelimagegr_ve"
            Settings_List(6) = "ampelimagege"
            Settings_List(7) = "ampelimagege_ve"
            Settings_List(8) = "ampelimager"
            Settings_List(9) = "ampelimager_ve"
            Settings_List(10) = "PostItColor"
            Settings_List(11) = "Customer_ID"
            Settings_List(12) = "Customer_logo"
            Settings_List(13) = "template_de"
            Settings_List(14) = "template_en"
            Settings_List(15) = "library_chart"
            Settings_List(16) = "library_diagram"
            Settings_List(17) = "library_flex"
            Settings_List(18) = "library_flex_name_de"
            Settings_List(19) = "library_flex_name_en"
            Settings_List(20) = "link_company1"
            Settings_List(21) = "link_company2"
            Settings_List(22) = "link_company3"
            Settings_List(23) = "color_CD_shape1"
            Settings_List(24) = "color_CD_shape2"
            Settings_List(25) = "color_CD_shape3"
            Settings_List(26) = "color_CD_shape4"
            Settings_List(27) = "color_CD_shape5"
            Settings_List(28) = "color_CD_shape6"
            Settings_List(29) = "color_CD_shape7"
            Settings_List(30) = "color_CD_shape8"
            Settings_List(31) = "color_CD_shape9"
            Settings_List(32) = "color_CD_shape10"
            Settings_List(33) = "mark_color"
            Settings_List(34) = "mark_format_bold"
            Settings_List(35) = "mark_format_italic"
            Settings_List(36) = "mark_format_underline"
            Settings_List(37) = "font_standard"
            Settings_List(38) = "stempel_color"
            Settings_List(39) = "stempel_font_color"
            Settings_List(40) = "template_english_exists"
            Settings_List(41) = "library_diagram_exists"
            Settings_List(42) = "library_flex_exists"
            Settings_List(43) = "harvey_color1"
            Settings_List(44) = "harvey_color2"
            Settings_List(45) = "harvey_color3"
            Settings_List(46) = "number_color1"
            Settings_List(47) = "number_color2"
            Settings_List(48) = "number_color3"
            Settings_List(49) = "number_color1_front"
            Settings_List(50) = "number_color2_front"
            Settings_List(51) = "number_color3_front"
            Settings_List(52) = "plusminus_color1"
            Settings_List(53) = "plusminus_color2"
            Settings_List(54) = "plusminus_color3"
            Settings_List(55) = "plusminus_color1_front"
            Settings_List(56) = "plusminus_color2_front"
            Settings_List(57) = "plusminus_color3_front"
            Settings_List(58) = "pfeil_color1"
            Settings_List(59) = "pfeil_color2"
            Settings_List(60) = "pfeil_color3"
            Settings_List(61) = "pfeil_color1_front"
            Settings_List(62) = "pfeil_color2_front"
            Settings_List(63) = "pfeil_color3_front"
            Settings_List(64) = "Sub_Unterschrift_Schriftart"
            Settings_List(65) = "Sub_Unterschrift_Fett"
            Settings_List(66) = "Sub_Unterschrift_Kursiv"
            Settings_List(67) = "Sub_Unterschrift_Schriftgröße"
            Settings_List(68) = "Sub_Unterschrift_Schriftfarbe"
            Settings_List(69) = "rasterrand_unten"
            Settings_List(70) = "rasterabstand_oben"
            Settings_List(71) = "ampelimagegr_kl"
            Settings_List(72) = "ampelimagege_kl"
            Settings_List(73) = "ampelimager_kl"
            Settings_List(74) = "zeilenabstand_eins"
            Settings_List(75) = "zeilenabstand_zwei"
            Settings_List(76) = "zeilenabstand_drei"
            Settings_List(77) = "status_farbe_box"
            Settings_List(78) = "status_farbe_haken"
            Settings_List(79) = "status_farbe_kreuz"
            Settings_List(80) = "PostIt_x"
            Settings_List(81) = "PostIt_y"
            Settings_List(82) = "Stempel_x"
            Settings_List(83) = "Stempel_y"
            Settings_List(84) = "Stempel_hoch"
            Settings_List(85) = "Stempel_breit"
            Settings_List(86) = "stdForm_farbe"
            Settings_List(87) = "stdform_randfarbe"
            Settings_List(88) = "stdform_randdicke"
            Settings_List(89) = "stoerer_farbe"
            Settings_List(90) = "status_randdicke"
            Settings_List(91) = "stdtxt_groesse"
            Settings_List(92) = "stdtxt_zeilenabstand"
            Settings_List(93) = "stdtxt_seitenrand"
            Settings_List(94) = "stdtxt_Ausr_hor"
            Settings_List(95) = "stdtxt_Ausr_ver"
            Settings_List(96) = "stdtxt_Gr_anp"
            Settings_List(97) = "Syncpfad"
            Settings_List(98) = "Syncfilename"
            Settings_List(99) = "Aufz_haupt_zeichen"
            Settings_List(100) = "Aufz_haupt_farbe"
            Settings_List(101) = "Aufz_haupt_font"
            Settings_List(102) = "Aufz_sub_zeichen"
            Settings_List(103) = "Aufz_sub_farbe"
            Settings_List(104) = "Aufz_sub_font"
            Settings_List(105) = "Dateiname_Pos_y"
            Settings_List(106) = "rasterrand_links"
            Settings_List(107) = "rasterrand_rechts"
            Settings_List(108) = "Sub_Unterschrift_oben"
            Settings_List(109) = "Dateiname_Pos_x"
            Settings_List(110) = "font_standard_color"
            Settings_List(111) = "Stempel_fontsize"
            Settings_List(112) = "Aufz_haupt_imageSwitch"
            Settings_List(113) = "Aufz_haupt_image"
            Settings_List(114) = "Aufz_sub_imageSwitch"
            Settings_List(115) = "Aufz_sub_image"


            'bestehende Settings zunächst resetten
            customSettings.Default.Reset()

            ' Importieren der Einstellungen von xmlfile

            'Ziel alle Listenelement zunächst durchlaufen mit dem Ergebnis der Überprüfung der ListenElements ob es (Type 1)Bool, (Type 2)String, (Type3) Farbe ist,
            For i0 = 1 To Anzahl_Einstellungen
                ' Same parsing as globalsettings_laden, chosen by the type of each default value.
                ' On Error Resume Next again stays on for the rest of the routine, so failures in
                ' the path loop below are passed over as well.
                On Error Resume Next
                Err.Clear()
                ' Only strings present in the file are set, so a missing name keeps the default
                ' after the reset.
                If customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.String" Then
                    If DisplayElement.Elements(Settings_List(i0)).Count > 0 Then customSettings.Default.Item(Settings_List(i0)) = getval(Settings_List(i0), Synczielfile)

                ElseIf customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Drawing.Color" Then
                    'Untersuche ob Farbstring einen Eintrag (Xrgb=") oder [farbe] enthält, daraus dann jeweiliges Ergebnis bilden.

                    If InStr(getval(Settings_List(i0), Synczielfile), "R=") > 0 Then
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "R=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        teilfarbzahl = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "G=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        i2 = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "B=") - 1)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)
                        i1 = index
                        ' Any error while cutting R, G or B leaves Err.Number set, and the default
                        ' colour is kept.
                        If Err.Number = 0 Then customSettings.Default.Item(Settings_List(i0)) = System.Drawing.ColorTranslator.FromOle(RGB(teilfarbzahl, i2, i1))

                    Else
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "[")) 'entfernt den Selector [ auf linker Seite
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)

                        ' "Empty" or text without "]" raises in Left, so the default colour stays.
                        If Err.Number = 0 Then customSettings.Default.Item(Settings_List(i0)) = System.Drawing.ColorTranslator.FromHtml(index)

                    End If
                ElseIf customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Boolean" Then
                    Dim b_b As Boolean
                    b_b = getval(Settings_List(i0), Synczielfile)
                    ' Text that does not convert to Boolean raises, and the setting keeps its
                    ' default.
                    If Err.Number = 0 Then customSettings.Default.Item(Settings_List(i0)) = b_b
                ElseIf customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Drawing.Font" Then

                    'Untersuche ob font Einträge (...="..." enthält, daraus dann jeweiliges Ergebnis bilden.
                    fonttyp = "Arial"
                    fontgr = 26.25
                    fontstl = System.Drawing.FontStyle.Regular
                    fontunit = System.Drawing.GraphicsUnit.Point
                    fontchsd = 1
                    fontvertfnt = False
                    If InStr(getval(Settings_List(i0), Synczielfile), "Name=") > 0 Then
                        farbstring = getval(Settings_List(i0), Synczielfile)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Name=") - 4)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fonttyp = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Size=") - 4)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ", Units=") - 1)
                        fontgr = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "Units=") - 5)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fontunit = CInt(index)
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "GdiCharSet=") - 10)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, ",") - 1)
                        fontchsd = index
                        teilfarbstring = Microsoft.VisualBasic.Right(farbstring, Len(farbstring) - InStr(farbstring, "GdiVerticalFont=") - 15)
                        index = Microsoft.VisualBasic.Left(teilfarbstring, InStr(teilfarbstring, "]") - 1)
                        fontvertfnt = index

                    End If
                    ' Unlike colours and Booleans, the font is assigned without an Err.Number
                    ' check. A font whose text fails partway is still stored, made of the parts
                    ' read plus defaults.
                    Font_des_Settings = New System.Drawing.Font(fonttyp, fontgr, fontstl, fontunit, fontchsd, fontvertfnt)
                    customSettings.Default.Item(Settings_List(i0)) = Font_des_Settings
                Else
                    If Settings_List(i0) = "hash" Then
                        Continue For
                    ElseIf customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Int32" Then
                        ' A failed Int32 or Double conversion skips its assignment and leaves the
                        ' default.
                        customSettings.Default.Item(Settings_List(i0)) = System.Convert.ToInt32(getval(Settings_List(i0), Synczielfile))
                    ElseIf customSettings.Default.Item(Settings_List(i0)).GetType().ToString = "System.Double" Then
                        customSettings.Default.Item(Settings_List(i0)) = System.Convert.ToDouble(getval(Settings_List(i0), Synczielfile))

                    End If
                End If
            Next

            'Portieren der pfade Dateien und bilder
            Dim Settings_pfade_List(150) As String 'List erstellen aller Filenames/Pfade 
            For iList = 1 To Anzahl_Einstellungen
                Settings_pfade_List(iList) = "Var" & iList
            Next
            'Portieren der Informationen
            Settings_pfade_List(1) = "ampelimagegr"
            Settings_pfade_List(2) = "ampelimagegr_ve"
            Settings_pfade_List(3) = "ampelimagege"
            Settings_pfade_List(4) = "ampelimagege_ve"
            Settings_pfade_List(5) = "ampelimager"
            Settings_pfade_List(6) = "ampelimager_ve"
            Settings_pfade_List(7) = "ampelimagegr_kl"
            Settings_pfade_List(8) = "ampelimagege_kl"
            Settings_pfade_List(9) = "ampelimager_kl"
            Settings_pfade_List(10) = "Customer_logo"
            Settings_pfade_List(11) = "template_de"
            Settings_pfade_List(12) = "template_en"
            Settings_pfade_List(13) = "library_chart"
            Settings_pfade_List(14) = "library_diagram"
            Settings_pfade_List(15) = "library_flex"
            Settings_pfade_List(16) = "Aufz_haupt_image"
            Settings_pfade_List(17) = "Aufz_sub_image"

            Dim i12 As Integer
            Dim pfad_smartsync As String
            Dim filename_smartsync As String
            Dim pfad_settings As String
            Dim Ordnerstrukturname As String
            For i12 = 1 To 17
                ' The paths come from the freshly loaded customSettings; "leer" and "" are left
                ' alone.
                pfad_smartsync = customSettings.Default.Item(Settings_pfade_List(i12)).ToString
                filename_smartsync = Microsoft.VisualBasic.Right(pfad_smartsync, pfad_smartsync.Length - InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
                pfad_settings = Microsoft.VisualBasic.Left(pfad_smartsync, InStrRev(pfad_smartsync.Replace("/", "\"), "\"))
                ' Every path file goes into the one Synczielfolder, whatever folder it came from.
                Ordnerstrukturname = Synczielfolder 'jedoch Ordnerstruktur von settings für alle einstellungen
                If (pfad_smartsync = "leer") Then
                    'Takes Smartsync Default Value (keine handlung erforderlich)
                ElseIf (pfad_smartsync = "") Then
                Else

                    'prüfen ob Datei existiert
                    If System.IO.File.Exists(pfad_smartsync) Then
                        If Not (System.IO.Directory.Exists(Ordnerstrukturname)) Then 'neuen pfad in Zielverzeichnis anlegen
                            System.IO.Directory.CreateDirectory(Ordnerstrukturname)
                        End If
                        'überprüfe ob datei existiert
                        If System.IO.File.Exists(Ordnerstrukturname & filename_smartsync) Then
                            'datei existiert bereits, überprüfen, ob Dateien unterschiedliches Änderungsdatum aufweisen
                            customSettings.Default.Item(Settings_pfade_List(i12)) = Ordnerstrukturname & filename_smartsync
                            ' The copy is replaced only when the source is strictly newer, and the
                            ' setting points at the copy either way.
                            If System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync) > System.IO.File.GetLastWriteTime(Ordnerstrukturname & filename_smartsync) Then
                                System.IO.File.Delete(Ordnerstrukturname & filename_smartsync)
                                System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                                System.IO.File.SetLastWriteTime(Ordnerstrukturname & filename_smartsync, System.IO.File.GetLastWriteTime(pfad_settings & filename_smartsync)) 'verändertes Änderungsdatum zuweisen               
                            End If

                        Else 'datei existiert noch nicht!
                            If (filename_smartsync = "leer") Then
                            ElseIf (filename_smartsync = "") Then
                            Else
                                customSettings.Default.Item(Settings_pfade_List(i12)) = Ordnerstrukturname & filename_smartsync
                                System.IO.File.Copy(pfad_settings & filename_smartsync, Ordnerstrukturname & filename_smartsync)
                            End If
                        End If

                    End If
                End If
            Next
            ' neue_Presi runs only after a file was found and loaded, so the colour pane is
            ' rebuilt with the new customSettings. It does nothing without a licence or in
            ' protected view.
            neue_Presi()
        End If
    End Sub
#End Region
    '_________________________________________________________________________________________________________

    '_________________________________________________________________________________________________________
#Region "Automatische Synchronisation"
    Public Sub autosync()
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("autosnyc")
        End If
        ' The flag is set True and saved before loading, so a failure later in the routine does
        ' not make the preset run again on the next call.
        ' Without a preset ("") the Autosync branch below runs.
        If localSettings.Default.CorporatePreSet_initally_loaded = False And CorporatePreSet <> "" Then
            ' First preset: its settings file, a template and a logo come from the add-in's
            ' resources and go to a folder under the user's profile, built with GetUserName. The
            ' logo is written only if absent, while the other two are rewritten each time. A
            ' preset value other than the two handled names does nothing and leaves the flag
            ' False.
            If CorporatePreSet = "ALVAVEL" Then
                Dim eonsettingsname As String
                eonsettingsname = "alvavel.fcs"
                Dim Syncziel As String
                Dim SynczielOV As String
                ' Syncziel receives the written files. SynczielOV is used only for the template_de
                ' path set after loading.
                Syncziel = "C:\Users\" & ribboninstanz.GetUserName() & "\TemplatesBase\MSOffice.2010\ALVAVEL\"
                SynczielOV = "C:\Users\" & ribboninstanz.GetUserName() & "\TemplatesBase\MSOffice.365\ALVAVEL\"

                If Not System.IO.Directory.Exists(Syncziel) Then
                    System.IO.Directory.CreateDirectory(Syncziel)
                End If
                ' FreeFile gives an unused file number for FileOpen. Binary mode opens an existing
                ' file without truncating it, so the file is deleted first; otherwise a shorter
                ' resource would leave old bytes at its end.
                Dim filenames As Integer
                filenames = FreeFile()
                Dim Filename_Inclfilepath As String
                Dim Filename As String
                Dim Zielpfad As String
                Filename_Inclfilepath = Syncziel & eonsettingsname
                ' Filename and Zielpfad split the path just built, so they equal the fixed file
                ' name and Syncziel. They become localSettings Syncfilename and Syncpfad for
                ' globalsettings_laden to read.
                Filename = Globals.ThisAddIn.myright(Filename_Inclfilepath, Filename_Inclfilepath.Length - InStrRev(Filename_Inclfilepath.Replace("/", "\"), "\"))
                Zielpfad = Globals.ThisAddIn.myleft(Filename_Inclfilepath, InStrRev(Filename_Inclfilepath.Replace("/", "\"), "\"))

                If (IO.File.Exists(Filename_Inclfilepath)) Then
                    IO.File.Delete(Filename_Inclfilepath)
                End If

                FileOpen(filenames, Filename_Inclfilepath, OpenMode.Binary)
                FilePut(filenames, My.Resources.Resource1.alvavel)
                FileClose(filenames)
                Dim filenames2 As Integer
                Dim Filename2 As String
                Dim Filename2_Inclfilepath As String
                filenames2 = FreeFile()
                Filename2 = "ALVAVEL_PPT_Template.pptx"
                Filename2_Inclfilepath = Syncziel & Filename2

                If (IO.File.Exists(Filename2_Inclfilepath)) Then
                    IO.File.Delete(Filename2_Inclfilepath)
                End If

                FileOpen(filenames2, Filename2_Inclfilepath, OpenMode.Binary)
                FilePut(filenames2, My.Resources.Resource1.ALVAVEL_PPT_Template)
                FileClose(filenames2)
                ' An existing logo file is left as it is, and only a missing one is written from
                ' the resource.
                If Not (System.IO.File.Exists(Syncziel & "AlvavelMainLogo.gif")) Then
                    My.Resources.Resource1.AlvavelMainLogo.Save(Syncziel & "AlvavelMainLogo.gif")
                End If

                localSettings.Default.Syncpfad = Zielpfad
                localSettings.Default.Syncfilename = Filename

                localSettings.Default.CorporatePreSet_initally_loaded = True 'Wird als erstes aufgelesen, beim zweiten Aufruf bei getilter Zielverzeichnis kann es wieder auf false gesetzt
                localSettings.Default.Save()
                ' globalsettings_laden finds the resource file through Syncpfad and Syncfilename
                ' and copies it under APPDATA. It then resets and fills globalSettings and copies
                ' the files its paths name.
                globalsettings_laden()

                ' The resource file is deleted after loading. The globalsettings_erstellen call at
                ' the end writes the current globalSettings, including the two paths set here, to
                ' the same path with messages off. That recreates the file and copies the
                ' referenced files into its Files folder.
                System.IO.File.Delete(Filename_Inclfilepath)
                ' template_de points into SynczielOV and Customer_logo at the logo in Syncziel.
                ' Both replace the loaded values, and globalSettings is then saved with them.
                globalSettings.Default.template_de = SynczielOV & "ALVAVEL_Presentation.potx"
                globalSettings.Default.Customer_logo = Syncziel & "AlvavelMainLogo.gif"
                globalSettings.Default.Save()
                Globals.ThisAddIn.globalsettings_erstellen(Filename_Inclfilepath, False)

            ElseIf CorporatePreSet = "BRIRATOR" Then
                ' Second preset: the same sequence, but the settings file and logo go into
                ' globalSettings TempOrdner and no template is written. TempOrdner must end in
                ' "\", because names are appended to it directly.
                Dim essaisettingsname As String
                essaisettingsname = "brirator.fcs"

                Dim filenames As Integer
                filenames = FreeFile()
                Dim Filename_Inclfilepath As String
                Dim Filename As String
                Dim Zielpfad As String
                ' TempOrdner is read here before the load; the Customer_logo path below reads it
                ' again after globalsettings_laden has filled globalSettings.
                Filename_Inclfilepath = globalSettings.Default.TempOrdner & essaisettingsname
                Filename = Globals.ThisAddIn.myright(Filename_Inclfilepath, Filename_Inclfilepath.Length - InStrRev(Filename_Inclfilepath.Replace("/", "\"), "\"))
                Zielpfad = Globals.ThisAddIn.myleft(Filename_Inclfilepath, InStrRev(Filename_Inclfilepath.Replace("/", "\"), "\"))

                If (IO.File.Exists(Filename_Inclfilepath)) Then
                    IO.File.Delete(Filename_Inclfilepath)
                End If

                FileOpen(filenames, Filename_Inclfilepath, OpenMode.Binary)
                FilePut(filenames, My.Resources.ES_Resource.brirator)
                FileClose(filenames)

                'Falls Logo noch nicht im customfolder vorhanden, dann hier aufspielen. 
                If Not (System.IO.File.Exists(globalSettings.Default.TempOrdner & "ES_Logo.png")) Then
                    My.Resources.ES_Resource.ES_Logo.Save(globalSettings.Default.TempOrdner & "ES_Logo.png")
                End If
                localSettings.Default.Syncpfad = Zielpfad
                localSettings.Default.Syncfilename = Filename
                localSettings.Default.CorporatePreSet_initally_loaded = True 'Wird als erstes aufgelesen, beim zweiten Aufruf bei getilter Zielverzeichnis kann es wieder auf false gesetzt
                localSettings.Default.Save()
                globalsettings_laden()

                System.IO.File.Delete(Filename_Inclfilepath)
                globalSettings.Default.Customer_logo = globalSettings.Default.TempOrdner & "ES_Logo.png"
                globalSettings.Default.Save()

                ' As in the first preset, this writes the deleted file again at the same path from
                ' the current settings, without messages.
                Globals.ThisAddIn.globalsettings_erstellen(Filename_Inclfilepath, False)

            End If
        Else
            ' When no preset is due, or one was already loaded, the configured sync file is loaded
            ' if Autosync is on. The existence check joins Syncpfad and Syncfilename directly, so
            ' it finds the file only when Syncpfad ends in "\".
            If localSettings.Default.Autosync = True Then
                If System.IO.File.Exists(localSettings.Default.Syncpfad & localSettings.Default.Syncfilename) Then
                    globalsettings_laden()
                Else
                    ' Nothing is configured when the joined text is "", with both parts empty, or
                    ' "leer", with one part empty and the other "leer". A configured path whose
                    ' file is missing gives no message at all.
                    If localSettings.Default.Syncpfad & localSettings.Default.Syncfilename = "" Or localSettings.Default.Syncpfad & localSettings.Default.Syncfilename = "leer" Then
                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Um Einstellungen und Vorlagen vom Server zu synchronisieren wählen Sie eine Synchronistationsdatei vom Server aus." & vbNewLine & "Benutzen Sie dazu das Optionsmenu." & vbNewLine & vbNewLine & vbNewLine & "To synchronize settings and templates with the server please choose a synch file from server." & vbNewLine & "Please use the option menu to do so.", vbExclamation, "ZalriNo-Toolbar")
                        End If
                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("To synchronize settings and templates with the server please choose a synch file from server." & vbNewLine & "Please use the option menu to do so.", vbExclamation, "ZalriNo-Toolbar")

                        End If

                    End If
                End If
            End If
        End If

    End Sub

#End Region

    '_________________________________________________________________________________________________________

#Region "lesen einzelner Settings"
    '_________________________________________________________________________________________________________
    Private Function getval(ByVal Name As String, ByVal file As String) As String

        ' Returns the text of the first child named Name under the root of file, or "Empty" when
        ' there is none. The file is loaded again on every call. The element added for a missing
        ' name lives only in that in-memory document, which is never saved, so the file on disk is
        ' not changed.
        Dim Einstellungsname_fehlenderattribut As String
        If System.IO.File.Exists(file) = False Then
            ' A missing file only shows a message, and the function then carries on to the load.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Settings nicht gefunden.", vbCritical, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Settings not found.", vbCritical, "ZalriNo-Toolbar")
            End If

        End If
        Dim DisplayElementName As XElement = XDocument.Load(file).Elements.Single
        If DisplayElementName.Elements(Name).Count() = 0 Then ' Falls Zählerstand 0 anzeigen, fehlende Eigenschaft anlegen
            Dim EinstellungsElement_fehlenderattribut As XElement
            EinstellungsElement_fehlenderattribut = New XElement(Name, "Empty")
            DisplayElementName.Add(EinstellungsElement_fehlenderattribut)

            Einstellungsname_fehlenderattribut = "Empty"
        Else ' Falls Zählerstand grüßer, also bereits Eigenschaft vorhanden, gebe Eigenschafts-Wert zurück
            Einstellungsname_fehlenderattribut = DisplayElementName.Element(Name).Value
        End If
        getval = Einstellungsname_fehlenderattribut
    End Function 'lesen einzelner Settings (übergebene Werte: TagName des Values, XMLFile)

#End Region
    '_________________________________________________________________________________________________________

#Region "Beginn Subfunktionen"
    '_________________________________________________________________________________________________________

    Public Function myright(ByVal komplett As String, ByVal Zeichen As Integer) As String
        ' Wraps Right: a count of 0 gives "", and a count beyond the length gives the whole
        ' string. The callers pass Length minus InStrRev, which is never negative.
        myright = Microsoft.VisualBasic.Right(komplett, Zeichen)
    End Function

    Public Function myleft(ByVal komplett As String, ByVal Zeichen As Integer) As String
        ' Wraps Left: a count of 0 gives "", which is how a path without a separator yields an
        ' empty folder part.
        myleft = Microsoft.VisualBasic.Left(komplett, Zeichen)
    End Function


#End Region
    '_________________________________________________________________________________________________________

#Region "Beenden"
    Public Sub Beenden()
        ' Disposes the add-in object through its base class.
        MyBase.Dispose()
    End Sub

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown
        ' The shutdown handler only shows the debug message; nothing is saved here.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Toolbar Shutdown")
        End If
    End Sub

#End Region

End Class
