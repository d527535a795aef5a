<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdAnnulla As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtCR As System.Windows.Forms.TextBox
	Public WithEvents txtCF As System.Windows.Forms.TextBox
	Public WithEvents txtCN As System.Windows.Forms.TextBox
	Public WithEvents lblDescr_4 As System.Windows.Forms.Label
	Public WithEvents lblDescr_3 As System.Windows.Forms.Label
	Public WithEvents lblDescr_2 As System.Windows.Forms.Label
	Public WithEvents lblDescr_1 As System.Windows.Forms.Label
	Public WithEvents lblDescr_0 As System.Windows.Forms.Label
	Friend WithEvents ldlDescr_5 As System.Windows.Forms.Label
	Friend WithEvents txtL As System.Windows.Forms.TextBox
	Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.cmdAnnulla = New System.Windows.Forms.Button
    Me.cmdOK = New System.Windows.Forms.Button
    Me.txtCR = New System.Windows.Forms.TextBox
    Me.txtCF = New System.Windows.Forms.TextBox
    Me.txtCN = New System.Windows.Forms.TextBox
    Me.lblDescr_4 = New System.Windows.Forms.Label
    Me.lblDescr_3 = New System.Windows.Forms.Label
    Me.lblDescr_2 = New System.Windows.Forms.Label
    Me.lblDescr_1 = New System.Windows.Forms.Label
    Me.lblDescr_0 = New System.Windows.Forms.Label
    Me.ldlDescr_5 = New System.Windows.Forms.Label
    Me.txtL = New System.Windows.Forms.TextBox
    Me.lblURL = New System.Windows.Forms.LinkLabel
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Location = New System.Drawing.Point(21, 320)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(448, 3)
    Me.GroupBox1.TabIndex = 10
    Me.GroupBox1.TabStop = False
    '
    'cmdAnnulla
    '
    Me.cmdAnnulla.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAnnulla.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAnnulla.Location = New System.Drawing.Point(384, 336)
    Me.cmdAnnulla.Name = "cmdAnnulla"
    Me.cmdAnnulla.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdAnnulla.Size = New System.Drawing.Size(84, 32)
    Me.cmdAnnulla.TabIndex = 10
    Me.cmdAnnulla.Text = "Annulla"
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOK.Location = New System.Drawing.Point(288, 336)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdOK.Size = New System.Drawing.Size(84, 32)
    Me.cmdOK.TabIndex = 9
    Me.cmdOK.Text = "Registra"
    '
    'txtCR
    '
    Me.txtCR.AcceptsReturn = True
    Me.txtCR.AutoSize = False
    Me.txtCR.BackColor = System.Drawing.SystemColors.Window
    Me.txtCR.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtCR.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtCR.Location = New System.Drawing.Point(256, 152)
    Me.txtCR.MaxLength = 0
    Me.txtCR.Name = "txtCR"
    Me.txtCR.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtCR.Size = New System.Drawing.Size(216, 25)
    Me.txtCR.TabIndex = 7
    Me.txtCR.Text = ""
    '
    'txtCF
    '
    Me.txtCF.AcceptsReturn = True
    Me.txtCF.AutoSize = False
    Me.txtCF.BackColor = System.Drawing.SystemColors.Window
    Me.txtCF.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtCF.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtCF.Location = New System.Drawing.Point(256, 96)
    Me.txtCF.MaxLength = 0
    Me.txtCF.Name = "txtCF"
    Me.txtCF.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtCF.Size = New System.Drawing.Size(216, 25)
    Me.txtCF.TabIndex = 3
    Me.txtCF.Text = ""
    '
    'txtCN
    '
    Me.txtCN.AcceptsReturn = True
    Me.txtCN.AutoSize = False
    Me.txtCN.BackColor = System.Drawing.SystemColors.Window
    Me.txtCN.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtCN.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtCN.Location = New System.Drawing.Point(24, 96)
    Me.txtCN.MaxLength = 0
    Me.txtCN.Name = "txtCN"
    Me.txtCN.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtCN.Size = New System.Drawing.Size(216, 25)
    Me.txtCN.TabIndex = 1
    Me.txtCN.Text = ""
    '
    'lblDescr_4
    '
    Me.lblDescr_4.BackColor = System.Drawing.Color.Transparent
    Me.lblDescr_4.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDescr_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDescr_4.Location = New System.Drawing.Point(21, 200)
    Me.lblDescr_4.Name = "lblDescr_4"
    Me.lblDescr_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDescr_4.Size = New System.Drawing.Size(448, 80)
    Me.lblDescr_4.TabIndex = 18
    Me.lblDescr_4.Text = "ATTENZIONE! E' VIETATA LA REGISTRAZIONE DEL PRESENTE SOFTWARE CON CODICE DI RE" & _
        "GISTRAZIONE NON COPERTO DA LICENZA FORNITA ESCLUSIVAMENTE DA FENRARA. PER MAGGIOR" & _
        "I INFORMAZIONI SULLA REGISTRAZIONE VISITARE IL SITO INTERNET"
    '
    'lblDescr_3
    '
    Me.lblDescr_3.AutoSize = True
    Me.lblDescr_3.BackColor = System.Drawing.Color.Transparent
    Me.lblDescr_3.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDescr_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDescr_3.Location = New System.Drawing.Point(256, 136)
    Me.lblDescr_3.Name = "lblDescr_3"
    Me.lblDescr_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDescr_3.Size = New System.Drawing.Size(119, 16)
    Me.lblDescr_3.TabIndex = 6
    Me.lblDescr_3.Text = "Codice di &registrazione"
    '
    'lblDescr_2
    '
    Me.lblDescr_2.AutoSize = True
    Me.lblDescr_2.BackColor = System.Drawing.Color.Transparent
    Me.lblDescr_2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDescr_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDescr_2.Location = New System.Drawing.Point(256, 80)
    Me.lblDescr_2.Name = "lblDescr_2"
    Me.lblDescr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDescr_2.Size = New System.Drawing.Size(138, 16)
    Me.lblDescr_2.TabIndex = 2
    Me.lblDescr_2.Text = "Codice &fiscale / Partita IVA"
    '
    'lblDescr_1
    '
    Me.lblDescr_1.BackColor = System.Drawing.Color.Transparent
    Me.lblDescr_1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDescr_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDescr_1.Location = New System.Drawing.Point(21, 16)
    Me.lblDescr_1.Name = "lblDescr_1"
    Me.lblDescr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDescr_1.Size = New System.Drawing.Size(448, 56)
    Me.lblDescr_1.TabIndex = 13
    Me.lblDescr_1.Text = "Inserire i dati richiesti. Per effettuare la registrazione connettersi al sito I" & _
        "nternet http://www.registrazione.example e seguire le istruzioni."
    '
    'lblDescr_0
    '
    Me.lblDescr_0.AutoSize = True
    Me.lblDescr_0.BackColor = System.Drawing.Color.Transparent
    Me.lblDescr_0.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDescr_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDescr_0.Location = New System.Drawing.Point(24, 80)
    Me.lblDescr_0.Name = "lblDescr_0"
    Me.lblDescr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDescr_0.Size = New System.Drawing.Size(184, 16)
    Me.lblDescr_0.TabIndex = 0
    Me.lblDescr_0.Text = "&Cognome e nome / Ragione sociale"
    '
    'ldlDescr_5
    '
    Me.ldlDescr_5.AutoSize = True
    Me.ldlDescr_5.Location = New System.Drawing.Point(24, 136)
    Me.ldlDescr_5.Name = "ldlDescr_5"
    Me.ldlDescr_5.Size = New System.Drawing.Size(95, 16)
    Me.ldlDescr_5.TabIndex = 4
    Me.ldlDescr_5.Text = "Numero di &licenze"
    '
    'txtL
    '
    Me.txtL.AutoSize = False
    Me.txtL.Location = New System.Drawing.Point(24, 152)
    Me.txtL.Name = "txtL"
    Me.txtL.Size = New System.Drawing.Size(216, 25)
    Me.txtL.TabIndex = 5
    Me.txtL.Text = ""
    '
    'lblURL
    '
    Me.lblURL.AutoSize = True
    Me.lblURL.Location = New System.Drawing.Point(183, 288)
    Me.lblURL.Name = "lblURL"
    Me.lblURL.Size = New System.Drawing.Size(125, 16)
    Me.lblURL.TabIndex = 8
    Me.lblURL.TabStop = True
    Me.lblURL.Text = "http://www.registrazione.example"
    '
    'frmRegister
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(490, 384)
    Me.Controls.Add(Me.lblURL)
    Me.Controls.Add(Me.txtL)
    Me.Controls.Add(Me.ldlDescr_5)
    Me.Controls.Add(Me.cmdAnnulla)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.txtCR)
    Me.Controls.Add(Me.txtCF)
    Me.Controls.Add(Me.txtCN)
    Me.Controls.Add(Me.lblDescr_4)
    Me.Controls.Add(Me.lblDescr_3)
    Me.Controls.Add(Me.lblDescr_2)
    Me.Controls.Add(Me.lblDescr_1)
    Me.Controls.Add(Me.lblDescr_0)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmRegister"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Registrazione"
    Me.TopMost = True
    Me.ResumeLayout(False)

  End Sub
#End Region 
End Class
