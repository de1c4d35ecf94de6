''' <summary>
''' Lets the user pick a number of columns and rows to divide an object into, sets its labels from
''' the Sprache setting on load and closes with OK from its button. Its two counter handlers keep
''' the grid from being 1 by 1.
''' </summary>
Public Class frm_ES_aufteilen
    

    Private Sub frm_ES_aufteilen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only DE and EN are handled; other values keep the designer's texts.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "Aufteilen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "Divide"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Me.lbl_hor.Text = "Anzahl Spalten"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.lbl_hor.Text = "Number of columns"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Me.lbl_vert.Text = "Anzahl Zeilen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.lbl_vert.Text = "Number of rows"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.lbl_choose.Text = "Wie soll das Objekt aufgeteilt werden?"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.lbl_choose.Text = "How to divide the object?"
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub num_rows_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num_rows.ValueChanged
        ' 1 by 1 would be no division. For example, setting rows to 1 while columns is 1 bumps
        ' columns to 2. That change fires the columns handler, which sees 1 by 2 and does nothing,
        ' so the handlers do not loop.
        If num_rows.Value = 1 And num_columns.Value = 1 Then
            num_columns.Value = 2
        End If
    End Sub

    Private Sub num_columns_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num_columns.ValueChanged
        ' Mirrors the rows rule: setting columns to 1 while rows is 1 sets rows to 2.
        If num_rows.Value = 1 And num_columns.Value = 1 Then
            num_rows.Value = 2
        End If
    End Sub
End Class
