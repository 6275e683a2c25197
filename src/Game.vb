''' <summary>
''' Every field must stay serializable, or saving the game fails.
''' </summary>
<Serializable>
Public Class Game
    'Grid values and score
    Public primary, secondary, tertiary As List(Of List(Of Integer))
    Public score, score1, score2, best, best1, best2, add As Integer
End Class
