''' <summary>
''' Shows the main window and checks that its title carries the program's name and version.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub MainOpensWithNameAndVersionInItsTitle()
        Using w As New _4eClassCreator.Main
            w.Show()
            Assert.Equal("4th Edition Character Document Creator v1.0.0.0", w.Text)
        End Using
    End Sub
End Class
