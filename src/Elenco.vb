' Shows the words held in the shared line array array_linee_file and lets the user delete one,
' together with the n_soluzioni lines that follow it. A deletion first checks the file with
' controlli_file, then blanks and compacts the array, writes it to perc_file_tmp, runs cript_file
' on that copy and copies it over perc_file. Afterwards leggi_parole rebuilds the list from the
' shrunken array.
Imports System.IO

Public Class Elenco
    ''' <summary>
    ''' Font size in points, kept between 5 and 25 by the two font menu handlers.
    ''' </summary>
    Dim dim_char As Single = 12
    Dim str_font As String = "Microsoft Sans Serif"

    Private Sub EliminaParolaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaParolaToolStripMenuItem.Click
        If ListBox1.SelectedItem = "" Then
            MsgBox("Parola da Eliminare non Selezionata", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        ' The file is checked before the user is asked to confirm. On failure Form1's file name
        ' box is cleared.
        Dim risultato_control As Boolean = controlli_file(perc_file, perc_file_tmp, array_linee_file, firma_no_cript)
        If risultato_control = False Then
            Form1.file.Text = ""
            Exit Sub
        End If
        Dim msg As MsgBoxResult = MsgBox("Eliminare la Parola: " & ListBox1.SelectedItem, MsgBoxStyle.YesNo, "Info")
        If msg = MsgBoxResult.No Then Exit Sub
        ' elimina_parola replaces array_linee_file through its ByRef argument, so leggi_parole
        ' reads the shrunken array.
        elimina_parola(perc_file, perc_file_tmp, array_linee_file, ListBox1.SelectedItem)
        leggi_parole(array_linee_file)
    End Sub
    Public Sub leggi_parole(ByRef array_file As String())
        ListBox1.Items.Clear()
        ' Exits for a one-element array, since the loop below always skips the last element.
        If array_file.Length = 1 Then Exit Sub
        Dim indice As Long
        For indice = 0 To array_file.Length - 2 Step 1
            ListBox1.Items.Add(array_file(indice))
            ' Each record is a word plus n_soluzioni following lines, so this jump together with
            ' Step 1 lands on the next word. With n_soluzioni = 2 and 7 lines, the items added are
            ' indices 0 and 3.
            indice += n_soluzioni
        Next

    End Sub
    Private Sub elimina_parola(ByVal path_file As String, ByVal path_file_tmp As String, ByRef array_file As String(), ByVal parola As String)
        Dim struttura As StreamWriter
        Dim indice_parola_soluzione As Int32
        Dim indice_array_file As Long
        Dim indice As Int32
        Dim altro_indice As Long
        Dim arr() As String
        Dim flg_stop As Boolean = False
        Dim altro As Long
        For indice_array_file = 0 To array_file.Length - 1
            If parola = array_file(indice_array_file) Then
                ' The match and all n_soluzioni lines after it must fit in the array. Otherwise
                ' nothing is written.
                If indice_array_file + n_soluzioni <= array_file.Length - 1 Then
                    For indice = indice_array_file To indice_array_file + n_soluzioni Step 1
                        ' Blanked entries are dropped during compaction below. Any line that was
                        ' already empty is dropped too.
                        array_file(indice) = ""
                    Next
                Else
                    MsgBox("Numero delle parole di backup errato, Fine Lavoro!!", MsgBoxStyle.Information, "Info")
                    flg_stop = True
                    Exit For
                End If
            End If
        Next
        If flg_stop = True Then Exit Sub
        ' The compacted array has n_parola_soluzioni fewer slots than the old one.
        ReDim arr(array_file.Length - 1 - n_parola_soluzioni)
        indice_parola_soluzione = 0
        For altro = 0 To array_file.Length - 1 Step 1
            If Not array_file(altro) = "" Then
                arr(indice_parola_soluzione) = array_file(altro)
                indice_parola_soluzione += 1
            End If
        Next
        ' A ReDim without Preserve empties the caller's array, which is then refilled from arr.
        ReDim array_file(array_file.Length - 1 - n_parola_soluzioni)
        struttura = New StreamWriter(path_file_tmp)
        For altro_indice = 0 To array_file.Length - 1 Step 1
            array_file(altro_indice) = arr(altro_indice)
            struttura.WriteLine(array_file(altro_indice))
        Next
        struttura.Close()
        struttura.Dispose()
        If My.Computer.FileSystem.FileExists(path_file_tmp) = True Then
            Dim risultato As Boolean = cript_file(path_file_tmp)
            ' If cript_file fails, the temporary copy is deleted and perc_file is left untouched.
            If risultato = False Then
                My.Computer.FileSystem.DeleteFile(path_file_tmp, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
                Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                Form1.file.Text = ""
                MsgBox("Err.2 - Elaborazione File, Operazione Annullata!!", MsgBoxStyle.Information, "Info")
                Exit Sub
            End If
        End If
        System.IO.File.Copy(path_file_tmp, path_file, True)
        If My.Computer.FileSystem.FileExists(perc_file_tmp) = True Then
            My.Computer.FileSystem.DeleteFile(perc_file_tmp, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, _
            Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If
    End Sub
    Private Sub Elenco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.WindowsDefaultLocation
        Me.ShowIcon = False
        Me.file.Text = perc_file
        ListBox1.Font = New Font(str_font, dim_char, FontStyle.Regular)
        ' The sorted display order can differ from the file order. Deletion matches by text, so
        ' this does not matter.
        ListBox1.Sorted = True
        leggi_parole(array_linee_file)
    End Sub

    Private Sub CarattereToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarattereToolStripMenuItem.Click
        If dim_char >= 25 Then
            MsgBox(" Diminuire la dimensione del carattere", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        dim_char += 1
        ListBox1.Font = New Font(str_font, dim_char, FontStyle.Regular)
    End Sub

    Private Sub CarattereToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarattereToolStripMenuItem1.Click
        If dim_char <= 5 Then
            MsgBox(" Aumentare la dimensione del carattere", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        dim_char -= 1
        ListBox1.Font = New Font(str_font, dim_char, FontStyle.Regular)
    End Sub
End Class
