Partial Public Class frmTicTacToe

    'Variables for pens used to draw game pieces, and lines.
    Private pBlack As System.Drawing.Pen = New Pen(Color.Black, 10.0F)
    ''' <summary>
    ''' The pens ending in 3 draw the three-layer board, whose cells are a third the size of the 2D
    ''' squares.
    ''' </summary>
    Private pBlack3 As System.Drawing.Pen = New Pen(Color.Black, 3.0F)
    Private pRed As System.Drawing.Pen = New Pen(Color.Red, 16.0F)
    Private pRed3 As System.Drawing.Pen = New Pen(Color.Red, 8.0F)
    Private pBlue As System.Drawing.Pen = New Pen(Color.Blue, 16.0F)
    Private pBlue3 As System.Drawing.Pen = New Pen(Color.Blue, 8.0F)
    Private pGreen As System.Drawing.Pen = New Pen(Color.Aqua, 19.0F)
    Private pGreen3 As System.Drawing.Pen = New Pen(Color.Aqua, 8.0F)
    'Variables for two cursors used in the game.
    Private CursorX As Cursor = New Cursor("CursorX.cur")
    ''' <summary>
    ''' Cursor(String) reads the file when the form is constructed. The relative names resolve
    ''' against the process's current directory.
    ''' </summary>
    Private CursorO As Cursor = New Cursor("CursorO.cur")
    'Array for holding rectangles corresponding to each space on game board 2Dimensions.
    Private rectGameSquares(9) As Rectangle
    'Array for holding rectangles corresponding to each space on game board 3Dimensions.
    Private rectGameSquares3(27) As Rectangle
    'Array for monitoring game board state 2Dimensions
    Private nGameBoard(8) As Int32
    'Array for monitoring game board state 3Dimensions
    Private nGameBoard3(26) As Int32
    'Multi-dimensional array for holding all possible winning combinations.
    Private nWinners(,) As Int32 = {{0, 3, 6}, {1, 4, 7}, {2, 5, 8}, _
                                    {0, 1, 2}, {3, 4, 5}, {6, 7, 8}, _
                                    {0, 4, 8}, {6, 4, 2}}
    'Array holding winning combinations for 3Dimensions.
    Private nWinners3(,) As Int32 = {{0, 3, 6}, {1, 4, 7}, {2, 5, 8}, _
                                     {0, 1, 2}, {3, 4, 5}, {6, 7, 8}, _
                                     {0, 4, 8}, {6, 4, 2}, _
                                     {9, 12, 15}, {10, 13, 16}, {11, 14, 17}, _
                                     {9, 10, 11}, {12, 13, 14}, {15, 16, 17}, _
                                     {9, 13, 17}, {15, 13, 11}, _
                                     {18, 21, 24}, {19, 22, 25}, {20, 23, 26}, _
                                     {18, 19, 20}, {21, 22, 23}, {24, 25, 26}, _
                                     {18, 22, 26}, {24, 22, 20}, _
                                     {0, 12, 24}, {1, 13, 25}, {2, 14, 26}, _
                                     {0, 10, 20}, {3, 13, 23}, {6, 16, 26}, _
                                     {0, 9, 18}, {1, 10, 19}, {2, 11, 20}, _
                                     {3, 12, 21}, {4, 13, 22}, {5, 14, 23}, _
                                     {6, 15, 24}, {7, 16, 25}, {8, 17, 26}, _
                                     {0, 13, 26}, {6, 13, 20}, {2, 13, 24}, _
                                     {8, 13, 18}, {21, 13, 5}, {24, 16, 8}, _
                                     {18, 10, 2}, {20, 14, 8}, {19, 13, 7}, _
                                     {18, 12, 6}}
    'Flag for holding if someone has already won or not.
    Private bWinner As Boolean = False
    'Flag for holding if the game is set for 2Dimensions or 3Dimensions.
    Private b2Dimensions As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' All win and tie detection happens while painting. A move in MouseDown only changes the board
    ''' array, and the Paint that follows judges it.
    ''' </summary>
    Private Sub frmTicTacToe_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'Draw the Game Interface.
        'See if we are playing on 2Dimensions
        If b2Dimensions = True Then
            'Set up Graphics Object to draw on Form.
            Dim gr As Graphics = e.Graphics
            'Set up variables to hold the Form Width, Form Height, and get the actual measurments.
            Dim nHeight As Int32 = Me.ClientSize.Height
            Dim nWidth As Int32 = Me.ClientSize.Width
            ' Assigning a Double to Int32 rounds to the nearest whole number. With the designer's
            ' 490x464 client area each square is 163x155 (490/3 = 163.33, 464/3 = 154.67).
            Dim nSquareHeight As Int32 = Me.ClientSize.Height * (1 / 3)
            Dim nSquareWidth As Int32 = Me.ClientSize.Width * (1 / 3)
            'Draw The Four Lines Needed to Make the Tic-Tac-Toe Playing Board.
            gr.DrawLine(pBlack, CSng(nWidth / 3), 0, CSng(nWidth / 3), nHeight)
            gr.DrawLine(pBlack, CSng(nWidth * (2 / 3)), 0, CSng(nWidth * (2 / 3)), nHeight)
            gr.DrawLine(pBlack, 0, CSng(nHeight / 3), nWidth, CSng(nHeight / 3))
            gr.DrawLine(pBlack, 0, CSng(nHeight * (2 / 3)), nWidth, CSng(nHeight * (2 / 3)))
            'initialize counter.
            Dim i As Int32
            'Initialize the Rectangle array here after obtaining the ClientSize of the Form
            For Y As Int32 = 0 To 2
                For X As Int32 = 0 To 2
                    ' Index i = Y * 3 + X in row-major order, the same numbering nGameBoard and
                    ' nWinners use: 0 to 2 is the top row, 6 to 8 the bottom row. The rectangles
                    ' are rebuilt on every paint, so hit-testing follows the current ClientSize.
                    rectGameSquares(i).X = X * nSquareWidth
                    rectGameSquares(i).Y = Y * nSquareHeight
                    rectGameSquares(i).Width = nSquareWidth
                    rectGameSquares(i).Height = nSquareHeight
                    i += 1
                Next
            Next
            'Draw all the game pieces on the board according to the contents of the nGameBoard array.
            For Z As Int32 = 0 To nGameBoard.Length - 1
                If nGameBoard(Z) = 1 Then
                    'Draw first line of the X
                    pRed.EndCap = System.Drawing.Drawing2D.LineCap.Triangle
                    pRed.StartCap = System.Drawing.Drawing2D.LineCap.Triangle
                    ' The 20 px insets keep the X inside its square. DrawLine leaves the rectangle
                    ' unchanged, so no restore is needed here.
                    gr.DrawLine(pRed, rectGameSquares(Z).X + 20, rectGameSquares(Z).Y + 20, rectGameSquares(Z).Width + rectGameSquares(Z).X - 20, rectGameSquares(Z).Height + rectGameSquares(Z).Y - 20)
                    'Draw Second Line of the X
                    gr.DrawLine(pRed, rectGameSquares(Z).Width + rectGameSquares(Z).X - 20, rectGameSquares(Z).Y + 20, rectGameSquares(Z).X + 20, rectGameSquares(Z).Height + rectGameSquares(Z).Y - 20)
                ElseIf nGameBoard(Z) = 2 Then
                    'Draw the O
                    'Adjust the initial rectangle measurements to draw the O with the minimums necessary.
                    'Changes made only to the contents not the array as whole.
                    rectGameSquares(Z).Height -= 40
                    ' Rectangle is a structure, so these edits change the array element itself.
                    ' The restore below is required because MouseDown hit-tests against the same
                    ' rectangles. For example, a 163x155 square is drawn as a 123x115 ellipse at
                    ' +20,+20.
                    rectGameSquares(Z).Width -= 40
                    rectGameSquares(Z).X += 20
                    rectGameSquares(Z).Y += 20
                    gr.DrawEllipse(pBlue, rectGameSquares(Z))
                    'Adjust the contents of the rectangle to put them back where they should be.
                    rectGameSquares(Z).Height += 40
                    rectGameSquares(Z).Width += 40
                    rectGameSquares(Z).X -= 20
                    rectGameSquares(Z).Y -= 20
                End If
            Next
            'Check for a win
            For W As Int32 = 0 To 7
                'Did X win?
                If nGameBoard(nWinners(W, 0)) = 1 AndAlso nGameBoard(nWinners(W, 1)) = 1 AndAlso nGameBoard(nWinners(W, 2)) = 1 AndAlso bWinner = False Then
                    ' bWinner stops the message from showing again on later repaints. Invalidate
                    ' queues another Paint, which draws the highlight. Exit For means only the
                    ' first completed line is announced.
                    bWinner = True
                    MessageBox.Show("Congradulations X is the winner!!", "We have a Winner", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Invalidate()
                    Exit For
                End If
                'Did O win?
                If nGameBoard(nWinners(W, 0)) = 2 AndAlso nGameBoard(nWinners(W, 1)) = 2 AndAlso nGameBoard(nWinners(W, 2)) = 2 AndAlso bWinner = False Then
                    bWinner = True
                    MessageBox.Show("Congradulations O is the winner!!", "We have a Winner", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Invalidate()
                    Exit For
                End If
            Next
            'Highlight the winning squares
            For A As Int32 = 0 To 7
                If (nGameBoard(nWinners(A, 0)) = 1 AndAlso nGameBoard(nWinners(A, 1)) = 1 AndAlso nGameBoard(nWinners(A, 2)) = 1) OrElse (nGameBoard(nWinners(A, 0)) = 2 AndAlso nGameBoard(nWinners(A, 1)) = 2 AndAlso nGameBoard(nWinners(A, 2)) = 2 AndAlso bWinner = True) Then
                    ' This runs on every paint, so the outline stays after the message box closes
                    ' and on later repaints.
                    bWinner = True
                    gr.DrawRectangle(pGreen, rectGameSquares(nWinners(A, 0)).X + 4, rectGameSquares(nWinners(A, 0)).Y - 4, nSquareWidth, nSquareHeight)
                    gr.DrawRectangle(pGreen, rectGameSquares(nWinners(A, 1)).X + 4, rectGameSquares(nWinners(A, 1)).Y - 4, nSquareWidth, nSquareHeight)
                    gr.DrawRectangle(pGreen, rectGameSquares(nWinners(A, 2)).X + 4, rectGameSquares(nWinners(A, 2)).Y - 4, nSquareWidth, nSquareHeight)
                End If
            Next
            'Check for a full board of xo's with no winner, aka a tie.
            If Array.IndexOf(nGameBoard, 0) = -1 And bWinner = False Then
                ' This check runs after the win check. A last move that both fills the board and
                ' completes a line therefore reports only the win. Setting bWinner also blocks
                ' further clicks until a new game.
                bWinner = True
                MessageBox.Show("Well, well, I guess this is a Cats game", "CATS GAME", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            'Playing In 3Dimensional Mode
            'Set up Graphics Object to draw on Form.
            Dim gr As Graphics = e.Graphics
            'Set up variables to hold the Form Width, Form Height, and get the actual measurments.
            Dim nHeight As Int32 = Me.ClientSize.Height
            Dim nWidth As Int32 = Me.ClientSize.Width
            ' With 490x464 each cell rounds to 54x52. The grid lines above use unrounded fractions
            ' instead, so cell edges can sit a few pixels away from them.
            Dim nSquareHeight As Int32 = Me.ClientSize.Height * (1 / 9)
            Dim nSquareWidth As Int32 = Me.ClientSize.Width * (1 / 9)
            'Drawing the initial Layer of 9 boxes
            'Draw The Four Lines Needed to Make the First layer of Tic-Tac-Toe Playing Board.
            pBlack3.EndCap = System.Drawing.Drawing2D.LineCap.Triangle
            pBlack3.StartCap = System.Drawing.Drawing2D.LineCap.Triangle
            ' Each layer's grid covers one third of the form's width and height, starting at the
            ' top-left. The next two layers step down the diagonal.
            gr.DrawLine(pBlack3, CSng(nWidth / 9), 0, CSng(nWidth / 9), CSng(nHeight / 3))
            gr.DrawLine(pBlack3, CSng(nWidth * (2 / 9)), 0, CSng(nWidth * (2 / 9)), CSng(nHeight / 3))
            gr.DrawLine(pBlack3, 0, CSng(nHeight / 9), CSng(nWidth / 3), CSng(nHeight / 9))
            gr.DrawLine(pBlack3, 0, CSng(nHeight * (2 / 9)), CSng(nWidth / 3), CSng(nHeight * (2 / 9)))

            'Draw The next four lines of the middle grid.
            gr.DrawLine(pBlack3, CSng(nWidth * (4 / 9)), CSng(nHeight * (3 / 9)), CSng(nWidth * (4 / 9)), CSng(nHeight * (6 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (5 / 9)), CSng(nHeight * (3 / 9)), CSng(nWidth * (5 / 9)), CSng(nHeight * (6 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (3 / 9)), CSng(nHeight * (4 / 9)), CSng(nWidth * (6 / 9)), CSng(nHeight * (4 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (3 / 9)), CSng(nHeight * (5 / 9)), CSng(nWidth * (6 / 9)), CSng(nHeight * (5 / 9)))
            'Draw The next four lines of the final grid.
            gr.DrawLine(pBlack3, CSng(nWidth * (7 / 9)), CSng(nHeight * (6 / 9)), CSng(nWidth * (7 / 9)), CSng(nHeight * (9 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (8 / 9)), CSng(nHeight * (6 / 9)), CSng(nWidth * (8 / 9)), CSng(nHeight * (9 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (6 / 9)), CSng(nHeight * (7 / 9)), CSng(nWidth * (9 / 9)), CSng(nHeight * (7 / 9)))
            gr.DrawLine(pBlack3, CSng(nWidth * (6 / 9)), CSng(nHeight * (8 / 9)), CSng(nWidth * (9 / 9)), CSng(nHeight * (8 / 9)))
            'initialize counter.
            Dim i As Int32
            Dim X, Y As Int32
            'Initialize the Rectangle array here after obtaining the ClientSize of the Form
            For Y = 0 To 2
                For X = 0 To 2
                    ' The three layers sit on the diagonal of a 9x9 cell grid, with layer k using
                    ' rows and columns 3k to 3k+2. So cell index = 9 * layer + 3 * row + column.
                    ' For example, index 13, the middle of the middle layer, is column 4, row 4,
                    ' at 216,208 with 54x52 cells.
                    rectGameSquares3(i).X = X * nSquareWidth
                    rectGameSquares3(i).Y = Y * nSquareHeight
                    i += 1
                Next
            Next
            'Initialize the Rectangle array for the 2nd level here after obtaining the ClientSize of the Form
            For Y = 3 To 5
                For X = 3 To 5
                    ' i carries on from 9, so the middle layer gets indexes 9 to 17 and the last
                    ' loop gets 18 to 26.
                    rectGameSquares3(i).X = X * nSquareWidth
                    rectGameSquares3(i).Y = Y * nSquareHeight
                    i += 1
                Next
            Next
            'Initialize the Rectangle array for the 3rd level here after obtaining the ClientSize of the Form
            For Y = 6 To 8
                For X = 6 To 8
                    rectGameSquares3(i).X = X * nSquareWidth
                    rectGameSquares3(i).Y = Y * nSquareHeight
                    i += 1
                Next
            Next
            'Set the Width and Height of each Rectangle to the nSquarewidth and nSquareHeight
            For i = 0 To 26
                rectGameSquares3(i).Width = nSquareWidth
                rectGameSquares3(i).Height = nSquareHeight
            Next
            'Draw all the game pieces on the board according to the contents of the nGameBoard array.
            For Z As Int32 = 0 To nGameBoard3.Length - 1
                If nGameBoard3(Z) = 1 Then
                    'Draw first line of the X
                    pRed3.EndCap = System.Drawing.Drawing2D.LineCap.Triangle 'Set the endcap of the line to the caps of an arrow to make it cleaner.
                    pRed3.StartCap = System.Drawing.Drawing2D.LineCap.Triangle 'Set the startcap of the line to the caps of an arrow to make it cleaner.
                    gr.DrawLine(pRed3, rectGameSquares3(Z).X + 12, rectGameSquares3(Z).Y + 6, rectGameSquares3(Z).Width + rectGameSquares3(Z).X - 9, rectGameSquares3(Z).Height + rectGameSquares3(Z).Y - 12)
                    'Draw Second Line of the X
                    gr.DrawLine(pRed3, rectGameSquares3(Z).Width + rectGameSquares3(Z).X - 9, rectGameSquares3(Z).Y + 6, rectGameSquares3(Z).X + 12, rectGameSquares3(Z).Height + rectGameSquares3(Z).Y - 12)
                ElseIf nGameBoard3(Z) = 2 Then
                    'Draw the O
                    'Adjust the initial rectangle measurements to draw the O with the minimums necessary.
                    'Changes made only to the contents not the array as whole.
                    rectGameSquares3(Z).Height -= 15
                    ' Same in-place shrink and restore as on the 2D board, needed so hit-testing
                    ' sees the full cell. A 54x52 cell is drawn as a 39x37 ellipse offset by 9 and
                    ' 6.
                    rectGameSquares3(Z).Width -= 15
                    rectGameSquares3(Z).X += 9
                    rectGameSquares3(Z).Y += 6
                    gr.DrawEllipse(pBlue3, rectGameSquares3(Z))
                    'Adjust the contents of the rectangle to put them back where they should be.
                    rectGameSquares3(Z).Height += 15
                    rectGameSquares3(Z).Width += 15
                    rectGameSquares3(Z).X -= 9
                    rectGameSquares3(Z).Y -= 6
                End If
            Next
            'Check for a win
            For W As Int32 = 0 To 48
                'Did X win?
                If nGameBoard3(nWinners3(W, 0)) = 1 AndAlso nGameBoard3(nWinners3(W, 1)) = 1 AndAlso nGameBoard3(nWinners3(W, 2)) = 1 AndAlso bWinner = False Then
                    ' Same single-announcement rule as on the 2D board, over all 49 lines.
                    bWinner = True
                    MessageBox.Show("Congradulations X is the winner!!", "We have a Winner", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Invalidate()
                    Exit For
                End If
                'Did O win?
                If nGameBoard3(nWinners3(W, 0)) = 2 AndAlso nGameBoard3(nWinners3(W, 1)) = 2 AndAlso nGameBoard3(nWinners3(W, 2)) = 2 AndAlso bWinner = False Then
                    bWinner = True
                    MessageBox.Show("Congradulations O is the winner!!", "We have a Winner", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Invalidate()
                    Exit For
                End If
            Next
            'Highlight the winning squares
            For A As Int32 = 0 To 48
                If (nGameBoard3(nWinners3(A, 0)) = 1 AndAlso nGameBoard3(nWinners3(A, 1)) = 1 AndAlso nGameBoard3(nWinners3(A, 2)) = 1) OrElse (nGameBoard3(nWinners3(A, 0)) = 2 AndAlso nGameBoard3(nWinners3(A, 1)) = 2 AndAlso nGameBoard3(nWinners3(A, 2)) = 2 AndAlso bWinner = True) Then
                    bWinner = True
                    gr.DrawRectangle(pGreen3, rectGameSquares3(nWinners3(A, 0)).X + 3, rectGameSquares3(nWinners3(A, 0)).Y - 3, nSquareWidth, nSquareHeight)
                    gr.DrawRectangle(pGreen3, rectGameSquares3(nWinners3(A, 1)).X + 3, rectGameSquares3(nWinners3(A, 1)).Y - 3, nSquareWidth, nSquareHeight)
                    gr.DrawRectangle(pGreen3, rectGameSquares3(nWinners3(A, 2)).X + 3, rectGameSquares3(nWinners3(A, 2)).Y - 3, nSquareWidth, nSquareHeight)
                End If
            Next
            'Check for a full board of xo's with no winner, aka a tie.
            If Array.IndexOf(nGameBoard3, 0) = -1 And bWinner = False Then
                ' As in 2D, a board that fills with a completed line reports only the win.
                bWinner = True
                MessageBox.Show("Well, well, I guess this is a Cats game", "CATS GAME", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whose turn it is lives only in the cursor: CursorX means X moves next. A click outside every
    ''' square or on an occupied one changes nothing, so the same player keeps the turn. Only the
    ''' left button places a piece; the right button opens the context menu.
    ''' </summary>
    Private Sub frmTicTacToe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'Check to make sure a winning combination has not been generated yet and that the Left Mouse button has
        'been clicked.  Also, check to make sure that the square chosen is actually empty.
        If b2Dimensions = True Then
            'Playing On 2Dimensions!!
            If Me.Cursor Is CursorX AndAlso bWinner = False AndAlso e.Button = MouseButtons.Left Then
                ' Hit-tests against the rectangles built by the last Paint, so a click can only
                ' land once the board has been painted.
                For X As Int32 = 0 To rectGameSquares.Length - 1
                    If rectGameSquares(X).Contains(e.X, e.Y) AndAlso nGameBoard(X) = 0 Then
                        nGameBoard(X) = 1
                        Me.Cursor = CursorO
                        Exit For
                    End If
                Next
            ElseIf bWinner = False AndAlso e.Button = MouseButtons.Left Then
                For X As Int32 = 0 To rectGameSquares.Length - 1
                    If rectGameSquares(X).Contains(e.X, e.Y) AndAlso nGameBoard(X) = 0 Then
                        nGameBoard(X) = 2
                        Me.Cursor = CursorX
                        Exit For
                    End If
                Next
            End If
        Else
            'Playing On 3Dimensions!!
            If Me.Cursor Is CursorX AndAlso bWinner = False AndAlso e.Button = MouseButtons.Left Then
                For X As Int32 = 0 To rectGameSquares3.Length - 1
                    If rectGameSquares3(X).Contains(e.X, e.Y) AndAlso nGameBoard3(X) = 0 Then
                        nGameBoard3(X) = 1
                        Me.Cursor = CursorO
                        Exit For
                    End If
                Next
            ElseIf bWinner = False AndAlso e.Button = MouseButtons.Left Then
                For X As Int32 = 0 To rectGameSquares3.Length - 1
                    If rectGameSquares3(X).Contains(e.X, e.Y) AndAlso nGameBoard3(X) = 0 Then
                        nGameBoard3(X) = 2
                        Me.Cursor = CursorX
                        Exit For
                    End If
                Next
            End If
        End If
        'Refresh Picture
        Invalidate()

    End Sub

    Private Sub frmTicTacToe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Starting Cursor to X
        Me.Cursor = CursorX
        'Clean Game Boards
        For X As Int32 = 0 To 8
            nGameBoard(X) = 0
        Next
        For X As Int32 = 0 To 26
            nGameBoard3(X) = 0
        Next
        'Ask if they want to play on 2Dimensions or 3Dimensions
        Dim drShouldWePlay3D As DialogResult = MessageBox.Show("Would you like to try Tic Tac Toe in 3 dimensions?", "Welcome", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        'Get the Answer and set it, NO = 2D True
        'YES = 2D False
        If drShouldWePlay3D = DialogResult.Yes Then
            ' b2Dimensions starts as True, so only the Yes answer needs handling at load.
            b2Dimensions = False
        End If

    End Sub

    Private Sub MnuItmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItmExit.Click
        'Say Good Bye
        MessageBox.Show("Thank you for using Elsavex Brileno's TicTacToe Game, Please come again.", "GOODBYE", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'Close the Program
        Me.Close()

    End Sub

    Private Sub MnuItmNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItmNewGame.Click
        'Reset the Win Condition
        bWinner = False
        'Set Starting Cursor to X
        Me.Cursor = CursorX
        'Clean Game Boards
        For X As Int32 = 0 To 8
            nGameBoard(X) = 0
        Next
        For X As Int32 = 0 To 26
            nGameBoard3(X) = 0
        Next
        'Ask if they want to play on 2Dimensions or 3Dimensions
        Dim drShouldWePlay3D As DialogResult = MessageBox.Show("Would you like to try Tic Tac Toe in 3 dimensions?", "Welcome", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        'Get the Answer and set it, NO = 2D True
        'YES = 2D False
        If drShouldWePlay3D = DialogResult.Yes Then
            b2Dimensions = False
        Else
            ' Needed here, unlike in Load, because the previous game may have been
            ' three-dimensional.
            b2Dimensions = True
        End If
        'Refresh Picture
        Invalidate()

    End Sub

    ''' <summary>
    ''' ShowDialog(Me) blocks this form until the About box closes.
    ''' </summary>
    Private Sub MnuItmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItmAbout.Click
        'Show the About Box
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog(Me)
    End Sub
End Class
