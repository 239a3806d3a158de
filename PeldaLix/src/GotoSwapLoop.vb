Partial Public Class GotoSwapLoop
End Class
