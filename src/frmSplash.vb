''' <summary>
''' Shown by Main while the main form loads.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Dim lblLoading As New Label
        lblLoading.Dock = DockStyle.Fill
        lblLoading.TextAlign = ContentAlignment.MiddleCenter
        ' The label fills the borderless window set up below, so its single-line border is the
        ' only frame the 300 by 100 splash shows, centred on screen.
        lblLoading.BorderStyle = BorderStyle.FixedSingle
        lblLoading.Text = Form1.AppName & vbCrLf & vbCrLf & "Loading..."
        Me.Controls.Add(lblLoading)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(300, 100)
    End Sub
End Class
