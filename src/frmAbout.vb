' An about box that fills its labels in Italian or English by the culture Form1 reports, opens its
' link label's text when clicked, and only hides on OK or close, so one instance can be shown
' again.
Partial Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only an exact "it" picks Italian; any other culture value falls to English.
        If Form1.ObtainPreferredUICulture() = "it" Then
            Me.lblDescr.Text = "Fenrara FileXplorer 5" & vbCrLf & vbCrLf & _
                               "Copyright (C) 2000-2005 Velvomex. Tutti i diritti riservati."
            Me.lblReg.Text = "Questo programma è protetto dalle leggi sul copyright e dai trattati internazionali."
        Else
            Me.lblDescr.Text = "Fenrara FileXplorer 5" & vbCrLf & vbCrLf & _
                               "Copyright (C) 2000-2005 Velvomex. All rights reserved."
            Me.lblReg.Text = "This program is protected by copyright law and international treaties."
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        ' The label's own displayed text is handed to Process.Start as what to open.
        Process.Start(Me.lblURL.Text)
    End Sub

    Private Sub frmAbout_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling stops the close so the form is merely hidden and stays reusable.
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
