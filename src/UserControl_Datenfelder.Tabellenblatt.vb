' Builds a starter datafield worksheet in the open Excel workbook and handles the user picking a
' datafield in the control's list. sheet_aufbauen inserts a sheet named FC_Datafields and fills a
' sample layout in which row 1 holds datafield names and column B holds dataset names. It then
' shows Excel and calls delete_table_contents_Excel. The selection handler reads the same index
' from the content and linked_colors lists, so those lists must stay aligned with FC_Datafields.
' The handler also updates the shared fields aktuellesDatenfeld, Datafield_Name and
' Datafield_value.
Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    Sub sheet_aufbauen(ByVal datei As String)
        ' Name und Farbe erstellen
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Datei enthält keine Datenfelder. Struktur wird initialisiert.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("File contains no datafileds. Structure will be created.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
        End If
        FC_Blatt = Nothing
        ' Sheets.Add with a before-argument places the new sheet ahead of Worksheets(1), making it
        ' the leftmost tab.
        FC_Blatt = FC_Datei.Sheets.Add(FC_Datei.Worksheets(1))
        FC_Blatt.Name = "FC_Datafields"
        FC_Blatt.Tab.Color = RGB(110, 170, 210)
        FC_Blatt.Activate()
        FC_Blatt.Cells(1, 1).value = "FC_Datafield_Name"
        FC_Blatt.Cells(2, 1).value = "FC_Datafield_Values"
        FC_Blatt.Cells(1, 2).value = "FC_Dataset_Name"
        FC_Blatt.Cells(1, 1).font.bold = True
        FC_Blatt.Cells(2, 1).font.bold = True
        FC_Blatt.Cells(1, 2).font.bold = True
        FC_Blatt.Cells(3, 1).value = "In PowerPoint gewählter Datensatz (A4):"
        FC_Blatt.Cells(4, 1).value = "Bayern"
        FC_Blatt.Cells(1, 3).value = "Gewinn"
        FC_Blatt.Cells(1, 4).value = "Umsatz"
        FC_Blatt.Cells(1, 5).value = "etc."

        ' In the sample grid, column B lists datasets from row 2 on, and row 1 lists datafields
        ' from column C on, so 3000 in C3 is Gewinn for Sachsen.
        FC_Blatt.Cells(2, 2).value = "Bayern"
        FC_Blatt.Cells(3, 2).value = "Sachsen"
        FC_Blatt.Cells(4, 2).value = "Thüringen"
        FC_Blatt.Cells(5, 2).value = "etc."

        FC_Blatt.Cells(2, 3).value = "2000"
        FC_Blatt.Cells(3, 3).value = "3000"
        FC_Blatt.Cells(4, 3).value = "4000"
        FC_Blatt.Cells(5, 3).value = "5000"

        FC_Blatt.Cells(2, 4).value = "20000"
        FC_Blatt.Cells(3, 4).value = "30000"
        FC_Blatt.Cells(4, 4).value = "40000"
        FC_Blatt.Cells(5, 4).value = "50000"

        FC_Blatt.Cells(2, 5).value = "7%"
        FC_Blatt.Cells(3, 5).value = "8%"
        FC_Blatt.Cells(4, 5).value = "9%"
        FC_Blatt.Cells(5, 5).value = "10%"


        ' ausweitern
        FC_Blatt.Range("a1:B1").Cells.Interior.Color = RGB(110, 170, 210)
        FC_Blatt.Columns(1).Interior.Color = RGB(110, 170, 210)
        FC_Blatt.Columns("a:B").ColumnWidth = 35
        ' Merge Cells
        FC_Blatt.Range("A5:A20").MergeCells = True

        ' A5 is the top cell of the merged block A5:A20, so the colour and text set here cover the
        ' whole instruction area.
        FC_Blatt.Range("A5").Interior.Color = RGB(255, 255, 204)
        ' ColorTranslator.ToOle converts the .NET colour into the OLE colour integer that Excel
        ' expects, highlighting the sample selected dataset in A4.
        FC_Blatt.Cells(4, 1).Interior.color = ColorTranslator.ToOle(Color.Gold)

        If localSettings.Default.Sprache = "DE" Then
            FC_Blatt.Range("A5").Value = "Tragen Sie  in die Spalte B die Namen der Datensätze ein. Tragen Sie in die erste Zeile der folgenden Spalten die Datenfelder ein (z.B. Umsatz, Gewinn etc.)" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Erstellt mit der ZalriNo-Toolbar v" & My.Application.Info.Version.ToString & vbCrLf & vbCrLf & "www.vendor.example"
        End If
        If localSettings.Default.Sprache = "EN" Then
            FC_Blatt.Range("A5").Value = "Enter into column B the names of the datasets. Enter into the first row of the following columns the datafields (i.E. Revenue, Turnaraound etc.)" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Created with ZalriNo-Toolbar v" & My.Application.Info.Version.ToString & vbCrLf & vbCrLf & "www.vendor.example"
        End If

        FC_Blatt.Range("A5").VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
        FC_Blatt.Range("A5").WrapText = True

        FC_Blatt.Range("C2").Select()
        ' With C2 selected, freezing the panes keeps row 1 and columns A:B visible while
        ' scrolling.
        FC_EXC.ActiveWindow.FreezePanes = True

        FC_EXC.Visible = True
        delete_table_contents_Excel()


    End Sub

    Private Sub FC_Datafields_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FC_Datafields.SelectedIndexChanged
        If FC_Datafields.SelectedIndex <> -1 Then
            ' Errors are suppressed, so if content or linked_colors is shorter than the list, the
            ' remaining assignments still run instead of throwing.
            On Error Resume Next
            Auspraegung.Text = content.Items.Item(FC_Datafields.SelectedIndex)
            aktuellesDatenfeld = FC_Datafields.SelectedIndex
            Datafield_Name = FC_Datafields.SelectedItem
            Datafield_value = Auspraegung.Text
            Sel_color.BackColor = linked_colors.Items.Item(FC_Datafields.SelectedIndex)

        End If
        ' The assign button is enabled even when the selection was cleared to -1.
        btn_zuweisen.Enabled = True
    End Sub

End Class
