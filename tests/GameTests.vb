''' <summary>
''' Drives the real tic-tac-toe window through Player and checks what it draws and what its boxes
''' say. Each Player answers the Welcome question with the mode it is given: "Yes" gives 27 cells in
''' three layers, and "No" gives nine. Any later button must be queued with Answer before the action
''' that opens its box. Board() returns one character per cell in index order, and Said lists each
''' box as "caption: text".
''' </summary>
Public Class GameTests
    Private Const Ask = "Welcome: Would you like to try Tic Tac Toe in 3 dimensions?"
    Private Const XWins = "We have a Winner: Congradulations X is the winner!!"

    <Fact>
    Sub StartAsksForTheModeAndNoGivesTheFlatBoardWithXToMove()
        Using p As New Player("No")
            Assert.Equal("Brileno: Tic-Tac-Toe", p.Game.Text)
            Assert.Equal({Ask}, p.Said)
            ' Cell 1 is the top middle square, and the first move draws red, so X moves first.
            p.Click(1)
            Assert.Equal("-X-------", p.Board())
        End Using
    End Sub

    <Fact>
    Sub FlatGameTakesTurnsAndAnnouncesXsWinAndACatsGame()
        Using p As New Player("No")
            p.Play(0, 3, 1, 4)
            Assert.Equal("XX-OO----", p.Board())
            ' The win box opens during the next click, so its button has to be queued before it.
            p.Answer("OK")
            p.Click(2)
            Assert.Equal({Ask, XWins}, p.Said)
        End Using
        Using p As New Player("No")
            p.Answer("OK")
            ' X takes 0, 2, 3, 7 and 8, and O takes 1, 4, 5 and 6, which fills all nine cells with
            ' no line.
            p.Play(0, 1, 2, 4, 3, 5, 7, 6, 8)
            Assert.Equal("XOXXOOOXX", p.Board())
            Assert.Equal({Ask, "CATS GAME: Well, well, I guess this is a Cats game"}, p.Said)
        End Using
    End Sub

    <Fact>
    Sub SolidGameTakesTurnsOnTwentySevenCellsAndWinsThroughTheLayers()
        Using p As New Player("Yes")
            ' X's 0, 13 and 26 run from a corner through the centre to the opposite corner across
            ' the three layers.
            p.Play(0, 1, 13, 2)
            Assert.Equal("XOO----------X-------------", p.Board())
            p.Answer("OK")
            p.Click(26)
            Assert.Equal({Ask, XWins}, p.Said)
        End Using
    End Sub

    <Fact>
    Sub NewGameClearsTheBoardAsksAgainAndSwitchesTheMode()
        Using p As New Player("No")
            p.Click(0)
            ' Answers the Welcome that New Game raises, so the cleared board has 27 cells.
            p.Answer("Yes")
            p.Menu("&New Game")
            Assert.Equal(New String("-"c, 27), p.Board())
            p.Click(26)
            Assert.Equal(New String("-"c, 26) & "X", p.Board())
            p.Answer("No")
            p.Keys(Keys.Control Or Keys.N)
            p.Click(1)
            Assert.Equal("-X-------", p.Board())
            Assert.Equal({Ask, Ask, Ask}, p.Said)
        End Using
    End Sub

    <Fact>
    Sub ExitSaysGoodbyeAndCloses()
        Using p As New Player("No")
            p.Answer("OK")
            p.Menu("E&xit")
            Assert.Equal({Ask, "GOODBYE: Thank you for using Elsavex Brileno's TicTacToe Game, Please come again."}, p.Said)
            Assert.True(p.Game.IsDisposed)
        End Using
    End Sub

    <Fact>
    Sub AboutOpensOverTheGameAndOkGoesBackToIt()
        Using p As New Player("No")
            p.Click(0)
            p.Answer("OK")
            p.Menu("&About")
            Assert.Equal({Ask, "About Brileno: Tic-Tac-Toe: "}, p.Said)
            p.Click(1)
            Assert.Equal("XO-------", p.Board())
        End Using
    End Sub

    <Fact>
    Sub TakenSquaresClicksOutsideAndTheRightButtonKeepTheTurn()
        Using p As New Player("Yes")
            p.Click(0)
            p.Click(0)
            ' Half the width at the top edge falls in the middle layer's columns but above its
            ' rows, so no cell is hit.
            p.Press(MouseButtons.Left, p.Game.ClientSize.Width \ 2, 5)
            p.Click(2, MouseButtons.Right)
            ' O lands here, so the repeated click, the outside press and the right click all left
            ' O's turn in place.
            p.Click(3)
            Assert.Equal("X--O" & New String("-"c, 23), p.Board())
        End Using
    End Sub

    <Fact>
    Sub OsWinIsAnnouncedAndBlocksMovesUntilNewGame()
        Using p As New Player("No")
            p.Answer("OK")
            ' O completes 3, 4 and 5 on its third move, and the final click on 2 draws nothing.
            p.Play(0, 3, 1, 4, 8, 5, 2)
            Assert.Equal({Ask, "We have a Winner: Congradulations O is the winner!!"}, p.Said)
            Assert.Equal("XX-OOO--X", p.Board())
            p.Answer("No")
            p.Menu("&New Game")
            p.Click(2)
            ' After the restart, X moves first again.
            Assert.Equal("--X------", p.Board())
        End Using
    End Sub
End Class
