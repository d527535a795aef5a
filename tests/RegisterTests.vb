Public Class RegisterTests
    <Fact>
    Public Sub DecodificaRefusesAWrongCode()
        Assert.False(frmRegister.Decodifica("Mario Rossi", "RSSMRA80A01H501X", "Roma", "ABCDEFGHIJ"))
    End Sub
End Class
