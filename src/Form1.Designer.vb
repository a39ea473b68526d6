<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.InserisciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserisciNuovoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaPraticaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaEdEsaminaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportGiornalieroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchedaClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeggimiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AiutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(12, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(175, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Avvia"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(192, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(175, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Arresta"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 72)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(355, 24)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Text = "Scegli un cliente dall'elenco ---------->"
        '
        'ComboBox2
        '
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(12, 102)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(355, 24)
        Me.ComboBox2.TabIndex = 10
        Me.ComboBox2.Text = "Scegli una pratica dall'elenco ------->"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 129)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(229, 17)
        Me.LinkLabel1.TabIndex = 13
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Help: www.help.example"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "ContaOra"
        Me.NotifyIcon1.Visible = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciToolStripMenuItem, Me.ModificaToolStripMenuItem, Me.VisualizzaToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(380, 28)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'InserisciToolStripMenuItem
        '
        Me.InserisciToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciNuovoClienteToolStripMenuItem, Me.NuovaPraticaToolStripMenuItem})
        Me.InserisciToolStripMenuItem.Name = "InserisciToolStripMenuItem"
        Me.InserisciToolStripMenuItem.Size = New System.Drawing.Size(73, 24)
        Me.InserisciToolStripMenuItem.Text = "Inserisci"
        '
        'InserisciNuovoClienteToolStripMenuItem
        '
        Me.InserisciNuovoClienteToolStripMenuItem.Name = "InserisciNuovoClienteToolStripMenuItem"
        Me.InserisciNuovoClienteToolStripMenuItem.Size = New System.Drawing.Size(178, 26)
        Me.InserisciNuovoClienteToolStripMenuItem.Text = "Nuovo Cliente"
        '
        'NuovaPraticaToolStripMenuItem
        '
        Me.NuovaPraticaToolStripMenuItem.Name = "NuovaPraticaToolStripMenuItem"
        Me.NuovaPraticaToolStripMenuItem.Size = New System.Drawing.Size(178, 26)
        Me.NuovaPraticaToolStripMenuItem.Text = "Nuova Pratica"
        '
        'ModificaToolStripMenuItem
        '
        Me.ModificaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaEdEsaminaToolStripMenuItem})
        Me.ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        Me.ModificaToolStripMenuItem.Size = New System.Drawing.Size(80, 24)
        Me.ModificaToolStripMenuItem.Text = "Modifica"
        '
        'ModificaEdEsaminaToolStripMenuItem
        '
        Me.ModificaEdEsaminaToolStripMenuItem.Name = "ModificaEdEsaminaToolStripMenuItem"
        Me.ModificaEdEsaminaToolStripMenuItem.Size = New System.Drawing.Size(223, 26)
        Me.ModificaEdEsaminaToolStripMenuItem.Text = "Modifica ed Esamina"
        '
        'VisualizzaToolStripMenuItem
        '
        Me.VisualizzaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportGiornalieroToolStripMenuItem, Me.SchedaClienteToolStripMenuItem})
        Me.VisualizzaToolStripMenuItem.Name = "VisualizzaToolStripMenuItem"
        Me.VisualizzaToolStripMenuItem.Size = New System.Drawing.Size(86, 24)
        Me.VisualizzaToolStripMenuItem.Text = "Visualizza"
        '
        'ReportGiornalieroToolStripMenuItem
        '
        Me.ReportGiornalieroToolStripMenuItem.Name = "ReportGiornalieroToolStripMenuItem"
        Me.ReportGiornalieroToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.ReportGiornalieroToolStripMenuItem.Text = "Report Giornaliero"
        '
        'SchedaClienteToolStripMenuItem
        '
        Me.SchedaClienteToolStripMenuItem.Name = "SchedaClienteToolStripMenuItem"
        Me.SchedaClienteToolStripMenuItem.Size = New System.Drawing.Size(207, 26)
        Me.SchedaClienteToolStripMenuItem.Text = "Scheda Cliente"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeggimiToolStripMenuItem, Me.AiutoToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(28, 24)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'LeggimiToolStripMenuItem
        '
        Me.LeggimiToolStripMenuItem.Name = "LeggimiToolStripMenuItem"
        Me.LeggimiToolStripMenuItem.Size = New System.Drawing.Size(181, 26)
        Me.LeggimiToolStripMenuItem.Text = "Leggimi"
        '
        'AiutoToolStripMenuItem
        '
        Me.AiutoToolStripMenuItem.Name = "AiutoToolStripMenuItem"
        Me.AiutoToolStripMenuItem.Size = New System.Drawing.Size(181, 26)
        Me.AiutoToolStripMenuItem.Text = "Aiuto"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 154)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "ContaOra - Beta 0.1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents InserisciToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InserisciNuovoClienteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NuovaPraticaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModificaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModificaEdEsaminaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VisualizzaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReportGiornalieroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchedaClienteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LeggimiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AiutoToolStripMenuItem As ToolStripMenuItem
End Class
