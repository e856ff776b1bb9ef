Public Class StartTests

    Public Sub New()
        Verbinden()
    End Sub

    <Fact>
    Public Sub Option_die_fehlt_ist_leer()
        Using db As New clsDB
            Assert.Equal("", db.Get_Option(123456, True))
            Assert.Equal("False", db.Get_Option(40000, True))
        End Using
    End Sub

End Class
