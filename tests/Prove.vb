<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test works on its own data file in a temporary folder and drives the forms as a user would.
Public Class Prove
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own random folder.
    ''' </summary>
    Private ReadOnly cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Three records of n_parola_soluzioni lines each: the verb, then four analysis lines; the
    ''' verbs are not in alphabetical order.
    ''' </summary>
    Private ReadOnly tre_verbi As String() = {"temerete", "seconda", "indicativo", "futuro", "seconda plurale",
        "amavo", "prima", "indicativo", "imperfetto", "prima singolare",
        "dormissero", "terza", "congiuntivo", "imperfetto", "terza plurale"}

    Public Sub New()
        Directory.CreateDirectory(cartella)
        ' perc_file and perc_file_tmp are shared module fields, so they are redirected before any
        ' Form1 loads; this shared state is why parallel tests are disabled.
        perc_file = Path.Combine(cartella, "verbi.dat")
        perc_file_tmp = Path.Combine(cartella, "verbi.tmp")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray takes a snapshot, because closing a form removes it from OpenForms while
        ' looping.
        For Each finestra As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            finestra.Close()
        Next
        ' The recursive delete also removes any data or temporary file a test left behind.
        Directory.Delete(cartella, True)
    End Sub

    ' Writes the lines and then the signature to perc_file, encrypted by the program's cript_file.
    Private Sub scrivi_file(ByVal linee As IEnumerable(Of String), Optional ByVal firma As String = Nothing)
        ' With no firma given, the default signature ends the file; scrivi_file({}) writes the
        ' signature alone.
        File.WriteAllLines(perc_file, linee.Concat({If(firma, firma_no_cript)}))
        ' cript_file xors the plain text in place, producing the encrypted form that
        ' controlli_file decrypts.
        Assert.True(cript_file(perc_file))
    End Sub

    ' Runs azione and answers the message boxes it opens, in turn, with the buttons named in
    ' risposte; returns their texts.
    Private Function rispondi(ByVal azione As Action, ByVal ParamArray risposte As String()) As List(Of String)
        Dim testi As New List(Of String)
        Dim rimaste As New Queue(Of String)(risposte)
        Dim risposto As Form = Nothing
        ' Message boxes are modal and block azione, but their own message loop still raises this
        ' timer's Tick every 50 ms.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each finestra As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        ' risposto skips the box already answered, which may still be listed while
                        ' it closes.
                        If finestra.GetType().Name <> "MessageBoxForm" OrElse finestra Is risposto OrElse Not finestra.Visible Then Continue For
                        risposto = finestra
                        ' The shown text sits in a private field, so it is read by reflection.
                        testi.Add(finestra.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(finestra))
                        Dim bottone As Button = finestra.Controls.OfType(Of Button)().FirstOrDefault(Function(b) rimaste.Count > 0 AndAlso b.Text = rimaste.Peek())
                        ' An unexpected box, or one with no matching button, is closed but still
                        ' recorded, so the caller's assertion reveals it.
                        If bottone Is Nothing Then finestra.Close() Else rimaste.Dequeue() : bottone.PerformClick()
                    Next
                End Sub
            timer.Start()
            ' azione returns only after every box it opened is closed; the timer is then disposed.
            azione()
        End Using
        Return testi
    End Function

    ' Starts the main window as the program does and clicks "Elenco Parole".
    Private Function apri_elenco() As Elenco
        Dim principale As New Form1()
        principale.Show()
        principale.ElencoParoleToolStripMenuItem.PerformClick()
        ' Single fails unless exactly one Elenco opened, which needs a successful load.
        Return Application.OpenForms.OfType(Of Elenco)().Single()
    End Function

    <Fact>
    Public Sub Avvio_carica_il_file()
        scrivi_file(tre_verbi)
        Dim principale As New Form1()
        principale.Show()
        Assert.Equal(perc_file, principale.file.Text)
        ' All fifteen lines are kept, followed by the signature.
        Assert.Equal(tre_verbi.Concat({firma_no_cript}), array_linee_file)
    End Sub

    <Fact>
    Public Sub Avvio_rifiuta_file_senza_firma_o_mancante_e_non_apre_elenco()
        ' On the first pass the signature is wrong; the delete at the end of that pass makes the
        ' second pass find no file.
        scrivi_file(tre_verbi, "altra firma")
        For Each atteso As String In {"File non Valido: ", "File non Trovato: "}
            Dim principale As New Form1()
            Assert.Equal({atteso & perc_file}, rispondi(AddressOf principale.Show, "OK"))
            Assert.Equal("", principale.file.Text)
            Assert.Equal({"File non Caricato"}, rispondi(AddressOf principale.ElencoParoleToolStripMenuItem.PerformClick, "OK"))
            Assert.Empty(Application.OpenForms.OfType(Of Elenco)())
            File.Delete(perc_file)
        Next
    End Sub

    <Fact>
    Public Sub Elenco_Parole_mostra_solo_i_verbi_in_ordine()
        scrivi_file(tre_verbi)
        ' Only the verb lines (every fifth line) are listed, and they are sorted.
        Assert.Equal({"amavo", "dormissero", "temerete"}, apri_elenco().ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Elenco_Parole_di_un_file_con_la_sola_firma_e_vuoto()
        scrivi_file({})
        Assert.Empty(apri_elenco().ListBox1.Items)
    End Sub

    <Fact>
    Public Sub Elimina_Parola_toglie_il_verbo_e_la_sua_analisi()
        scrivi_file(tre_verbi)
        Dim elenco As Elenco = apri_elenco()
        elenco.ListBox1.SelectedItem = "amavo"
        Assert.Equal({"Eliminare la Parola: amavo"}, rispondi(AddressOf elenco.EliminaParolaToolStripMenuItem.PerformClick, "Yes"))
        Assert.Equal({"dormissero", "temerete"}, elenco.ListBox1.Items.Cast(Of String)())
        ' The file is stored encrypted, so not even a remaining verb appears as plain text.
        Assert.DoesNotContain("temerete", File.ReadAllText(perc_file))
        Dim linee As String() = Nothing
        Assert.True(controlli_file(perc_file, perc_file_tmp, linee, firma_no_cript))
        Assert.Equal(tre_verbi.Take(5).Concat(tre_verbi.Skip(10)).Concat({firma_no_cript}), linee)
    End Sub

    <Fact>
    Public Sub Elimina_Parola_rifiuta_senza_cambiare_il_file()
        ' Twelve lines leave dormissero with only two analysis lines, so the backup count check
        ' rejects deleting it.
        scrivi_file(tre_verbi.Take(12))
        Dim originale As Byte() = File.ReadAllBytes(perc_file)
        Dim elenco As Elenco = apri_elenco()
        Dim elimina As Action = AddressOf elenco.EliminaParolaToolStripMenuItem.PerformClick
        Assert.Equal({"Parola da Eliminare non Selezionata"}, rispondi(elimina, "OK"))
        elenco.ListBox1.SelectedItem = "amavo"
        Assert.Equal({"Eliminare la Parola: amavo"}, rispondi(elimina, "No"))
        elenco.ListBox1.SelectedItem = "dormissero"
        Assert.Equal({"Eliminare la Parola: dormissero", "Numero delle parole di backup errato, Fine Lavoro!!"}, rispondi(elimina, "Yes", "OK"))
        Assert.Equal(originale, File.ReadAllBytes(perc_file))
        Assert.Equal(3, elenco.ListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub Carattere_cambia_di_un_punto_fra_5_e_25()
        scrivi_file(tre_verbi)
        Dim elenco As Elenco = apri_elenco()
        ' The first click gives 13, so each click adds one point to a starting size of 12.
        For dimensione As Single = 13 To 25
            elenco.CarattereToolStripMenuItem.PerformClick()
            Assert.Equal(dimensione, elenco.ListBox1.Font.Size)
        Next
        ' At 25 a further click only shows the message, and the size stays the same.
        Assert.Equal({" Diminuire la dimensione del carattere"}, rispondi(AddressOf elenco.CarattereToolStripMenuItem.PerformClick, "OK"))
        Assert.Equal(25, elenco.ListBox1.Font.Size)
        ' CarattereToolStripMenuItem1 lowers the size one point per click down to 5.
        For dimensione As Single = 24 To 5 Step -1
            elenco.CarattereToolStripMenuItem1.PerformClick()
            Assert.Equal(dimensione, elenco.ListBox1.Font.Size)
        Next
        Assert.Equal({" Aumentare la dimensione del carattere"}, rispondi(AddressOf elenco.CarattereToolStripMenuItem1.PerformClick, "OK"))
        Assert.Equal(5, elenco.ListBox1.Font.Size)
    End Sub
End Class
