''' <summary>
''' Checks that the started form is visible with its background image and icon, then closes cleanly.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub TheWindowOpensWithItsArtAndCloses()
        Using game As New Game()
            Assert.True(game.Form.Visible)
            Assert.NotNull(game.Form.BackgroundImage)
            Assert.NotNull(game.Form.Icon)
        End Using
    End Sub
End Class
