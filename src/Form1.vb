' Times work sessions per client and case and logs them to CSV files beside the executable.
' Clients are the .csv files in the clienti folder, and the file of the same name in pratiche
' holds one case per line, so picking a client in ComboBox1 loads its cases into ComboBox2.
' Picking a case enables the start button, which stores the start time and hides the form to the
' tray. The stop button then appends one record to the client's file and one to the day's report
' file. Menu items add clients and cases, show a client's log in Form2, or open files and folders
' with the shell.
Imports System.IO

Public Class Form1

    ' Start time of the session being timed, set by Button1_Click.
    Private thisday As DateTime
    ' Last answers to the Inserisci menu's input boxes.
    Private nomecliente As String
    Private nomepratica As String

    ''' <summary>
    ''' Needs a chosen case. The start time is kept in thisday for the arithmetic and as text in
    ''' Button1, and Button2_Click later writes that text as the start field.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Devi prima scegliere il cliente e la pratica per cui inizierai a lavorare!", , "Attenzione!")
            Exit Sub
        End If
        ' Stop becomes usable only here, and Button2_Click disables it again after logging.
        Button2.Enabled = True

        thisday = DateTime.Now
        Button1.Text = thisday.ToString()

        ' The form goes to the tray, and NotifyIcon1_MouseDoubleClick brings it back.
        Hide()
        NotifyIcon1.ShowBalloonTip(5000, "IO sto lavorando, TU?", "Orario di inizio: " + thisday.ToString + vbCrLf + "Premi due volte l'icona nella barra per mostrarmi", ToolTipIcon.Info)
    End Sub

    ''' <summary>
    ''' Writes the session twice, with the fields in different orders. It then restores both
    ''' captions, since Button1's caption is the stored start text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim thisdaystop As DateTime
        thisdaystop = DateTime.Now
        Button2.Text = thisdaystop.ToString
        ' Hours are counted from TotalHours, so days are kept: 26 h 3 min 4 s is written as
        ' "26:03:04".
        Dim elapsed = thisdaystop.Subtract(thisday)
        ' For 0 h 45 min 7 s, TotalHours is about 0.75, so Int gives 0 and the result is "00" plus
        ' ":45:07", that is "00:45:07".
        Dim workdayhour = Int(elapsed.TotalHours).ToString("00") + elapsed.ToString("\:mm\:ss")

        ' The client item already ends in ".csv", so it is the file name itself. The record is
        ' case;elapsed;start;stop, and passing True makes WriteAllText append.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\clienti\" & ComboBox1.SelectedItem, ComboBox2.SelectedItem.ToString + ";" + workdayhour + ";" + Button1.Text + ";" + Button2.Text + vbCrLf, True)
        ' The report file is named ddMMyyyy after the day of writing. It gathers
        ' client;case;start;stop;elapsed lines for every client stopped that day.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\report\" + DateTime.Now.ToString("ddMMyyyy") + ".csv", ComboBox1.SelectedItem & ";" & ComboBox2.SelectedItem & ";" & Button1.Text & ";" & Button2.Text & ";" & workdayhour & vbCrLf, True)

        MsgBox("Cliente: " + ComboBox1.SelectedItem.ToString() + vbCrLf + vbCrLf + "Pratica: " + ComboBox2.SelectedItem.ToString() + vbCrLf + vbCrLf + "Tempo impiegato: " + workdayhour, , "Riepilogo Operazione")

        Button1.Text = "Avvia"
        Button2.Text = "Ferma"
        Button2.Enabled = False

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Choosing Cancel on the notice asks the application to quit.
        If MessageBox.Show(My.Resources.TextFile1, "Attenzione!", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
            Application.Exit()
        End If

        ' The sample client file cliente.csv marks a first run. When it is missing, the three
        ' folders are created and the sample client is seeded with two cases in pratiche and an
        ' empty log in clienti.
        If Not File.Exists(Application.StartupPath + "\clienti\cliente.csv") Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\pratiche")
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\clienti")
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "\report")
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\pratiche\cliente.csv", "Contenzioso" + vbCrLf + "Contabilità" + vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\clienti\cliente.csv", "", True)

            ' Items are file names with their extension, which later code joins straight onto the
            ' clienti and pratiche paths.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(
        Application.StartupPath + "\clienti", FileIO.SearchOption.SearchTopLevelOnly, "*.csv")
                ComboBox1.Items.Add(My.Computer.FileSystem.GetFileInfo(foundFile).Name)
            Next foundFile
        Else
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(
Application.StartupPath + "\clienti", FileIO.SearchOption.SearchTopLevelOnly, "*.csv")
                ComboBox1.Items.Add(My.Computer.FileSystem.GetFileInfo(foundFile).Name)
            Next foundFile
        End If

    End Sub

    ''' <summary>
    ''' Client change: the old cases are cleared and each line of the pratiche file with the same
    ''' name becomes a case.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox2.Enabled = True
        ComboBox2.Items.Clear()

        Dim pratiche() As String
        pratiche = System.IO.File.ReadAllLines(Application.StartupPath + "\pratiche\" & ComboBox1.SelectedItem)

        ComboBox2.Items.AddRange(pratiche)

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.help.example/contaora/")
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Show()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Start becomes available once a case is chosen.
        Button1.Enabled = True
    End Sub

    Private Sub InserisciNuovoClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InserisciNuovoClienteToolStripMenuItem.Click
        nomecliente = InputBox("Inserisci il nuovo cliente", "Box per l'inserimento dei nuovi clienti", "Inserisci il nome")
        ' InputBox returns "" on Cancel, so cancelling or leaving the name blank adds nothing.
        If nomecliente = "" Then Exit Sub
        ' Appending an empty string creates the file if it is missing and keeps it unchanged if it
        ' exists. The list is then rebuilt from the folder so the new client shows up, and the
        ' chosen client and case are chosen again.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\clienti\" + nomecliente + ".csv", "", True)
        ' Each new client gets one case, appended so any list already in the file is kept.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\pratiche\" + nomecliente + ".csv", "Pratica Generica" + vbCrLf, True)
        Dim cliente = ComboBox1.SelectedItem, pratica = ComboBox2.SelectedItem
        ComboBox1.Items.Clear()
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(
Application.StartupPath + "\clienti\", FileIO.SearchOption.SearchTopLevelOnly, "*.csv")
            ComboBox1.Items.Add(My.Computer.FileSystem.GetFileInfo(foundFile).Name)
        Next foundFile
        ' The client is set before the case because selecting it runs
        ' ComboBox1_SelectedIndexChanged, which refills ComboBox2. Setting the case first would be
        ' lost in that refill.
        ComboBox1.SelectedItem = cliente
        ComboBox2.SelectedItem = pratica
    End Sub

    Private Sub NuovaPraticaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovaPraticaToolStripMenuItem.Click

        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Devi prima scegliere il cliente per cui vuoi aggiungere una pratica", , "Attenzione!")
            Exit Sub
        End If

        nomepratica = InputBox("Inserisci nuova pratica", "Box per l'inserimento delle nuove pratiche")
        If nomepratica = "" Then Exit Sub
        ' The new case is appended as one more line to the chosen client's pratiche file, then the
        ' list is reloaded from that file.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\pratiche\" & ComboBox1.SelectedItem, nomepratica + vbCrLf, True)

        ' The chosen case stays chosen, as Arresta logs to it.
        Dim pratica = ComboBox2.SelectedItem
        ComboBox2.Items.Clear()

        Dim pratiche() As String
        pratiche = System.IO.File.ReadAllLines(Application.StartupPath + "\pratiche\" & ComboBox1.SelectedItem)

        ComboBox2.Items.AddRange(pratiche)
        ComboBox2.SelectedItem = pratica
    End Sub


    Private Sub ModificaEdEsaminaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaEdEsaminaToolStripMenuItem.Click

        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Non hai selezionato il cliente da visionare")
            Exit Sub
        End If

        Dim percorso As String
        percorso = Application.StartupPath + "\clienti\" & ComboBox1.SelectedItem

        ' Each line of the client log is split on ";" into one grid row, in the order case,
        ' elapsed, start, stop written by Button2_Click. Rows are added to whatever Form2's grid
        ' already holds.
        Dim MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(percorso)
        MyReader.Delimiters = New String() {";"}
        Dim currentRow As String()
        While Not MyReader.EndOfData
            currentRow = MyReader.ReadFields

            Form2.DataGridView1.Rows.Add(currentRow)
        End While
        MyReader.Close()
        Form2.Show()

    End Sub

    Private Sub ReportGiornalieroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportGiornalieroToolStripMenuItem.Click
        ' Process.Start on a folder path opens it in the shell's file browser.
        Process.Start(Application.StartupPath + "\report\")
    End Sub

    Private Sub SchedaClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchedaClienteToolStripMenuItem.Click
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Non hai selezionato il cliente da visionare")
            Exit Sub
        End If

        ' Opens the client's log with whatever program the shell associates with .csv files.
        Process.Start(Application.StartupPath + "\clienti\" & ComboBox1.SelectedItem)
    End Sub

    Private Sub LeggimiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeggimiToolStripMenuItem.Click
        ' Shows the same notice as at load, with the same quit-on-Cancel choice.
        If MessageBox.Show(My.Resources.TextFile1, "Attenzione!", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
            Application.Exit()
        End If
    End Sub

    Private Sub AiutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AiutoToolStripMenuItem.Click
        Process.Start("http://www.help.example/contaora/")
    End Sub
End Class
