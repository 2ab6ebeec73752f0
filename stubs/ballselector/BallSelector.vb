''' <summary>
''' Stand-in for the ball selector, another program that the program starts from its own folder and
''' that can't be had here: it opens an empty window whose title says so, and nothing more.
''' </summary>
Module BallSelector
    Sub Main()
        Windows.Forms.Application.Run(New Windows.Forms.Form With {.Text = "Ball selector (stand-in)"})
    End Sub
End Module
