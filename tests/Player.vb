''' <summary>
''' Plays the real game window as a user does: the form is shown as the generated Main shows it,
''' moves go through the form's own mouse handling, and each message box or dialog that opens is
''' answered, while it is open, with the next queued button. Said holds "caption: text" of each.
''' </summary>
Public Class Player
    Implements IDisposable

    Public ReadOnly Game As New frmTicTacToe
    Public ReadOnly Said As New List(Of String)
    ''' <summary>Follows the last answer to the game's question about 3 dimensions.</summary>
    Private ThreeD As Boolean
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Clock As New Timer With {.Interval = 20}

    Public Sub New(mode As String)
        Answer(mode)
        Clock.Start()
        Game.Show()
        Game.Refresh()
    End Sub

    Public Sub Answer(ParamArray buttons() As String)
        For Each b In buttons
            Answers.Enqueue(b)
        Next
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box Is Game OrElse box.DialogResult <> DialogResult.None Then Continue For
            ' Mono's message box keeps its text in this field; the About box has none.
            Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Said.Add(box.Text & ": " & If(text Is Nothing, "", text.GetValue(box)))
            Dim wanted = If(Answers.Count > 0, Answers.Dequeue(), "")
            If box.Text = "Welcome" Then ThreeD = wanted = "Yes"
            Dim buttons = box.Controls.OfType(Of Button)()
            Dim pressed = If(buttons.FirstOrDefault(Function(b) b.Text = wanted), buttons.First())
            pressed.PerformClick()
        Next
    End Sub

    ''' <summary>Presses a mouse button at the centre of a cell, numbered as the game numbers it.</summary>
    Public Sub Click(cell As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim r = Square(cell)
        Press(button, r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Sub

    Public Sub Play(ParamArray cells() As Integer)
        For Each cell In cells
            Click(cell)
        Next
    End Sub

    Public Sub Press(button As MouseButtons, x As Integer, y As Integer)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Game, {New MouseEventArgs(button, 1, x, y, 0)})
        Game.Refresh()
        Application.DoEvents()
    End Sub

    Public Sub Menu(text As String)
        Game.ContextMenu.MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = text).PerformClick()
    End Sub

    Public Sub Keys(keyData As Keys)
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Game, {Message.Create(Game.Handle, &H100, IntPtr.Zero, IntPtr.Zero), keyData})
    End Sub

    ''' <summary>
    ''' A cell as the game lays it out: 3 by 3 squares, or three 3 by 3 layers down the diagonal of
    ''' a 9 by 9 grid.
    ''' </summary>
    Public Function Square(cell As Integer) As Rectangle
        Dim n = If(ThreeD, 9, 3)
        Dim w As Integer = Game.ClientSize.Width / n
        Dim h As Integer = Game.ClientSize.Height / n
        Dim layer = cell \ 9
        Return New Rectangle((3 * layer + cell Mod 3) * w, (3 * layer + (cell Mod 9) \ 3) * h, w, h)
    End Function

    ''' <summary>What the window shows in each cell: X for red strokes, O for blue, - for neither.</summary>
    Public Function Board() As String
        Dim shown = ""
        Using b As New Bitmap(Game.ClientSize.Width, Game.ClientSize.Height)
            Game.DrawToBitmap(b, New Rectangle(Point.Empty, Game.ClientSize))
            For cell = 0 To If(ThreeD, 26, 8)
                ' A cell's rounded size may reach a pixel past the window's edge.
                Dim r = Rectangle.Intersect(Square(cell), New Rectangle(Point.Empty, b.Size)), piece = "-"
                For x = r.Left To r.Right - 1
                    For y = r.Top To r.Bottom - 1
                        Dim c = b.GetPixel(x, y).ToArgb()
                        If c = Color.Red.ToArgb() Then piece = "X"
                        If c = Color.Blue.ToArgb() Then piece = "O"
                    Next
                Next
                shown &= piece
            Next
        End Using
        Return shown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Game.Dispose()
    End Sub
End Class
