Module gestione_file
    ' Each record of the data file is a verb line followed by n_soluzioni lines of its analysis
    ' (coniugazione, modo, tempo, persona); the last line is the signature firma_no_cript.
    Public Const n_soluzioni As Integer = 4
    Public Const n_parola_soluzioni As Integer = n_soluzioni + 1
    Public firma_no_cript As String = "FIRMA ANALISI VERBO"
    Public perc_file As String = Path.Combine(Application.StartupPath, "verbi.dat")
    Public perc_file_tmp As String = Path.Combine(Application.StartupPath, "verbi.tmp")
    Public array_linee_file As String()
    Private Const chiave As Byte = 90

    ' Encrypts the file in place, each byte xored with chiave; the same call decrypts it.
    Public Function cript_file(ByVal path_file As String) As Boolean
        Try
            Dim byte_file As Byte() = File.ReadAllBytes(path_file)
            For indice As Integer = 0 To byte_file.Length - 1
                byte_file(indice) = byte_file(indice) Xor chiave
            Next
            File.WriteAllBytes(path_file, byte_file)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Decrypts a copy of the data file in path_file_tmp, deletes it and, when the last line is
    ' the signature, hands on its lines in array_file.
    Public Function controlli_file(ByVal path_file As String, ByVal path_file_tmp As String, ByRef array_file As String(), ByVal firma As String) As Boolean
        If File.Exists(path_file) = False Then
            MsgBox("File non Trovato: " & path_file, MsgBoxStyle.Information, "Info")
            Return False
        End If
        File.Copy(path_file, path_file_tmp, True)
        Dim linee As String() = {}
        If cript_file(path_file_tmp) = True Then linee = File.ReadAllLines(path_file_tmp)
        File.Delete(path_file_tmp)
        If linee.Length = 0 OrElse linee(linee.Length - 1) <> firma Then
            MsgBox("File non Valido: " & path_file, MsgBoxStyle.Information, "Info")
            Return False
        End If
        array_file = linee
        Return True
    End Function
End Module
