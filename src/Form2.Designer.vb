<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Pratica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TempoImpiegato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Inizio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Pratica, Me.TempoImpiegato, Me.Inizio, Me.Fine})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(682, 353)
        Me.DataGridView1.TabIndex = 0
        '
        'Pratica
        '
        Me.Pratica.HeaderText = "Pratica"
        Me.Pratica.Name = "Pratica"
        '
        'TempoImpiegato
        '
        Me.TempoImpiegato.HeaderText = "Tempo impiegato"
        Me.TempoImpiegato.Name = "TempoImpiegato"
        '
        'Inizio
        '
        Me.Inizio.HeaderText = "Inizio"
        Me.Inizio.Name = "Inizio"
        '
        'Fine
        '
        Me.Fine.HeaderText = "Fine"
        Me.Fine.Name = "Fine"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 353)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Form2"
        Me.Text = "Modifica ed Esamina"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Pratica As DataGridViewTextBoxColumn
    Friend WithEvents TempoImpiegato As DataGridViewTextBoxColumn
    Friend WithEvents Inizio As DataGridViewTextBoxColumn
    Friend WithEvents Fine As DataGridViewTextBoxColumn
End Class
