''' <summary>
''' At startup runs controlli_file, which fills array_linee_file, and shows the data file's path
''' only if the check passed; the menu opens Elenco only when that path is shown.
''' </summary>
Public Class Form1
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If controlli_file(perc_file, perc_file_tmp, array_linee_file, firma_no_cript) = True Then
            file.Text = perc_file
        Else
            file.Text = ""
        End If
    End Sub

    Private Sub ElencoParoleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoParoleToolStripMenuItem.Click
        ' Empty text marks a failed load check.
        If file.Text = "" Then
            MsgBox("File non Caricato", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        Elenco.Show()
    End Sub
End Class
