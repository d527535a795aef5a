Partial Public Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.lblURL = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblReg = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = resources.GetString("btnOK.AccessibleDescription")
        Me.btnOK.AccessibleName = resources.GetString("btnOK.AccessibleName")
        Me.btnOK.Anchor = CType(resources.GetObject("btnOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackgroundImage = CType(resources.GetObject("btnOK.BackgroundImage"), System.Drawing.Image)
        Me.btnOK.Dock = CType(resources.GetObject("btnOK.Dock"), System.Windows.Forms.DockStyle)
        Me.btnOK.Enabled = CType(resources.GetObject("btnOK.Enabled"), Boolean)
        Me.btnOK.FlatStyle = CType(resources.GetObject("btnOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnOK.Font = CType(resources.GetObject("btnOK.Font"), System.Drawing.Font)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = CType(resources.GetObject("btnOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.ImageIndex = CType(resources.GetObject("btnOK.ImageIndex"), Integer)
        Me.btnOK.ImeMode = CType(resources.GetObject("btnOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnOK.Location = CType(resources.GetObject("btnOK.Location"), System.Drawing.Point)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = CType(resources.GetObject("btnOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnOK.Size = CType(resources.GetObject("btnOK.Size"), System.Drawing.Size)
        Me.btnOK.TabIndex = CType(resources.GetObject("btnOK.TabIndex"), Integer)
        Me.btnOK.Text = resources.GetString("btnOK.Text")
        Me.btnOK.TextAlign = CType(resources.GetObject("btnOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnOK.Visible = CType(resources.GetObject("btnOK.Visible"), Boolean)
        '
        'lblDescr
        '
        Me.lblDescr.AccessibleDescription = resources.GetString("lblDescr.AccessibleDescription")
        Me.lblDescr.AccessibleName = resources.GetString("lblDescr.AccessibleName")
        Me.lblDescr.Anchor = CType(resources.GetObject("lblDescr.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblDescr.AutoSize = CType(resources.GetObject("lblDescr.AutoSize"), Boolean)
        Me.lblDescr.Dock = CType(resources.GetObject("lblDescr.Dock"), System.Windows.Forms.DockStyle)
        Me.lblDescr.Enabled = CType(resources.GetObject("lblDescr.Enabled"), Boolean)
        Me.lblDescr.Font = CType(resources.GetObject("lblDescr.Font"), System.Drawing.Font)
        Me.lblDescr.Image = CType(resources.GetObject("lblDescr.Image"), System.Drawing.Image)
        Me.lblDescr.ImageAlign = CType(resources.GetObject("lblDescr.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblDescr.ImageIndex = CType(resources.GetObject("lblDescr.ImageIndex"), Integer)
        Me.lblDescr.ImeMode = CType(resources.GetObject("lblDescr.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblDescr.Location = CType(resources.GetObject("lblDescr.Location"), System.Drawing.Point)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.RightToLeft = CType(resources.GetObject("lblDescr.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblDescr.Size = CType(resources.GetObject("lblDescr.Size"), System.Drawing.Size)
        Me.lblDescr.TabIndex = CType(resources.GetObject("lblDescr.TabIndex"), Integer)
        Me.lblDescr.Text = resources.GetString("lblDescr.Text")
        Me.lblDescr.TextAlign = CType(resources.GetObject("lblDescr.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblDescr.Visible = CType(resources.GetObject("lblDescr.Visible"), Boolean)
        '
        'lblURL
        '
        Me.lblURL.AccessibleDescription = resources.GetString("lblURL.AccessibleDescription")
        Me.lblURL.AccessibleName = resources.GetString("lblURL.AccessibleName")
        Me.lblURL.Anchor = CType(resources.GetObject("lblURL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblURL.AutoSize = CType(resources.GetObject("lblURL.AutoSize"), Boolean)
        Me.lblURL.Dock = CType(resources.GetObject("lblURL.Dock"), System.Windows.Forms.DockStyle)
        Me.lblURL.Enabled = CType(resources.GetObject("lblURL.Enabled"), Boolean)
        Me.lblURL.Font = CType(resources.GetObject("lblURL.Font"), System.Drawing.Font)
        Me.lblURL.Image = CType(resources.GetObject("lblURL.Image"), System.Drawing.Image)
        Me.lblURL.ImageAlign = CType(resources.GetObject("lblURL.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblURL.ImageIndex = CType(resources.GetObject("lblURL.ImageIndex"), Integer)
        Me.lblURL.ImeMode = CType(resources.GetObject("lblURL.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblURL.LinkArea = CType(resources.GetObject("lblURL.LinkArea"), System.Windows.Forms.LinkArea)
        Me.lblURL.Location = CType(resources.GetObject("lblURL.Location"), System.Drawing.Point)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.RightToLeft = CType(resources.GetObject("lblURL.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblURL.Size = CType(resources.GetObject("lblURL.Size"), System.Drawing.Size)
        Me.lblURL.TabIndex = CType(resources.GetObject("lblURL.TabIndex"), Integer)
        Me.lblURL.TabStop = True
        Me.lblURL.Text = resources.GetString("lblURL.Text")
        Me.lblURL.TextAlign = CType(resources.GetObject("lblURL.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblURL.Visible = CType(resources.GetObject("lblURL.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'lblReg
        '
        Me.lblReg.AccessibleDescription = resources.GetString("lblReg.AccessibleDescription")
        Me.lblReg.AccessibleName = resources.GetString("lblReg.AccessibleName")
        Me.lblReg.Anchor = CType(resources.GetObject("lblReg.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblReg.AutoSize = CType(resources.GetObject("lblReg.AutoSize"), Boolean)
        Me.lblReg.Dock = CType(resources.GetObject("lblReg.Dock"), System.Windows.Forms.DockStyle)
        Me.lblReg.Enabled = CType(resources.GetObject("lblReg.Enabled"), Boolean)
        Me.lblReg.Font = CType(resources.GetObject("lblReg.Font"), System.Drawing.Font)
        Me.lblReg.Image = CType(resources.GetObject("lblReg.Image"), System.Drawing.Image)
        Me.lblReg.ImageAlign = CType(resources.GetObject("lblReg.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblReg.ImageIndex = CType(resources.GetObject("lblReg.ImageIndex"), Integer)
        Me.lblReg.ImeMode = CType(resources.GetObject("lblReg.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblReg.Location = CType(resources.GetObject("lblReg.Location"), System.Drawing.Point)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.RightToLeft = CType(resources.GetObject("lblReg.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblReg.Size = CType(resources.GetObject("lblReg.Size"), System.Drawing.Size)
        Me.lblReg.TabIndex = CType(resources.GetObject("lblReg.TabIndex"), Integer)
        Me.lblReg.Text = resources.GetString("lblReg.Text")
        Me.lblReg.TextAlign = CType(resources.GetObject("lblReg.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblReg.Visible = CType(resources.GetObject("lblReg.Visible"), Boolean)
        '
        'picLogo
        '
        Me.picLogo.AccessibleDescription = resources.GetString("picLogo.AccessibleDescription")
        Me.picLogo.AccessibleName = resources.GetString("picLogo.AccessibleName")
        Me.picLogo.Anchor = CType(resources.GetObject("picLogo.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.BackgroundImage = CType(resources.GetObject("picLogo.BackgroundImage"), System.Drawing.Image)
        Me.picLogo.Dock = CType(resources.GetObject("picLogo.Dock"), System.Windows.Forms.DockStyle)
        Me.picLogo.Enabled = CType(resources.GetObject("picLogo.Enabled"), Boolean)
        Me.picLogo.Font = CType(resources.GetObject("picLogo.Font"), System.Drawing.Font)
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.ImeMode = CType(resources.GetObject("picLogo.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picLogo.Location = CType(resources.GetObject("picLogo.Location"), System.Drawing.Point)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.RightToLeft = CType(resources.GetObject("picLogo.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picLogo.Size = CType(resources.GetObject("picLogo.Size"), System.Drawing.Size)
        Me.picLogo.SizeMode = CType(resources.GetObject("picLogo.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picLogo.TabIndex = CType(resources.GetObject("picLogo.TabIndex"), Integer)
        Me.picLogo.TabStop = False
        Me.picLogo.Text = resources.GetString("picLogo.Text")
        Me.picLogo.Visible = CType(resources.GetObject("picLogo.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'frmAbout
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.btnOK)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmAbout"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
