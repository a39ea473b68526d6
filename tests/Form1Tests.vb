<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test per job of Form1, plus its warnings, each from empty data folders.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the folders are emptied before every test, and
    ''' with parallelization turned off no two tests use them at once.
    ''' </summary>
    Public Sub New()
        ClearData()
    End Sub

    ' Closes Form2 too, so that the next test gets a new default instance.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, because disposing a form takes it out of
        ' Application.OpenForms while the loop is still walking it.
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub StartShowsNoticeCreatesStarterClientAndListsClients()
        ' seen gets filled through the ByRef argument of Start with the texts of the dialogs shown
        ' during Load.
        Dim seen As List(Of String) = Nothing
        Using form = Start(seen)
            Assert.Contains("Avvia", Assert.Single(seen))
            ' With empty folders, the first start creates the starter client "cliente.csv" with
            ' two cases and an empty session file.
            Assert.Equal({"Contenzioso", "Contabilità"}, Lines("pratiche", "cliente.csv"))
            Assert.Empty(Lines("clienti", "cliente.csv"))
            Assert.True(Directory.Exists(DataPath("report")))
            Assert.Equal({"cliente.csv"}, form.ComboBox1.Items.Cast(Of String))
        End Using

        ' These files are written after the first form is gone, to check that a second start keeps
        ' an existing client file and lists every file in clienti, even Rossi.csv, which has no
        ' cases file.
        File.WriteAllText(DataPath("clienti", "cliente.csv"), "Contenzioso;00:10:00;a;b" & vbCrLf)
        File.WriteAllText(DataPath("clienti", "Rossi.csv"), "")
        Using form = Start()
            Assert.Equal({"Contenzioso;00:10:00;a;b"}, Lines("clienti", "cliente.csv"))
            Assert.Equal({"Contenzioso", "Contabilità"}, Lines("pratiche", "cliente.csv"))
            ' The items are sorted ordinally before the comparison, because the order in which a
            ' directory lists its files is not fixed.
            Assert.Equal({"Rossi.csv", "cliente.csv"}, form.ComboBox1.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingClientListsCasesAndChoosingCaseEnablesAvvia()
        Using form = Start()
            form.ComboBox1.SelectedIndex = 0
            Assert.Equal({"Contenzioso", "Contabilità"}, form.ComboBox2.Items.Cast(Of String))
            ' Choosing a client is not enough: Avvia stays disabled until a case is chosen.
            Assert.False(form.Button1.Enabled)
            form.ComboBox2.SelectedIndex = 1
            Assert.True(form.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AvviaThenArrestaLogsSessionToClientAndReport()
        Using form = Start()
            form.ComboBox1.SelectedIndex = 0
            form.ComboBox2.SelectedIndex = 0
            form.Button1.PerformClick()
            ' After Avvia the button's text holds the start time, which is later compared with the
            ' third field of the logged row.
            Dim start = form.Button1.Text
            Assert.False(form.Visible)
            ' The sleep is a little over a second, so the logged elapsed time is at least
            ' 00:00:01. The upper bound of 2 seconds leaves room for slow timing.
            Threading.Thread.Sleep(1100)
            ' Avvia hid the form. PerformClick raises Click only on a visible, enabled button, so
            ' the form is shown again before Arresta is pressed.
            form.Show()
            Dim seen = Answering(AddressOf form.Button2.PerformClick)

            Dim row = Assert.Single(Lines("clienti", "cliente.csv")).Split(";"c)
            Assert.Equal("Contenzioso", row(0))
            Assert.Matches("^\d\d:\d\d:\d\d$", row(1))
            Assert.InRange(TimeSpan.Parse(row(1)).TotalSeconds, 1, 2)
            Assert.Equal(start, row(2))
            Assert.True(Date.Parse(row(3)) > Date.Parse(start))
            ' The report is named after today's date, for example 05032024.csv, and each row reads
            ' client;case;start;end;elapsed.
            Assert.Equal({"cliente.csv;Contenzioso;" & start & ";" & row(3) & ";" & row(1)},
                         Lines("report", Date.Now.ToString("ddMMyyyy") & ".csv"))
            Dim summary = Assert.Single(seen)
            Assert.Contains("Riepilogo Operazione", summary)
            Assert.Contains("Cliente: cliente.csv", summary)
            Assert.Contains("Pratica: Contenzioso", summary)
            Assert.Contains("Tempo impiegato: " & row(1), summary)
            Assert.False(form.Button2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AvviaWithoutCaseWarnsAndStartsNothing()
        Using form = Start()
            ' Button1 is enabled by hand so that the click reaches the check for a missing client
            ' and case.
            form.Button1.Enabled = True
            Assert.Contains("Devi prima scegliere il cliente e la pratica", Assert.Single(Answering(AddressOf form.Button1.PerformClick)))
            Assert.True(form.Visible)
            Assert.Equal("Avvia", form.Button1.Text)
            Assert.False(form.Button2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NuovoClienteMakesItsFilesAndListsIt()
        Using form = Start()
            form.ComboBox1.SelectedIndex = 0
            form.ComboBox2.SelectedIndex = 0
            ' The input dialog receives "Rossi". A new client gets an empty session file and one
            ' default case.
            Answering(AddressOf form.InserisciNuovoClienteToolStripMenuItem.PerformClick, "Rossi")
            Assert.Empty(Lines("clienti", "Rossi.csv"))
            Assert.Equal({"Pratica Generica"}, Lines("pratiche", "Rossi.csv"))
            Assert.Contains("Rossi.csv", form.ComboBox1.Items.Cast(Of String))
            ' The chosen client and case stay chosen, so Arresta can log to them.
            Assert.Equal("cliente.csv", form.ComboBox1.SelectedItem)
            Assert.Equal("Contenzioso", form.ComboBox2.SelectedItem)

            ' An empty name creates no files, so each folder still holds only cliente.csv and
            ' Rossi.csv.
            Answering(AddressOf form.InserisciNuovoClienteToolStripMenuItem.PerformClick, "")
            Assert.Equal(2, Directory.GetFiles(DataPath("clienti")).Length)
            Assert.Equal(2, Directory.GetFiles(DataPath("pratiche")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub NuovaPraticaAppendsCaseAndListsIt()
        Using form = Start()
            ' Without a chosen client, a warning appears and the cases file keeps its two lines.
            Assert.Contains("Devi prima scegliere il cliente", Assert.Single(Answering(AddressOf form.NuovaPraticaToolStripMenuItem.PerformClick)))
            Assert.Equal(2, Lines("pratiche", "cliente.csv").Length)

            form.ComboBox1.SelectedIndex = 0
            form.ComboBox2.SelectedIndex = 1
            Answering(AddressOf form.NuovaPraticaToolStripMenuItem.PerformClick, "Successione")
            Assert.Equal({"Contenzioso", "Contabilità", "Successione"}, Lines("pratiche", "cliente.csv"))
            Assert.Equal({"Contenzioso", "Contabilità", "Successione"}, form.ComboBox2.Items.Cast(Of String))
            ' The new case is added to the end of the list and does not take the place of the
            ' chosen case.
            Assert.Equal("Contabilità", form.ComboBox2.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub ModificaEdEsaminaShowsClientSessionsInForm2()
        Using form = Start()
            Assert.Contains("Non hai selezionato il cliente", Assert.Single(Answering(AddressOf form.ModificaEdEsaminaToolStripMenuItem.PerformClick)))

            File.WriteAllText(DataPath("clienti", "cliente.csv"), "Contenzioso;00:10:00;a;b" & vbCrLf & "Contabilità;01:00:00;c;d" & vbCrLf)
            form.ComboBox1.SelectedIndex = 0
            form.ModificaEdEsaminaToolStripMenuItem.PerformClick()
            ' Form2 is found by name among the open forms.
            Dim grid = CType(Application.OpenForms("Form2"), Form2).DataGridView1
            ' The grid's blank new-row line is skipped, and the cells of each row are joined with
            ' ";" so that each row can be compared with a line of the file.
            Dim rows = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
            Assert.Equal({"Contenzioso;00:10:00;a;b", "Contabilità;01:00:00;c;d"}, rows)
        End Using
    End Sub

    <Fact>
    Public Sub LeggimiShowsNoticeAgain()
        Using form = Start()
            ' Leggimi shows the same notice as Load, and the form stays visible.
            Assert.Contains("Avvia", Assert.Single(Answering(AddressOf form.LeggimiToolStripMenuItem.PerformClick)))
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SchedaClienteWithoutClientSaysSo()
        Using form = Start()
            Assert.Contains("Non hai selezionato il cliente", Assert.Single(Answering(AddressOf form.SchedaClienteToolStripMenuItem.PerformClick)))
        End Using
    End Sub

End Class
