''' <summary>
''' Checks the registration data typed into the form and, when the code matches, saves it under the
''' LocalMachine registry key held in regPath. cmdOK_Click validates the fields, replaces the last
''' five characters of txtCF with X, and passes the values to the shared Decodifica, which rebuilds
''' the expected code and compares it with txtCR. The form hides instead of closing, so one instance
''' and its field contents persist between showings.
''' </summary>
Public Class frmRegister
   Inherits System.Windows.Forms.Form

  Dim regAccess As Microsoft.Win32.RegistryKey
  Dim regPath As String = "SOFTWARE\\Fenrara\\FileXplorer"

  Private Sub frmRegister_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' Cancelling the close and hiding instead keeps this instance usable for the next showing.
    e.Cancel = True
    Me.Hide()
  End Sub

  Private Sub cmdAnnulla_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAnnulla.Click
    Me.Hide()
  End Sub

  Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

    If Trim(txtCN.Text) = "" Or Trim(txtCF.Text) = "" Or Trim(txtCR.Text) = "" Then
      MsgBox("Per registrare inserire i dati richiesti!", MsgBoxStyle.Critical)
      Exit Sub
    End If

    ' The masking below removes five characters, so at least six leaves one real character to
    ' keep.
    If txtCF.Text.Length < 6 Then
      MsgBox("Dati errati!", MsgBoxStyle.Critical)
      Exit Sub
    End If

    Dim strCF As String = txtCF.Text
    ' For example, "ABC12345" becomes "ABCXXXXX"; this masked value is the one checked and stored.
    strCF = strCF.Substring(0, strCF.Length - 5)
    strCF += "XXXXX"
    If Decodifica(txtCN.Text, strCF, txtL.Text, txtCR.Text) Then

      'salvataggio dati nel registro
      regAccess = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(regPath, True)
      ' OpenSubKey returns Nothing when the key is missing, so it is created here.
      If regAccess Is Nothing Then
        regAccess = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(regPath)
      End If
      regAccess.SetValue("CN", txtCN.Text)
      regAccess.SetValue("CF", strCF)
      regAccess.SetValue("L", txtL.Text)
      regAccess.SetValue("CR", txtCR.Text)

      MsgBox("Codice di registrazione valido! Il programma verrà sbloccato al prossimo riavvio di Fenrara FileXplorer 5.", MsgBoxStyle.Information)

      txtCR.Text = ""
      Me.Hide()
    Else
      MsgBox("Codice di registrazione non valido!", MsgBoxStyle.Critical)
      txtCR.SelectionStart = 0
      txtCR.SelectionLength = Len(txtCR.Text)
      txtCR.Focus()
    End If
  End Sub

  Public Shared Function Decodifica(ByRef CN As String, ByRef CF As String, ByRef L As String, ByRef CR As String) As Boolean
    Dim i As Integer
    Dim strTemp As String
    Dim strCR As String
    ' A blank txtL is not caught in cmdOK_Click, so it reaches this branch and is reported as an
    ' invalid code.
    If Trim(CN) = "" Or Trim(CF) = "" Or Trim(L) = "" Or Trim(CR) = "" Then
      Decodifica = False
    Else
      'crea del codice
      Dim strChiave As String
      ' At most 10 + 5 + 10 = 25 characters, all uppercased.
      strChiave = Mid(UCase(CF), 1, 10) & Mid(UCase(L), 1, 5) & Mid(UCase(CN), 1, 10)
      'codifica della chiave
      For i = 1 To Len(strChiave)
        strTemp = Mid(strChiave, i, 1)
        If IsNumeric(strTemp) Then
          ' Digits land in A to I, for example "7" (code 55) gives 55 Mod 9 = 1, so "B".
          strTemp = Chr((Asc(strTemp) Mod 9) + (Asc("A")))
        ElseIf strTemp = " " Then
          strTemp = "X"
        Else
          ' Other characters land in A to Z by code Mod 26.
          strTemp = Chr((Asc(strTemp) Mod 26) + (Asc("A")))
        End If
        strCR = strCR & UCase(strTemp)
      Next
      'ricodifica
      For i = 1 To Len(strCR) / 3 Step 2
        strTemp = Mid(strCR, i, 1)
        Mid(strCR, i, 1) = Mid(strCR, i + 1, 1)
        Mid(strCR, i + 1, 1) = strTemp
      Next
      If strCR = CR Then
        Decodifica = True
      Else
        Decodifica = False
      End If

    End If
  End Function

  Private Sub lblURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
    Process.Start(lblURL.Text)
  End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
