Public Class Chat1
    ' LogClient1.AddItem writes the game's lines into RichTextBox1; Server keeps this window beside it.
End Class
