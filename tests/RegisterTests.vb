''' <summary>
''' Checks that frmRegister.Decodifica refuses bad input and that the register item stays hidden.
''' </summary>
Public Class RegisterTests
    <Fact>
    Public Sub DecodificaRefusesEmptyFieldsAndAWrongCode()
        ' A wrong code, a blank third field and all-empty fields must each be refused.
        Assert.False(frmRegister.Decodifica("Mario Rossi", "RSSMRA80A01H501X", "Roma", "ABCDEFGHIJ"))
        Assert.False(frmRegister.Decodifica("Mario Rossi", "RSSMRA80A01H501X", " ", "ABCDEFGHIJ"))
        Assert.False(frmRegister.Decodifica("", "", "", ""))
    End Sub

    <Fact>
    Public Sub TheRegisterItemStaysHiddenWhileTheCopyIsRegistered()
        Using form As Form1 = Driver.Open()
            Assert.False(form.mnuRegister.Visible)
        End Using
    End Sub
End Class
