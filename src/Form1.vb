Public Class Form1
    'The game on the board; saved on close, loaded on start
    Friend game As Game
    Private ReadOnly cells(15) As PictureBox
    Private ReadOnly random As New Random
    Private ReadOnly savePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Clone2048.sav")

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 0 To 15
            cells(i) = New PictureBox With {.Bounds = New Rectangle(12 + (i Mod 4) * 90, 60 + (i \ 4) * 90, 84, 84), .SizeMode = PictureBoxSizeMode.StretchImage, .BackColor = Color.Silver}
            Controls.Add(cells(i))
        Next
        If File.Exists(savePath) Then
            Using stream = File.OpenRead(savePath)
                game = New BinaryFormatter().Deserialize(stream)
            End Using
            ShowGame()
        Else
            NewGameToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Directory.CreateDirectory(Path.GetDirectoryName(savePath))
        Using stream = File.Create(savePath)
            Call New BinaryFormatter().Serialize(stream, game)
        End Using
    End Sub

    Private Sub NewGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGameToolStripMenuItem.Click
        game = New Game With {.best = If(game?.best, 0), .best1 = .best, .best2 = .best}
        game.primary = (From row In Enumerable.Range(0, 4) Select New List(Of Integer)(New Integer(3) {})).ToList()
        AddTile()
        AddTile()
        game.secondary = game.primary
        game.tertiary = game.primary
        ShowGame()
    End Sub

    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoToolStripMenuItem.Click
        game.primary = game.secondary : game.score = game.score1 : game.best = game.best1
        game.secondary = game.tertiary : game.score1 = game.score2 : game.best1 = game.best2
        ShowGame()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData < Keys.Left OrElse keyData > Keys.Down Then Return MyBase.ProcessCmdKey(msg, keyData)
        Dim board = Copy(game.primary), gained = 0
        If Slide(board, keyData, gained) Then
            game.tertiary = game.secondary : game.score2 = game.score1 : game.best2 = game.best1
            game.secondary = game.primary : game.score1 = game.score : game.best1 = game.best
            game.primary = board
            game.add = gained
            game.score += gained
            game.best = Math.Max(game.best, game.score)
            AddTile()
        End If
        ShowGame()
        Return True
    End Function

    'Moves every tile towards the side of the key; each tile merges at most once. True when the board changed.
    Private Shared Function Slide(board As List(Of List(Of Integer)), key As Keys, ByRef gained As Integer) As Boolean
        Dim moved = False
        For Each i In Enumerable.Range(0, 4)
            'The cells of line i, from the side the tiles move towards
            Dim spots = Enumerable.Range(0, 4).Select(Function(n) New Point(If(key = Keys.Left, n, If(key = Keys.Right, 3 - n, i)), If(key = Keys.Up, n, If(key = Keys.Down, 3 - n, i)))).ToList()
            Dim line = spots.Select(Function(p) board(p.Y)(p.X)).Where(Function(value) value > 0).ToList()
            Dim j = 0
            Do While j < line.Count - 1
                If line(j) = line(j + 1) Then
                    line(j) *= 2
                    gained += line(j)
                    line.RemoveAt(j + 1)
                End If
                j += 1
            Loop
            line.AddRange(New Integer(3 - line.Count) {})
            For j = 0 To 3
                moved = moved OrElse board(spots(j).Y)(spots(j).X) <> line(j)
                board(spots(j).Y)(spots(j).X) = line(j)
            Next
        Next
        Return moved
    End Function

    Private Shared Function Copy(board As List(Of List(Of Integer))) As List(Of List(Of Integer))
        Return board.Select(Function(row) row.ToList()).ToList()
    End Function

    'Puts a 2, or a 4 one time in ten, on a random empty cell
    Private Sub AddTile()
        Dim empty = Enumerable.Range(0, 16).Where(Function(i) game.primary(i \ 4)(i Mod 4) = 0).ToList()
        Dim cell = empty(random.Next(empty.Count))
        game.primary(cell \ 4)(cell Mod 4) = If(random.Next(10) = 0, 4, 2)
    End Sub

    Private Sub ShowGame()
        For i = 0 To 15
            cells(i).Image = My.Resources.ResourceManager.GetObject("_" & game.primary(i \ 4)(i Mod 4))
        Next
        ScoreLabel.Text = "Score: " & game.score
        AddLabel.Text = If(game.add > 0, "+" & game.add, "")
        BestLabel.Text = "Best: " & game.best
        OverLabel.Visible = Not {Keys.Left, Keys.Right, Keys.Up, Keys.Down}.Any(Function(key) Slide(Copy(game.primary), key, 0))
    End Sub
End Class
