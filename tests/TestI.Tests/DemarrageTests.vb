''' <summary>
''' Opens the main form and checks that it is visible, has its Series1 chart series and has all
''' three start buttons enabled.
''' </summary>
Public Class DemarrageTests
    <Fact>
    Public Sub LaFenetrePrincipaleSOuvre()
        Using frm = Ouvrir()
            Assert.True(frm.Visible)
            Assert.Equal("Series1", frm.Chart1.Series("Series1").Name)
            Assert.True(BoutonsDeDepart(frm))
        End Using
    End Sub
End Class
